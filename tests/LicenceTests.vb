''' <summary>The licence window on this machine: first start, trial, serial checks and the order page.</summary>
Public Class LicenceTests
    Implements IDisposable

    Public Sub New()
        ' FreshMachine clears the licence keys and resets IsTrial and IsBasic, so KIND or DENC
        ' from another test cannot leak in.
        Start.FreshMachine()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Start.CloseAll()
    End Sub

    <Fact>
    Public Sub FirstStartShowsTheActivationCodeAndCreatesTheKeys()
        Dim window As FrmActivation = Start.LicenceWindow()
        Assert.Equal("SolroDor", window.Text)
        Assert.Matches("^[0-9A-Z]{4}(-[0-9A-Z]{4}){3}$", window.TxtConfirmPhone.Text)
        Assert.Equal(0, Start.GetValue("ErrorActPGR", "KIND"))
        Assert.NotNull(Start.GetValue("DATATYPEPGR", "CONNECTION"))
        Assert.Equal("Start Trial", window.BtnTrial.Text)
    End Sub

    <Fact>
    Public Sub StartTrialStoresTheStartDateAndOpensMain()
        Start.LicenceWindow().BtnTrial.PerformClick()
        Assert.True(Start.MainIsOpen())
        Assert.Equal(1001, Start.GetValue("ErrorActPGR", "KIND"))
        ' DENC is Base64 AES text with a random IV in front, so it differs on each run and is
        ' compared only after DecryptPass with the same key string.
        Dim denc As String = Start.GetValue("SYSTEM_DATE_DIFFPGR", "DENC")
        Assert.Equal(Date.Today, CDate(DecryptPass(denc, "{YOUR-ENCRYPTION-KEY}")))
        Assert.True(PwdEncoder.IsTrial)

        Start.CloseAll()
        Dim again As FrmActivation = Start.LicenceWindow()
        ' Days left is 21 minus the days since the DENC date: 0 gives 21, 20 gives 1, and 21 gives
        ' the expired label with BtnTrial disabled.
        Assert.Equal("21 Day(s) left", again.LblTrial.Text)
        Assert.Equal("Continue Trial", again.BtnTrial.Text)
        again.BtnTrial.PerformClick()
        Assert.True(Start.MainIsOpen())
    End Sub

    ''' <summary>
    ''' Writes what a trial start leaves, KIND 1001 and DENC dated that many days back; a negative
    ''' count dates it in the future.
    ''' </summary>
    Private Shared Sub TrialStartedDaysAgo(ByVal days As Integer)
        Start.SetValue("ErrorActPGR", "KIND", 1001)
        Start.SetValue("SYSTEM_DATE_DIFFPGR", "DENC", EncryptPass(Date.Today.AddDays(-days).ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
    End Sub

    <Fact>
    Public Sub TrialCountsDownAndExpiresOnDay21()
        TrialStartedDaysAgo(20)
        Dim window As FrmActivation = Start.LicenceWindow()
        Assert.Equal("1 Day(s) left", window.LblTrial.Text)
        Assert.True(window.BtnTrial.Enabled)

        Start.CloseAll()
        TrialStartedDaysAgo(21)
        window = Start.LicenceWindow()
        Assert.Equal("Trial Version Expired", window.LblTrial.Text)
        Assert.False(window.BtnTrial.Enabled)
    End Sub

    <Fact>
    Public Sub SystemDateSetBackBeforeTheTrialStartIsRefused()
        ' A start date three days ahead looks like a clock turned back after the trial began, and
        ' must bring the date error and keep Main closed.
        TrialStartedDaysAgo(-3)
        Using boxes As New Dialogs
            Start.LicenceWindow()
            Assert.Contains("error occurred  in your system date", boxes.All)
        End Using
        Assert.False(Start.MainIsOpen())
    End Sub

    <Fact>
    Public Sub MadeUpSerialsGetTheRedMark()
        Dim window As FrmActivation = Start.LicenceWindow()
        ' Both serials match the serial pattern, one with a known suffix and one without, and each
        ' must still get the red mark and its tooltip.
        For Each serial As String In {"ABCD-EFGH-IJKL-MNOP-JBNA08", "ABCD-EFGH-IJKL-MNOP-XXXX08"}
            window.TxtNewSerial.Text = serial
            Assert.True(window.PicNo.Visible)
            Assert.False(window.PicOk.Visible)
            Assert.Equal("Wrong Serial #", window.ToolTip1.GetToolTip(window.PicNo))
        Next
        window.TxtNewSerial.Text = ""
        ' PicNo is hidden by hand, so the next assertion shows that filling the five separate
        ' boxes sets it again.
        window.PicNo.Visible = False
        window.TXTS1.Text = "ABCD" : window.TXTS2.Text = "EFGH" : window.TXTS3.Text = "IJKL" : window.TXTS4.Text = "MNOP"
        window.TXTS5.Text = "JBNA08"
        Assert.True(window.PicNo.Visible)
        window.BtnStart.PerformClick()
        Assert.False(Start.MainIsOpen())
    End Sub

    <Fact>
    Public Sub PhoneSerialIsCheckedAgainstTheConfirmCode()
        Dim window As FrmActivation = Start.LicenceWindow()
        window.RdPhone.Checked = True
        Assert.True(window.TXTActivation.Enabled)
        ' An unrelated code turns the mark red; copying TxtConfirmPhone into TxtSerial turns it
        ' green and hides the red one.
        window.TxtSerial.Text = "0000-0000"
        Assert.True(window.PicNo.Visible)
        window.TxtSerial.Text = window.TxtConfirmPhone.Text
        Assert.True(window.PicOk.Visible)
        Assert.False(window.PicNo.Visible)
    End Sub

    <Fact>
    Public Sub OrderOpensTheProductPageAndOnlineEnablesThePurchaseGroup()
        Dim window As FrmActivation = Start.LicenceWindow()
        Assert.Equal("http://solrodor.example/page/software/", Start.Browsed(Sub() window.Button1.PerformClick()))
        Assert.False(window.GrpPur.Enabled)
        window.RDOnline.Checked = True
        Assert.True(window.GrpPur.Enabled)
        Assert.False(window.RDDemo.Checked)
        window.RDDemo.Checked = True
        Assert.False(window.GrpPur.Enabled)
    End Sub

    <Fact>
    Public Sub GetIPstringReadsTheSerialOutOfAPage()
        Dim window As FrmActivation = Start.LicenceWindow()
        ' getIPstring must cut the serial out of this markup; after the server stops, the same
        ' request must give the fallback text instead of throwing.
        Dim page As String = "<h1>Br><font color=Yellow> Your serial # is<Br><font color=Yellow>ABCD-EFGH-IJKL-MNOP-JBNA08</h1>"
        Dim server As Portal.Portal = Start.Portal("serial.html", page)
        Try
            Assert.Equal("ABCD-EFGH-IJKL-MNOP-JBNA08", window.getIPstring("http://www.vendor-portal.example/serial.html"))
        Finally
            server.Stop()
        End Try
        Assert.Equal("Unable to get IP.", window.getIPstring("http://www.vendor-portal.example/serial.html"))
    End Sub
End Class
