''' <summary>The update check against the vendor portal stand-in, About, Help and links.</summary>
Public Class MainLinksTests
    Implements IDisposable

    ''' <summary>
    ''' Only the update tests start a portal server; Dispose stops it after closing the windows,
    ''' freeing the fixed port for the next test.
    ''' </summary>
    Private Server As Portal.Portal

    Public Sub Dispose() Implements IDisposable.Dispose
        Start.CloseAll()
        If Server IsNot Nothing Then Server.Stop()
    End Sub

    ''' <summary>
    ''' Finds the popup's form by a Label whose text equals PopupNotifier1's ContentText; Nothing
    ''' means no popup is open.
    ''' </summary>
    Private Shared Function Popup(ByVal window As Main) As Form
        Return Application.OpenForms.Cast(Of Form).FirstOrDefault(
            Function(f) f.Controls.OfType(Of Label).Any(Function(l) l.Text = window.PopupNotifier1.ContentText))
    End Function

    ''' <summary>Pumps messages for a while, so that Timer4 can tick.</summary>
    Private Shared Sub Wait()
        ' About half a second of pumping in 10 ms steps lets the timer's tick run on this thread.
        For i As Integer = 1 To 50
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
    End Sub

    <Fact>
    Public Sub ANewVersionPopsUpAfterStartAndTheNoticeOpensTheUpdateLink()
        ' A served version of 2526 differs from 2525, so after start the popup must appear,
        ' IsUpdateP be set and same_Version cleared; disposing Main must also remove the popup.
        Server = Start.Portal("latestupdate/SGVersion.txt", "2526")
        Dim window As Main = Start.MainWindow()
        Wait()
        Assert.NotNull(Popup(window))
        Assert.True(IsUpdateP)
        Assert.False(same_Version)
        Assert.Equal("http://www.vendor-portal.example/latestupdate/SGUpdate.txt",
                     Start.Browsed(Sub() Start.Click(Popup(window).Controls.OfType(Of Label).First)))
        window.Dispose()
        Assert.Null(Popup(window))
    End Sub

    <Fact>
    Public Sub UpdateSoftwareSaysWhenTheVersionIsCurrent()
        Server = Start.Portal("latestupdate/SGVersion.txt", "2525")
        Dim window As Main = Start.MainWindow()
        Using boxes As New Dialogs
            ' Label8 runs the check on demand; with 2525 served it must answer by message box and
            ' show no popup.
            Start.Click(window.Label8)
            Assert.Contains("You have the latest version of SolroDor", boxes.All)
        End Using
        Assert.True(same_Version)
        Assert.Null(Popup(window))
    End Sub

    <Fact>
    Public Sub AnUnreachableServerIsSilentOnStartAndSaidOnDemand()
        ' With no portal server on the proxy port, the check at start must stay silent, while the
        ' one on demand must say the server can't be reached.
        Using boxes As New Dialogs
            Dim window As Main = Start.MainWindow()
            Wait()
            Assert.Equal("", boxes.All)
            Start.Click(window.Label8)
            Assert.Contains("can't be reached", boxes.All)
            Assert.Null(Popup(window))
        End Using
    End Sub

    <Fact>
    Public Sub AboutShowsTheProductItsVersionAndTheLicenceAndHelpOpensTheSite()
        Dim window As Main = Start.MainWindow()
        Using boxes As New Dialogs
            window.AboutToolStripMenuItem.PerformClick()
            Assert.Contains("SolroDor", boxes.All)
            Assert.Contains("Version 2525", boxes.All)
            Assert.Contains("Licence: Trial", boxes.All)
        End Using
        Assert.Equal("http://www.vendor-portal.example", Start.Browsed(Sub() window.HelpToolStripMenuItem.PerformClick()))
        Assert.Equal("http://www.vendor-portal.example", Start.Browsed(Sub() Start.Click(window.Label6)))
    End Sub

    <Fact>
    Public Sub LinkButtonsOpenTheirPagesOnTheProductSite()
        Dim window As Main = Start.MainWindow()
        Dim pages As New Dictionary(Of Control, String) From {
            {window.Button14, "http://solrodor.example/page/pagerank-checker/"},
            {window.Button15, "http://solrodor.example/page/backlinks-checker/"},
            {window.Button16, "http://solrodor.example/page/buy-backlinks/"},
            {window.Button17, "http://solrodor.example/page/youtube-video-directory/"},
            {window.PictureBox2, "http://solrodor.example/"}}
        ' Start.Click invokes the protected OnClick, so buttons and the picture box are driven the
        ' same way.
        For Each page As KeyValuePair(Of Control, String) In pages
            Assert.Equal(page.Value, Start.Browsed(Sub() Start.Click(page.Key)))
        Next
    End Sub
End Class
