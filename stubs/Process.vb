''' <summary>
''' Stand-in for Process.Start(url) on Mono 6.8, whose shell-execute fallback finds xdg-open on PATH
''' but never runs it (the failed first attempt's result is not reset), so every URL throws
''' "Cannot find the specified file". Compiled into the root namespace, so the program's
''' Process.Start binds to it: a URL goes to xdg-open, anything else to the real Process.Start.
''' </summary>
Public NotInheritable Class Process

    Public Shared Function Start(ByVal fileName As String) As System.Diagnostics.Process
        If fileName.Contains("://") Then
            Return System.Diagnostics.Process.Start("xdg-open", """" & fileName & """")
        End If
        Return System.Diagnostics.Process.Start(fileName)
    End Function

End Class
