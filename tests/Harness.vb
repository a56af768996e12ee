Imports System.Reflection
Imports MySql.Data.MySqlClient

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Starts the licence window the way the program does (My.MyApplication's OnCreateMainForm), on a
''' licence registry emptied first, and closes every window the test left open.
''' </summary>
Friend Class Start
    Inherits SolroDor.My.MyApplication

    Public Const PortalPort As Integer = 8932

    Shared Sub New()
        Environment.SetEnvironmentVariable("http_proxy", "http://127.0.0.1:" & PortalPort)
    End Sub

    ''' <summary>Starts the vendor portal stand-in serving one file, text at path.</summary>
    Public Shared Function Portal(ByVal path As String, ByVal text As String) As Portal.Portal
        Dim file As String = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid.ToString("N"), path)
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(file))
        IO.File.WriteAllText(file, text & vbLf)
        Return New Portal.Portal(file.Substring(0, file.Length - path.Length), PortalPort)
    End Function

    Public Shared Function LicenceWindow() As FrmActivation
        Dim app As New Start
        app.OnCreateMainForm()
        Dim window As FrmActivation = app.MainForm
        window.Show()
        Return window
    End Function

    Public Shared Sub FreshMachine()
        CloseAll()
        Using software As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE")
            For Each key As String In {"ErrorActPGR", "DATATYPEPGR", "SYSTEM_DATE_DIFFPGR"}
                software.DeleteSubKeyTree(key, False)
            Next
        End Using
        PwdEncoder.IsTrial = False
        PwdEncoder.IsBasic = False
    End Sub

    ''' <summary>Opens Main as a trial start does, and waits for its PageRank count.</summary>
    Public Shared Function MainWindow() As Main
        FreshMachine()
        LicenceWindow().BtnTrial.PerformClick()
        Return Counted(Application.OpenForms.OfType(Of Main).Single)
    End Function

    ''' <summary>Pumps messages until Main's PageRank count (BG) has written its labels.</summary>
    Public Shared Function Counted(ByVal window As Main) As Main
        Dim until As Date = Now.AddSeconds(20)
        While (window.BG.IsBusy OrElse window.PictureBox1.Visible) AndAlso Now < until
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        End While
        Return window
    End Function

    ''' <summary>Clicks a control that has no PerformClick, such as a Label.</summary>
    Public Shared Sub Click(ByVal target As Control)
        GetType(Control).GetMethod("OnClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(target, {EventArgs.Empty})
    End Sub

    Public Shared Sub CloseAll()
        For Each window As Main In Application.OpenForms.OfType(Of Main).ToList
            Counted(window)
        Next
        For Each window As Form In Application.OpenForms.Cast(Of Form).ToList
            window.Dispose()
        Next
        Application.DoEvents()
    End Sub

    Public Shared Function MainIsOpen() As Boolean
        Return Application.OpenForms.OfType(Of Main).Any(Function(w) w.Visible)
    End Function

    ''' <summary>Sets a licence value as an earlier run would have left it.</summary>
    Public Shared Sub SetValue(ByVal key As String, ByVal name As String, ByVal value As Object)
        Using k As RegistryKey = Registry.LocalMachine.CreateSubKey("SOFTWARE\" & key)
            k.SetValue(name, value)
        End Using
    End Sub

    Public Shared Function GetValue(ByVal key As String, ByVal name As String) As Object
        Using k As RegistryKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & key)
            Return If(k Is Nothing, Nothing, k.GetValue(name))
        End Using
    End Function

    ''' <summary>Runs sql on the database of the App.config setting, with values as @0, @1, ...</summary>
    Public Shared Function Query(ByVal setting As String, ByVal sql As String, ParamArray values() As Object) As Object
        Using cn As New MySqlConnection(ConfigurationManager.ConnectionStrings(setting).ConnectionString)
            cn.Open()
            Using cmd As New MySqlCommand(sql, cn)
                For i As Integer = 0 To values.Length - 1
                    cmd.Parameters.AddWithValue("@" & i, values(i))
                Next
                Return cmd.ExecuteScalar()
            End Using
        End Using
    End Function

    ''' <summary>Waits for the browser stand-in (stubs/xdg-open on PATH) to log a URL.</summary>
    Public Shared Function Browsed(ByVal action As Action) As String
        Dim log As String = IO.Path.GetTempFileName()
        Environment.SetEnvironmentVariable("XDG_OPEN_LOG", log)
        action()
        For i As Integer = 1 To 100
            Dim text As String = IO.File.ReadAllText(log).Trim()
            If text <> "" Then Return text
            Threading.Thread.Sleep(50)
        Next
        Return ""
    End Function
End Class

''' <summary>
''' Answers the modal boxes (MsgBox, InputBox) that the code under test opens, so that no test
''' blocks on one, and records their texts. An InputBox gets Answer typed in.
''' </summary>
Friend Class Dialogs
    Implements IDisposable

    Public ReadOnly Texts As New List(Of String)
    Private ReadOnly Answer As String
    Private WithEvents Watch As New Timer With {.Interval = 50}

    Public Sub New(Optional ByVal answer As String = "")
        Me.Answer = answer
        Watch.Start()
    End Sub

    Public ReadOnly Property All As String
        Get
            Return String.Join(" | ", Texts)
        End Get
    End Property

    Private Sub Watch_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Watch.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList
            Dim message As FieldInfo = box.GetType.GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
            If message IsNot Nothing Then Texts.Add(CStr(message.GetValue(box)))
            For Each prompt As Label In box.Controls.OfType(Of Label)
                Texts.Add(prompt.Text)
            Next
            For Each input As TextBox In box.Controls.OfType(Of TextBox)
                input.Text = Answer
            Next
            box.DialogResult = DialogResult.OK
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Watch.Dispose()
    End Sub
End Class
