''' <summary>Online registration and re-validation against the activation server's stand-in (stubs/activationdb.sql).</summary>
Public Class ActivationServerTests
    Implements IDisposable

    ''' <summary>
    ''' Every test registers or looks up licences under this one address, so the constructor deletes
    ''' its ca_activation rows first; a row left by another test would change the COUNT checks.
    ''' </summary>
    Private Const Mail As String = "buyer@solrodor.test"

    Public Sub New()
        Start.FreshMachine()
        Start.Query("Activation", "DELETE FROM ca_activation WHERE user_email = @0", Mail)
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Start.CloseAll()
    End Sub

    ''' <summary>"Get The Serial Online", the edition, the e-mail, "Get Serial #": the boxes shown.</summary>
    Private Shared Function AskSerial(ByVal window As FrmActivation, ByVal edition As RadioButton, ByVal email As String) As String
        ' Dialogs is created just before BtnPurchase's click and disposed on return, so only boxes
        ' opened by that click are recorded; an empty result means no MsgBox or InputBox appeared.
        window.RDOnline.Checked = True
        edition.Checked = True
        window.TxtEmail.Text = email
        Using boxes As New Dialogs
            window.BtnPurchase.PerformClick()
            Return boxes.All
        End Using
    End Function

    <Fact>
    Public Sub GetSerialWithoutAnEmailAsksForOne()
        Dim window As FrmActivation = Start.LicenceWindow()
        Assert.Contains("please enter your email address", AskSerial(window, window.RDBasic, ""))
        Assert.False(Start.MainIsOpen())
    End Sub

    <Fact>
    Public Sub BasicRegistersThisMachineAndTheNextStartOpensMain()
        Dim window As FrmActivation = Start.LicenceWindow()
        ' An empty box text is the success case: registration must open Main silently, write KIND
        ' 2050 and store the serial from TxtNewSerial with version id JBNA08 for this address.
        Assert.Equal("", AskSerial(window, window.RDBasic, Mail))
        Assert.True(Start.MainIsOpen())
        Assert.Equal(2050, Start.GetValue("ErrorActPGR", "KIND"))
        Dim serial As String = window.TxtNewSerial.Text
        Assert.Matches("^[0-9A-Z]{4}(-[0-9A-Z]{4}){3}-JBNA08$", serial)
        Assert.Equal(1L, Start.Query("Activation", "SELECT COUNT(*) FROM ca_activation WHERE user_email = @0 AND activation = @1 AND Version_Id = 'JBNA08' AND Product_Id = '2525'", Mail, serial))

        ' Opening the licence window again after closing everything must reach Main on its own and
        ' set IsBasic and MySerial, so the registration was kept in the registry.
        Start.CloseAll()
        Start.LicenceWindow()
        Assert.True(Start.MainIsOpen())
        Assert.True(PwdEncoder.IsBasic)
        Assert.Equal(serial, PwdEncoder.MySerial)
    End Sub

    <Fact>
    Public Sub TheBasicSerialFitsThisMachineOnlyAsBasic()
        ' The serial comes from a registration whose registry keys are then deleted, so only the
        ' window's own check can accept it.
        Dim serial As String = AskSerialAndForget()
        Dim window As FrmActivation = Start.LicenceWindow()
        ' Swapping in another version suffix must turn the mark red, so the serial is bound to its
        ' suffix as well as to the machine.
        window.TxtNewSerial.Text = serial.Replace("-JBNA08", "-PSTAM08")
        Assert.True(window.PicNo.Visible)
        window.TxtNewSerial.Text = serial
        Assert.True(window.PicOk.Visible)
        window.BtnStart.PerformClick()
        Assert.True(Start.MainIsOpen())
        Assert.Equal(2050, Start.GetValue("ErrorActPGR", "KIND"))
    End Sub

    ''' <summary>Registers Basic online, then empties the licence registry again.</summary>
    Private Function AskSerialAndForget() As String
        Dim window As FrmActivation = Start.LicenceWindow()
        AskSerial(window, window.RDBasic, Mail)
        Dim serial As String = window.TxtNewSerial.Text
        Start.FreshMachine()
        Return serial
    End Function

    <Fact>
    Public Sub BasicPast90DaysIsExpired()
        ' A first start creates the licence keys; exp_time is then backdated 90 days, so the next
        ' Basic request must report expiry and disable RDBasic.
        Start.LicenceWindow()
        Start.CloseAll()
        Start.SetValue("ErrorActPGR", "exp_time", Date.Today.AddDays(-90))
        Dim window As FrmActivation = Start.LicenceWindow()
        Assert.Contains("Free version expired", AskSerial(window, window.RDBasic, Mail))
        Assert.False(Start.MainIsOpen())
        Assert.False(window.RDBasic.Enabled)
    End Sub

    <Fact>
    Public Sub StandardAndAdvancedFindNoPurchase()
        Dim window As FrmActivation = Start.LicenceWindow()
        ' Neither paid edition has a purchase under this address, so each request must give the
        ' no-licence message and add no row.
        For Each edition As RadioButton In {window.RDStandard, window.RDAdvanced}
            Assert.Contains("You have not any Licence", AskSerial(window, edition, Mail))
        Next
        Assert.False(Start.MainIsOpen())
        Assert.Equal(0L, Start.Query("Activation", "SELECT COUNT(*) FROM ca_activation WHERE user_email = @0", Mail))
    End Sub

    <Fact>
    Public Sub RevalidationWithoutAPurchaseExpiresTheLicence()
        ' With KIND preset to 1212, opening the window alone must ask for the purchased address;
        ' Dialogs types the test address in, which must land in UserMail.
        Start.SetValue("ErrorActPGR", "KIND", 1212)
        Dim window As FrmActivation = Nothing
        Dim texts As String = ""
        ' Browsed sets XDG_OPEN_LOG before its action, so the window must be opened inside it for
        ' the link opened during start-up to be logged.
        Dim browsed As String = Start.Browsed(
            Sub()
                Using boxes As New Dialogs(Mail)
                    window = Start.LicenceWindow()
                    texts = boxes.All
                End Using
            End Sub)
        Assert.Contains("please enter your purchased email address", texts)
        Assert.Contains("Your License expire", texts)
        Assert.Equal("http://www.vendor-portal.example", browsed)
        Assert.Equal(Mail, Start.GetValue("ErrorActPGR", "UserMail"))
        Assert.All(window.Controls.OfType(Of GroupBox), Sub(box) Assert.False(box.Enabled))
        Assert.False(Start.MainIsOpen())
    End Sub
End Class
