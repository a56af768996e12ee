Imports Microsoft.Win32
Imports System.IO
Imports System.Net
Imports System.Management

''' <summary>
''' Lists the five edition suffixes that a serial may end with. The text-changed handlers compare
''' the same strings as literals. Three of them are mapped to registry KIND codes elsewhere in the
''' class: JBNA08 to 2050, KASD08 to 5826 and PSTAM08 to 6518.
''' </summary>
Public Class FrmActivation
    Enum VersionCode
        JBNA08
        KASD08
        PSTAM08
        RDAEU08
        WCADL08
    End Enum
#Region "Form Events"

    ''' <summary>
    ''' Edition suffix, with its leading dash, chosen in BtnPurchase_Click and appended to the
    ''' machine code before the database lookup. If no edition radio button is checked, it keeps
    ''' whatever value it held before.
    ''' </summary>
    Dim rbCode As String

    Private Sub FrmActivation_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
    End Sub


    Private Sub FrmActivation_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
    End Sub

    ''' <summary>
    ''' When the shared loadactivation flag is set, the flag is cleared and the form shows with none
    ''' of the registry or license checks. Otherwise activation data is loaded first and then
    ''' loadform decides whether this form stays open or hands over to Main.
    ''' </summary>
    Private Sub QLM_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        If loadactivation = True Then
            loadactivation = False
        Else
            Activation.loadActivationData()
            Call loadform()
        End If

    End Sub

    ''' <summary>
    ''' Reads two HKLM keys, creating them with default values when they are absent, and then routes
    ''' on the stored KIND code. Trial (1001) shows the days left, the paid editions (2050, 6518,
    ''' 5826) open Main, and 1212 re-checks the license online. KIND 0, or any code not listed,
    ''' leaves loadData False, so the form stays open and shows this machine's encoded code for
    ''' activation.
    ''' </summary>
    Private Sub loadform()
        Dim kinD As Object
        Dim expTime As Date
        Dim Done As Object
        Dim mykey As RegistryKey
        Dim mykeySQLLocal As RegistryKey
        Dim mykeyCount As RegistryKey
        Dim ShowDataSelect As Object
        Dim Database As Object
        Dim Connection As Object
        Dim ERR1 As Exception
        ' OpenSubKey returns Nothing for a missing key, so reading SubKeyCount throws. The Catch
        ' treats that exception as "first run" and builds the key with default values.
        Try
            mykeySQLLocal = Registry.LocalMachine.OpenSubKey("Software\" & DATATYPE & "", True)
            Dim count As Integer = mykeySQLLocal.SubKeyCount
        Catch ERR1
            mykeySQLLocal = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            mykeySQLLocal.CreateSubKey("" & DATATYPE & "")
            mykeySQLLocal = Registry.LocalMachine.OpenSubKey("SOFTWARE\" & DATATYPE & "", True)
            ' DATABASE and CONNECTION both start at 0, and a CONNECTION of 0 is read below as
            ' local mode.
            mykeySQLLocal.SetValue("DATABASE", 0)
            mykeySQLLocal.SetValue("CONNECTION", 0)
            mykeySQLLocal.SetValue("ServerName", "")
            mykeySQLLocal.SetValue("ServerUser", "")
            mykeySQLLocal.SetValue("ServerPwd", "")
            mykeySQLLocal.SetValue("ShowDataSelect", 0)
            mykeySQLLocal.SetValue("Done", "862178-98523-AD")
        End Try
        ' GetValue returns Object, so these values are compared late-bound. A value that is
        ' missing from an existing key comes back as Nothing, which compares equal to 0 in the
        ' test below.
        ShowDataSelect = mykeySQLLocal.GetValue("ShowDataSelect")
        Database = mykeySQLLocal.GetValue("DATABASE")
        Connection = mykeySQLLocal.GetValue("CONNECTION")

        ' Sets the shared isLocal flag: a CONNECTION of 0 means local, and any other value means
        ' not local.
        If Connection = 0 Then
            isLocal = True
        Else
            isLocal = False
        End If



        Dim loadData As Boolean = False

        Me.Text = ProjectName

        ' "5" is the same sentinel that the trial branch tests for. A DENC value of 5 means no
        ' encrypted trial start date has been stored yet.
        Dim DENC As Object = "5"
        If BtnTrial.Text = "Start Trial" Then

        End If

        Dim ERR As Exception
        ' Same probe-then-create pattern for the ErrorAct key, which holds KIND, UserMail,
        ' exp_time and Done. A newly created key starts with KIND 0, so a first run falls through
        ' to the machine-code display.
        Try
            mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
            Dim count As Integer = mykey.SubKeyCount
        Catch ERR
            mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
            mykey.CreateSubKey("" & ErrorAct & "")
            mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
            mykey.SetValue("KIND", 0)
            mykey.SetValue("UserMail", "")
            mykey.SetValue("exp_time", Date.Today)
            mykey.SetValue("Done", "862178-98523-AD")
        End Try

        kinD = mykey.GetValue("KIND")

        UserMail = mykey.GetValue("UserMail")

        expTime = mykey.GetValue("exp_time")
        Dim dayCount As Integer

        ' Whole days from the stored exp_time to today. For example, an exp_time set 10 days ago
        ' gives 10.
        dayCount = DateDiff(DateInterval.Day, expTime, DateTime.Today)

        Done = mykey.GetValue("Done")

        ' The key is closed here. Any later step that writes to it (ActivationLoad, Register1, the
        ' Start button) reopens it by path.
        mykey.Close()

        ' KIND picks the start-up path. The paid cases set exactly one of the PwdEncoder edition
        ' flags and set loadData so that Main opens at the end. Case 0 does nothing, so the
        ' activation UI stays visible.
        Select Case CInt(kinD)
            Case 0
            Case 1001
                PwdEncoder.IsTrial = True
                PwdEncoder.MyVersion = PwdEncoder.Version_Type.Trial
                Try
                    ' The SYSTEM_DATE_DIFF key holds DENC, the encrypted trial start date. A key
                    ' created here gets the sentinel 5, meaning no start date has been recorded.
                    mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                    Dim count As Integer = mykeyCount.SubKeyCount
                Catch ERR
                    mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                    mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                    mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                    mykeyCount.SetValue("DENC", 5)
                End Try

                DENC = mykeyCount.GetValue("DENC")
                ' Only a real stored date is decrypted. With the sentinel still in place, the
                ' trial button keeps its designer text, so BtnTrial_Click will record a fresh
                ' start.
                If DENC <> "5" Then
                    DENC = DecryptPass(DENC, "{YOUR-ENCRYPTION-KEY}")
                    Me.BtnTrial.Text = "Continue Trial"
                    Dim LastDayCount As Date = CDate(DENC)
                    ' Guards against a rolled-back clock: if today is earlier than the recorded
                    ' start, the user is warned and the application is asked to exit.
                    ' Application.Exit does not return from this method, so the lines below still
                    ' run.
                    If DateTime.Today < LastDayCount Then
                        MsgBox("There is an error occurred  in your system date,please check if you change system date !", MsgBoxStyle.Critical, ProjectName)
                        System.Windows.Forms.Application.Exit()
                    End If


                    Dim ExpDay As Date

                    ' The trial window is 21 days counted from the stored start date.
                    ExpDay = LastDayCount.AddDays(21)

                    Dim dif As Object
                    ' Days used so far. For example, a start date 14 days ago gives 14, and the
                    ' label shows "7 Day(s) left". At 21 days or more, the trial button is
                    ' disabled instead.
                    dif = DateDiff(DateInterval.Day, LastDayCount, DateTime.Today)
                    If dif >= 21 Then
                        BtnTrial.Enabled = False
                        Me.LblTrial.Text = "Trial Version Expired"

                    Else
                        Me.LblTrial.Text = (21 - dif) & " Day(s) left"

                    End If

                End If

            ' Basic edition. GetMeSerial recomputes the serial this machine should hold for the
            ' edition and stores it in PwdEncoder.MySerial. As a side effect it also fills
            ' TxtConfirmPhone and TXTActivation.
            Case 2050
                PwdEncoder.IsTrial = False
                PwdEncoder.IsBasic = True
                PwdEncoder.IsStandard = False
                PwdEncoder.IsAdvanced = False
                PwdEncoder.MyVersion = PwdEncoder.Version_Type.Basic
                loadData = True
                PwdEncoder.MySerial = GetMeSerial(kinD)

            Case 6518
                PwdEncoder.IsTrial = False
                PwdEncoder.IsStandard = True
                PwdEncoder.IsBasic = False
                PwdEncoder.IsAdvanced = False
                PwdEncoder.MyVersion = PwdEncoder.Version_Type.Standard
                loadData = True
                PwdEncoder.MySerial = GetMeSerial(kinD)

            Case 5826
                PwdEncoder.IsTrial = False
                PwdEncoder.IsStandard = False
                PwdEncoder.IsBasic = False
                PwdEncoder.IsAdvanced = True
                PwdEncoder.MyVersion = PwdEncoder.Version_Type.Advanced
                loadData = True
                PwdEncoder.MySerial = GetMeSerial(kinD)

            ' 1212 is the code that ActivationLoad writes when the server reports a lapsed
            ' license. A machine marked this way goes through the online check on every start
            ' until it validates again.
            Case 1212
                ActivationLoad(ErrorAct)

        End Select

        ' Reached when no paid edition was loaded. The grouped CPU id is encoded and shown, so the
        ' user can compare it with or enter a serial.
        If loadData = False Then
            Cursor = Cursors.WaitCursor
            Cursor = Cursors.Default


            ' Builds the display code in three steps. First, dashes are inserted into the CPU id
            ' every four characters. Next, EncryptPhone is applied once and then ten more times (n
            ' runs from 0 to 9), eleven passes in all. Finally, the result is regrouped with
            ' dashes.
            TxtConfirmPhone.Text = GetCPUId()

            Dim num As Integer = GetCPUId().Length
            TXTActivation.Text = ""

            Dim cont As Char
            Dim i As Integer = 0
            ' A dash goes before the characters at indexes 4, 8 and so on up to 32. For example,
            ' "ABCDEFGHIJKLMNOP" becomes "ABCD-EFGH-IJKL-MNOP". Characters after index 32 stay in
            ' one run with no more dashes.
            For Each cont In TxtConfirmPhone.Text
                Select Case i
                    Case 4, 8, 12, 16, 20, 24, 28, 32
                        TXTActivation.Text &= "-" & cont
                    Case Else
                        TXTActivation.Text &= "" & cont
                End Select
                i = i + 1
            Next
            TxtConfirmPhone.Text = EncryptPhone(TXTActivation.Text)
            For n As Integer = 0 To 9
                TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
            Next
            Dim data As String = ""
            i = 0
            ' The encoded text is regrouped by the same index rule so that it matches the dashed
            ' form users type in.
            For Each cont In TxtConfirmPhone.Text
                Select Case i
                    Case 4, 8, 12, 16, 20, 24, 28, 32
                        data &= "-" & CStr(cont)
                    Case Else
                        data &= "" & cont
                End Select
                i = i + 1
            Next
            TxtConfirmPhone.Text = data

            TxtConfirmPhone.Text = Me.TxtConfirmPhone.Text

        Else

            ' A licensed edition goes straight to Main. This form is disposed rather than hidden,
            ' so it cannot be shown again.
            Main.Show()
            Me.Dispose()

        End If

    End Sub

    ''' <summary>
    ''' Online re-check for a machine marked 1212. StateUP is called before cmdUP is used. The
    ''' method looks up an active, purchased row for this product that matches this CPU id, MAC
    ''' address and email. A valid row leads to Register1 and Main; a missing or lapsed row disables
    ''' the form's group boxes.
    ''' </summary>
    Private Sub ActivationLoad(ByVal ErrorAct As String)

        StateUP()

        Dim mycode As String = GetCPUId()
        Dim NewExpDay As Integer
        ' With no stored email, the user is asked for one and it is saved under the ErrorAct key.
        ' A cancelled InputBox returns an empty string, and that empty string is saved and used in
        ' the query.
        If UserMail = "" Then
            UserMail = Trim(InputBox("please enter your purchased email address", "Enter a valid Email, Your version may be expire!!"))

            Dim mykey1 As RegistryKey

            mykey1 = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)

            ' SubKeyCount is read only as a probe. No Catch surrounds it here, so a missing key
            ' raises an exception out of this method.
            Dim count As Integer = mykey1.SubKeyCount

            mykey1.SetValue("UserMail", UserMail)

        End If

        ' Only rows with Purchase_Status = 1 and Status = 1 that match every supplied identifier
        ' qualify.
        sqlUP = "SELECT Product_Id, Status, Purchase_Status, Computer_Id, Ip_address, Exp_Value,Version_Id,purchase_update,date_created,Support_E " & _
            "FROM ca_activation where Computer_Id =@computer and Product_Id= @product and Purchase_Status=1 and Status=1 and user_email=@mail and MacAddress=  @mac "
        cmdUP.CommandText = sqlUP
        cmdUP.Parameters.Clear()
        cmdUP.Parameters.AddWithValue("@computer", mycode)
        cmdUP.Parameters.AddWithValue("@product", ProductCode)
        cmdUP.Parameters.AddWithValue("@mail", UserMail)
        cmdUP.Parameters.AddWithValue("@mac", Activation.MacAddress)
        drUP = cmdUP.ExecuteReader()


        ' The first matching row is the one used. Support_E gives the days left on support. If
        ' Support_E cannot be cast to a Date, the Catch swallows the error and NewExpDay stays 0,
        ' which the test below does not treat as expired.
        If drUP.Read Then

            Dim theDate As Date

            Try
                theDate = drUP.Item("Support_E")
                ' Calendar-day difference from now to the support end date. For example, a support
                ' end 5 days ahead gives 5, and one 3 days past gives -3, which counts as lapsed.
                NewExpDay = DateDiff(DateInterval.Day, Now, theDate)
            Catch ex As Exception

            End Try

            ' VB Or does not short-circuit, so every column is read. The license counts as lapsed
            ' when Exp_Value or purchase_update is 0, or when the support end date is in the past.
            If drUP.Item("Exp_Value") = 0 _
             Or drUP.Item("purchase_update") = 0 Or drUP.Item("Purchase_Status") = 0 _
             Or NewExpDay < 0 Then

                Dim mykey1 As RegistryKey

                mykey1 = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)

                Dim count As Integer = mykey1.SubKeyCount

                ' Keeps the machine on the online-check path for the next start.
                mykey1.SetValue("KIND", 1212)


                MsgBox("Your License expire ,Renew your license and Support ", MsgBoxStyle.Critical, "Your Version Expird Please Contact Galderix ")
                Call Process.Start(Softwarelink)


                Dim Component As Object

                ' Only controls placed directly on the form are visited. A GroupBox nested inside
                ' another container is not disabled.
                For Each Component In Me.Controls
                    If TypeOf Component Is GroupBox Then
                        Component.Enabled = False
                    End If
                Next


            Else
                ' Register1 maps the row's Version_Id to a KIND code and opens Main. This form is
                ' then disposed.
                PicOk.Visible = True
                Register1(drUP.Item("Version_Id"))

                Main.Show()
                Me.Dispose()
            End If

        Else

            ' No matching row at all. The same lapsed handling applies, except KIND is not
            ' rewritten, so it keeps its current value (1212 when reached from loadform).
            MsgBox("Your License expire ,Renew your license and Support ", MsgBoxStyle.Critical, "Your Version Expird Please Contact Galderix ")
            Call Process.Start(Softwarelink)


            Dim Component As Object

            For Each Component In Me.Controls
                If TypeOf Component Is GroupBox Then
                    Component.Enabled = False
                End If
            Next


        End If

    End Sub

    ''' <summary>
    ''' Maps a version string to its KIND code and stores it under the ErrorAct key. It then reads
    ''' KIND back and runs the same edition switch as BtnStart_Click. An unrecognised version string
    ''' leaves VerType at 0, which writes KIND 0 and opens nothing.
    ''' </summary>
    Private Sub Register1(ByVal Version As String)

        Try
            Dim VerType As Integer

            Select Case Version

                Case "JBNA08"
                    VerType = 2050

                Case "KASD08"
                    VerType = 5826

                Case "PSTAM08"
                    VerType = 6518


            End Select

            Dim mykey As RegistryKey
            Dim mykeyCount As RegistryKey
            Dim ExpDayCount As Integer
            Dim verSerial As Integer
            Dim Done2 As Object

            Dim expTime As Date
            Dim ERR As Exception
            ' exp_time is the day the key was created. When the key has to be created here,
            ' exp_time is today, so ExpDayCount stays 0.
            Try
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                Dim count As Integer = mykey.SubKeyCount
                expTime = mykey.GetValue("exp_time")
                ExpDayCount = DateDiff(DateInterval.Day, expTime, DateTime.Today)
            Catch ERR
                mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                mykey.CreateSubKey("" & ErrorAct & "")
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                mykey.SetValue("KIND", VerType)
                mykey.SetValue("exp_time", Date.Today)
                mykey.SetValue("Done", "862178-98523-AD")
            End Try

            ' KIND is written on both paths and then read back, so verSerial reflects the value
            ' actually stored.
            mykey.SetValue("KIND", VerType)

            verSerial = mykey.GetValue("KIND")


            Done2 = mykey.GetValue("Done")

            Select Case verSerial
                Case 0
                Case 1001
                    PwdEncoder.IsTrial = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Trial

                Case 2050
                    Try
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        Dim count As Integer = mykeyCount.SubKeyCount
                        ' DENC is overwritten with today's encrypted date before it is read back.
                        ' On this path the decrypted date therefore equals today.
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    Catch ERR
                        mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                        mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    End Try

                    Dim DENC As Object
                    DENC = mykeyCount.GetValue("DENC")
                    If DENC <> "5" Then
                        DENC = DecryptPass(DENC, "{YOUR-ENCRYPTION-KEY}")
                        Me.BtnTrial.Text = "Continue Trial"
                        Dim LastDayCount As Date = CDate(DENC)
                        If DateTime.Today < LastDayCount Then
                            MsgBox("There is an error ocured in your system date,please try to change your system date as previous if that problem!", MsgBoxStyle.Critical, ProjectName)
                            System.Windows.Forms.Application.Exit()
                        End If

                        ' The Basic edition lasts 90 days from exp_time. For example, an exp_time
                        ' 100 days ago gives 100, which is 90 or more, so the method disables the
                        ' trial and Basic options and returns without opening Main.
                        If ExpDayCount >= 90 Then
                            BtnTrial.Enabled = False
                            RDBasic.Enabled = False
                            MsgBox("Free Version Expired..!!", MsgBoxStyle.Information, ProjectName)
                            Return
                        End If
                    End If




                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsBasic = True
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Basic
                    ' The form is hidden rather than disposed, cn is closed, and appPath is set to
                    ' the application base directory before Main is shown. The Standard and
                    ' Advanced branches repeat this sequence.
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()

                Case 6518
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = True
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Standard
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()


                Case 5826
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Advanced
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()

            End Select


        Catch EX As Exception
            ' Errors are only reported here. The application keeps running, unlike in
            ' BtnStart_Click.
            MsgBox("Fatal Error" & vbCrLf & "The Program Will Be Close Now" & vbCrLf & "Please Contact The Administrator...!!!", 16)
        End Try

    End Sub

    ''' <summary>
    ''' Queries WMI Win32_Processor and keeps the ProcessorId of the first instance. On machines
    ''' with several processors, the other instances are skipped once cpuid is set. With no
    ''' instances, the method returns an empty string.
    ''' </summary>
    Private Function GetCPUId() As String

        Dim cpuid As String = String.Empty
        Dim mc As New Management.ManagementClass("Win32_Processor")

        Dim moc As Management.ManagementObjectCollection = mc.GetInstances

        Dim mo As Management.ManagementObject
        Dim response As String = String.Empty

        For Each mo In moc
            If cpuid = String.Empty Then
                cpuid = mo.Properties("ProcessorId").Value.ToString
            End If
        Next

        Return cpuid

    End Function

    ''' <summary>
    ''' Builds the serial for the selected edition and this machine, then looks it up or claims it
    ''' in the database. The number of extra EncryptPhone passes is EncodeNum times the edition
    ''' multiplier, plus one, because the loop bounds are inclusive. For example, a product of 6
    ''' gives 7 extra passes.
    ''' </summary>
    Private Sub BtnPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPurchase.Click
        TxtConfirmPhone.Text = GetCPUId()

        Dim num As Integer = GetCPUId().Length
        TXTActivation.Text = ""

        Dim cont As Char
        Dim i As Integer = 0
        For Each cont In TxtConfirmPhone.Text
            Select Case i
                Case 4, 8, 12, 16, 20, 24, 28, 32
                    TXTActivation.Text &= "-" & cont
                Case Else
                    TXTActivation.Text &= "" & cont
            End Select
            i = i + 1
        Next
        TxtConfirmPhone.Text = EncryptPhone(TXTActivation.Text)
        ' When no edition radio button is checked, no extra passes run. rbCode also keeps its
        ' previous value in that case.
        If RDBasic.Checked = True Then
            For n As Integer = 0 To EncodeNum * CodeMultiplybasic
                TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
            Next
        ElseIf RDAdvanced.Checked = True Then
            For n As Integer = 0 To EncodeNum * CodeMultiplyAdvance
                TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
            Next

        ElseIf RDStandard.Checked = True Then
            For n As Integer = 0 To EncodeNum * CodeMultiplStander
                TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
            Next

        End If
        Dim data As String = ""
        i = 0
        For Each cont In TxtConfirmPhone.Text
            Select Case i
                Case 4, 8, 12, 16, 20, 24, 28, 32
                    data &= "-" & CStr(cont)
                Case Else
                    data &= "" & cont
            End Select
            i = i + 1
        Next
        TxtConfirmPhone.Text = data

        TxtConfirmPhone.Text = Me.TxtConfirmPhone.Text

        If Me.RDBasic.Checked = True Then
            rbCode = "-JBNA08"
        Else
            If Me.RDAdvanced.Checked = True Then
                rbCode = "-KASD08"
            Else
                If Me.RDStandard.Checked = True Then
                    rbCode = "-PSTAM08"
                End If
            End If
        End If
        ' The final serial is the dashed encoded code followed by the edition suffix, for example
        ' a code ending in "-JBNA08".
        Dim myserial = data & rbCode
        ' PictureBox2 is shown while the lookup runs. It is hidden again afterwards, and
        ' GetSerialFromDataBase also hides it on every path that reaches the database.
        PictureBox2.Visible = True
        GetSerialFromDataBase(myserial)

        Cursor = Cursors.Default

        PictureBox2.Visible = False
    End Sub

    ''' <summary>
    ''' Finds or creates the activation row for the serial in three steps. First, a row already
    ''' bound to this machine and serial is accepted. Second, an unclaimed row for the email is
    ''' claimed by writing this machine into it. Third, for Basic only, a new row is inserted. Every
    ''' success puts the serial in TxtNewSerial and clicks BtnStart.
    ''' </summary>
    Private Sub GetSerialFromDataBase(ByVal Serial As String)
        Dim mycode As String = GetCPUId()
        StateUP()
        Dim VerType As Integer

        ' drUP is shared, and an open reader would block the next command on the same connection.
        ' It is closed before cmdUP is reused, here and throughout the method.
        If Not drUP.IsClosed Then
            drUP.Close()
        End If
        Dim VerString As String
        ' type_status codes 1, 3 and 4 are a different numbering from the registry KIND codes.
        If RDBasic.Checked = True Then
            VerString = "JBNA08"
            VerType = 1

        ElseIf RDAdvanced.Checked = True Then
            VerString = "KASD08"
            VerType = 3

        ElseIf RDStandard.Checked = True Then
            VerString = "PSTAM08"
            VerType = 4


        End If

        ' An empty email ends the lookup before any query runs. UserMail is left unchanged in that
        ' case.
        If Trim(TxtEmail.Text) = "" Then
            MsgBox("please enter your email address" & vbCrLf & "Enter a valid Email your version may be expire!!", MsgBoxStyle.Exclamation, ProjectName)
            Return
        End If

        UserMail = Trim(TxtEmail.Text)

        If RDBasic.Checked = True Then


            ' Unlike the Standard and Advanced queries, the Basic query does not filter on
            ' Purchase_Status, Status, purchase_update or exp_value.
            MySql = "SELECT   id,activation,Product_Id, Status, Purchase_Status, Computer_Id, Ip_address, Exp_Value ,purchase_update,date_created,Support_E" & _
               " FROM ca_activation where version_id=@ver and Product_Id= @product and user_email=@mail and Computer_Id = @computer And activation = @serial and MacAddress=  @mac  "



        ElseIf RDStandard.Checked = True Then

            MySql = "SELECT   id, activation,  Product_Id, Status, Purchase_Status, Computer_Id, Ip_address, Exp_Value,purchase_update,date_created,Support_E" & _
            " FROM ca_activation where version_id=@ver and Product_Id= @product and Purchase_Status=1 and Status=1  and user_email=@mail and Computer_Id = @computer And activation =@serial and MacAddress=  @mac  and purchase_update=1 and exp_value=1"


        ElseIf RDAdvanced.Checked = True Then

            MySql = "SELECT   id, activation,  Product_Id, Status, Purchase_Status, Computer_Id, Ip_address, Exp_Value,purchase_update,date_created,Support_E" & _
            " FROM ca_activation where version_id=@ver and Product_Id= @product and Purchase_Status=1 and Status=1  and user_email=@mail and Computer_Id = @computer And activation =@serial and MacAddress=  @mac  and purchase_update=1 and exp_value=1"


        End If

        If Not drUP.IsClosed Then
            drUP.Close()
        End If

        cmdUP.CommandText = MySql
        cmdUP.Parameters.Clear()
        cmdUP.Parameters.AddWithValue("@ver", VerString)
        cmdUP.Parameters.AddWithValue("@product", ProductCode)
        cmdUP.Parameters.AddWithValue("@mail", UserMail)
        cmdUP.Parameters.AddWithValue("@computer", mycode)
        cmdUP.Parameters.AddWithValue("@serial", Serial)
        cmdUP.Parameters.AddWithValue("@mac", Activation.MacAddress)
        drUP = cmdUP.ExecuteReader()
        ' A row bound to this machine and serial already exists. The reader is closed before the
        ' form events below run further work.
        If drUP.Read Then
            If Not drUP.IsClosed Then
                drUP.Close()
            End If
            ' Setting TxtNewSerial raises TxtNewSerial_TextChanged, which recomputes the expected
            ' code and sets PicOk. BtnStart_Click does nothing unless PicOk is visible, so this
            ' assignment must come before PerformClick.
            Me.TxtNewSerial.Text = Serial
            PictureBox2.Visible = False

            BtnStart.PerformClick()
        Else

            If Not drUP.IsClosed Then
                drUP.Close()
            End If
            ' An unclaimed purchase is one whose Computer_Id and MacAddress are both 0. LIMIT 1
            ' takes a single such row even when the email owns several.
            MySql = "SELECT   id, activation,  Product_Id, Status, Purchase_Status, Computer_Id, Ip_address, Exp_Value,purchase_update,date_created,Support_E" & _
             " FROM ca_activation where version_id=@ver and Product_Id= @product and Purchase_Status=1 and Status=1 and user_email=@mail and Computer_Id = 0  and MacAddress =  0 and purchase_update=1 and exp_value=1  LIMIT 1 "

            cmdUP.CommandText = MySql
            cmdUP.Parameters.Clear()
            cmdUP.Parameters.AddWithValue("@ver", VerString)
            cmdUP.Parameters.AddWithValue("@product", ProductCode)
            cmdUP.Parameters.AddWithValue("@mail", UserMail)
            drUP = cmdUP.ExecuteReader()
            If drUP.Read Then
                Dim id As Integer = drUP.Item("id")
                If Not drUP.IsClosed Then
                    drUP.Close()
                End If

                ' Claims the row by writing this machine's CPU id, MAC address, serial and type
                ' code into it. Later lookups then find it through the first query.
                MySql = "update ca_activation set  Computer_Id =@computer,activation=@serial,type_status=@type , MacAddress=  @mac    where id=@id"
                cmdUP.CommandText = MySql
                cmdUP.Parameters.Clear()
                cmdUP.Parameters.AddWithValue("@computer", mycode)
                cmdUP.Parameters.AddWithValue("@serial", Serial)
                cmdUP.Parameters.AddWithValue("@type", VerType)
                cmdUP.Parameters.AddWithValue("@mac", Activation.MacAddress)
                cmdUP.Parameters.AddWithValue("@id", id)
                cmdUP.ExecuteNonQuery()
                Me.TxtNewSerial.Text = Serial
                PictureBox2.Visible = False
                BtnStart.PerformClick()
            Else
                ' Only the Basic edition may create a row when none exists. The new row is active,
                ' purchased and updated, with support running from now until one year later.
                If RDBasic.Checked = True Then
                    If Not drUP.IsClosed Then
                        drUP.Close()
                    End If

                    Dim NowDate, NowDateExp As String
                    ' Dates are passed as "yyyy-MM-dd HH:mm:ss" strings rather than Date values.
                    NowDate = Format(Now(), "yyyy-MM-dd HH:mm:ss")
                    NowDateExp = Format(Now().AddYears(1), "yyyy-MM-dd HH:mm:ss")
                    MySql = "insert into ca_activation   (  Computer_Id ,activation,type_status, MacAddress,version_id ,Product_Id , Purchase_Status , Status ,  user_email ,  purchase_update, exp_value,date_created,support_f,support_e) values (@computer,@serial,@type,  @mac,@ver, @product,1,1,@mail,1,1,@created,@supportf,@supporte)"
                    cmdUP.CommandText = MySql
                    cmdUP.Parameters.Clear()
                    cmdUP.Parameters.AddWithValue("@computer", mycode)
                    cmdUP.Parameters.AddWithValue("@serial", Serial)
                    cmdUP.Parameters.AddWithValue("@type", VerType)
                    cmdUP.Parameters.AddWithValue("@mac", Activation.MacAddress)
                    cmdUP.Parameters.AddWithValue("@ver", VerString)
                    cmdUP.Parameters.AddWithValue("@product", ProductCode)
                    cmdUP.Parameters.AddWithValue("@mail", UserMail)
                    cmdUP.Parameters.AddWithValue("@created", NowDate)
                    cmdUP.Parameters.AddWithValue("@supportf", NowDate)
                    cmdUP.Parameters.AddWithValue("@supporte", NowDateExp)
                    cmdUP.ExecuteNonQuery()
                    Me.TxtNewSerial.Text = Serial
                    PictureBox2.Visible = False
                    BtnStart.PerformClick()
                    Exit Sub

                Else
                    PictureBox2.Visible = False
                    ' The Standard and Advanced editions need an existing purchased row, so
                    ' nothing is written here.
                    MsgBox("You have not any Licence")
                End If

            End If

        End If
    End Sub

    ''' <summary>
    ''' Downloads a page to a fixed file at the root of drive C and reads it back in full. It
    ''' returns the 28 characters that follow a fixed HTML marker, trimmed. If the download fails,
    ''' it returns the text "Unable to get IP." instead of throwing.
    ''' </summary>
    Public Function getIPstring(ByVal SiteUrl As String) As String

        ' Gets the HTML code of the site to download as a file

        If System.IO.File.Exists("C:\GaldeRix.Txt") Then

            ' Any earlier copy of the file is removed first, so DownloadFile writes a fresh one.
            System.IO.File.Delete("C:\GaldeRix.Txt")

        End If

        Dim myWeb As New WebClient

        Try

            myWeb.DownloadFile(SiteUrl, "C:\GaldeRix.Txt")

        Catch

            Return ("Unable to get IP.")

        End Try

        ' The stream and the file are released only on the normal path. An exception thrown after
        ' this point leaves the file in place.
        Dim fileRead As New FileStream("C:\GaldeRix.Txt", FileMode.Open)

        Dim streamRead As New StreamReader(fileRead)

        ' Read the HTML code to a string

        Dim pattern As String = streamRead.ReadToEnd

        ' Delimit the pattern

        Dim Start As Integer = pattern.IndexOf("Br><font color=Yellow> Your serial # is<Br><font color=Yellow>")



        ' 62 is the length of the marker string, so the slice starts right after it. When the
        ' marker is missing, IndexOf gives -1 and the slice starts at 61 instead. A page too short
        ' for 28 more characters makes Substring throw.
        Dim sIP As String = pattern.Substring(Start + 62, 28)
        ' Strips any trailing run of the listed characters, which removes leftover tag text such
        ' as "<br>" or "</h1>" after the value.
        Dim sIP1 As String = sIP.TrimEnd("<"c, ">"c, "b"c, "r"c, "/"c, "h"c, "1"c, " "c)

        ' Cleanup

        streamRead.Close()

        fileRead.Close()

        System.IO.File.Delete("C:\GaldeRix.Txt")

        ' Return retrieved IP as string

        Return Trim(sIP1)

    End Function


    ''' <summary>
    ''' RDOnline and RDDemo are kept as opposites. Each handler sets the other, and the exchange
    ''' stops because assigning a CheckBox or RadioButton its current Checked value raises no
    ''' CheckedChanged.
    ''' </summary>
    Private Sub RDOnline_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDOnline.CheckedChanged
        If RDOnline.Checked = True Then
            RDDemo.Checked = False
        Else
            RDDemo.Checked = True
        End If

        ' The purchase group and the email box are enabled only in online mode.
        GrpPur.Enabled = RDOnline.Checked
        TxtEmail.Enabled = RDOnline.Checked
    End Sub

    Private Sub RdPhone_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RdPhone.CheckedChanged
        ' The activation text box accepts input only when phone activation is selected.
        TXTActivation.Enabled = RdPhone.Checked
    End Sub

    ''' <summary>
    ''' Finishes activation once a serial has validated, with PicOk as the gate. The TXTS5 suffix is
    ''' mapped to a KIND code, then KIND and the email are stored under the ErrorAct key, and the
    ''' edition switch opens Main. Any exception shows a message and exits the application.
    ''' </summary>
    Private Sub BtnStart_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnStart.Click
        Try

            If PicOk.Visible = False Then Exit Sub
            Dim VerType As Integer

            ' An unknown suffix leaves VerType at 0. That writes KIND 0, and no case below opens
            ' Main.
            Select Case Trim(TXTS5.Text)
                Case "JBNA08"
                    VerType = 2050

                Case "KASD08"
                    VerType = 5826

                Case "PSTAM08"
                    VerType = 6518

            End Select

            Dim mykey As RegistryKey
            Dim mykeyCount As RegistryKey
            Dim ExpDayCount As Integer
            Dim verSerial As Integer
            Dim Done2 As Object
            Dim ERR1 As Exception
            Dim expTime As Date
            Dim ERR As Exception
            Try
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                Dim count As Integer = mykey.SubKeyCount
                expTime = mykey.GetValue("exp_time")
                ExpDayCount = DateDiff(DateInterval.Day, expTime, DateTime.Today)
            Catch ERR

                mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                mykey.CreateSubKey("" & ErrorAct & "")
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                mykey.SetValue("KIND", VerType)
                ' The email is saved on both the create path and the existing-key path, so
                ' UserMail is always refreshed from the text box.
                mykey.SetValue("UserMail", Trim(TxtEmail.Text))
                mykey.SetValue("exp_time", Date.Today)
                mykey.SetValue("Done", "862178-98523-AD")
            End Try


            mykey.SetValue("KIND", VerType)
            mykey.SetValue("UserMail", Trim(TxtEmail.Text))

            ' Reading KIND back means the switch acts on the value actually written, which is
            ' VerType.
            verSerial = mykey.GetValue("KIND")


            Done2 = mykey.GetValue("Done")


            Select Case verSerial
                Case 0
                Case 1001
                    PwdEncoder.IsTrial = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Trial

                Case 2050


                    Try
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        Dim count As Integer = mykeyCount.SubKeyCount
                        ' As in Register1, DENC is set to today before being read, so the rollback
                        ' check compares today with today.
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    Catch ERR1
                        mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                        mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    End Try
                    Dim DENC As Object
                    DENC = mykeyCount.GetValue("DENC")
                    If DENC <> "5" Then
                        DENC = DecryptPass(DENC, "{YOUR-ENCRYPTION-KEY}")
                        Me.BtnTrial.Text = "Continue Trial"
                        Dim LastDayCount As Date = CDate(DENC)

                        If DateTime.Today < LastDayCount Then
                            MsgBox("There is an error ocured in your system date,please try to change your system date as previous if that problem!", MsgBoxStyle.Critical, ProjectName)
                            System.Windows.Forms.Application.Exit()
                        End If

                        ' Same 90-day limit on Basic as in Register1. exp_time is never rewritten
                        ' here, so the count runs from when the key was first created.
                        If ExpDayCount >= 90 Then
                            BtnTrial.Enabled = False
                            RDBasic.Enabled = False
                            MsgBox("Free version expired !", MsgBoxStyle.Information, ProjectName)
                            Return
                        End If
                    End If

                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsBasic = True
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Basic
                    ' Hidden, not disposed. The connection is closed and appPath is set before
                    ' Main is shown.
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()

                Case 6518
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = True
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Standard
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()


                Case 5826
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Advanced
                    Me.Hide()
                    cn.Close()
                    appPath = System.AppDomain.CurrentDomain.BaseDirectory
                    Main.Show()
            End Select

        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
            System.Windows.Forms.Application.Exit()
        End Try

    End Sub

    ''' <summary>
    ''' Same flow as BtnStart_Click, minus two steps: it neither closes cn nor sets appPath before
    ''' showing Main. Its Catch only shows a message and keeps the application running.
    ''' </summary>
    Private Sub REgister()
        Try
            If PicOk.Visible = False Then Exit Sub
            Dim VerType As Integer

            Select Case Trim(TXTS5.Text)
                Case "JBNA08"
                    VerType = 2050

                Case "KASD08"
                    VerType = 5826

                Case "PSTAM08"
                    VerType = 6518

            End Select

            Dim mykey As RegistryKey
            Dim mykeyCount As RegistryKey
            Dim ExpDayCount As Integer
            Dim verSerial As Integer
            Dim Done2 As Object
            Dim ERR1 As Exception
            Dim expTime As Date
            Dim ERR As Exception
            Try
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                Dim count As Integer = mykey.SubKeyCount
                expTime = mykey.GetValue("exp_time")
                ExpDayCount = DateDiff(DateInterval.Day, expTime, DateTime.Today)
            Catch ERR

                mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                mykey.CreateSubKey("" & ErrorAct & "")
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                mykey.SetValue("KIND", VerType)
                mykey.SetValue("UserMail", Trim(TxtEmail.Text))
                mykey.SetValue("exp_time", Date.Today)
                mykey.SetValue("Done", "862178-98523-AD")
            End Try


            ' KIND and the email are rewritten whether the key already existed or was just
            ' created.
            mykey.SetValue("KIND", VerType)
            mykey.SetValue("UserMail", Trim(TxtEmail.Text))

            verSerial = mykey.GetValue("KIND")


            Done2 = mykey.GetValue("Done")


            Select Case verSerial
                Case 0
                Case 1001
                    PwdEncoder.IsTrial = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Trial

                Case 2050
                    Try
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        Dim count As Integer = mykeyCount.SubKeyCount
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    Catch ERR1
                        mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                        mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                        mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                        mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                    End Try
                    Dim DENC As Object
                    DENC = mykeyCount.GetValue("DENC")
                    If DENC <> "5" Then
                        DENC = DecryptPass(DENC, "{YOUR-ENCRYPTION-KEY}")
                        Me.BtnTrial.Text = "Continue Trial"
                        Dim LastDayCount As Date = CDate(DENC)

                        If DateTime.Today < LastDayCount Then
                            MsgBox("There is an error ocured in your system date,please try to change your system date as previous if that problem!", MsgBoxStyle.Critical, ProjectName)
                            System.Windows.Forms.Application.Exit()
                        End If

                        ' Basic expires once 90 or more days have passed since exp_time. The
                        ' method then returns before any PwdEncoder flag is changed.
                        If ExpDayCount >= 90 Then
                            BtnTrial.Enabled = False
                            RDBasic.Enabled = False
                            MsgBox("Free version expired !", MsgBoxStyle.Information, ProjectName)
                            Return
                        End If
                    End If

                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsBasic = True
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Basic
                    Me.Hide()
                    Main.Show()

                Case 6518
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = True
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = False
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Standard
                    Me.Hide()
                    Main.Show()


                Case 5826
                    PwdEncoder.IsTrial = False
                    PwdEncoder.IsStandard = False
                    PwdEncoder.IsBasic = False
                    PwdEncoder.IsAdvanced = True
                    PwdEncoder.MyVersion = PwdEncoder.Version_Type.Advanced
                    Me.Hide()
                    Main.Show()

            End Select

        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
        End Try
    End Sub

    ''' <summary>
    ''' Compares a whole typed serial with the expected code in TxtConfirmPhone. That code is
    ''' computed by BtnPurchase_Click, loadform, GetMeSerial or TxtNewSerial_TextChanged. Online and
    ''' phone modes use the same comparison.
    ''' </summary>
    Private Sub TxtSerial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtSerial.TextChanged
        Try


            If RDOnline.Checked = True Then
                If Trim(TxtSerial.Text) = Trim(Me.TxtConfirmPhone.Text) Then
                    PicOk.Visible = True
                    PicNo.Visible = False
                Else
                    PicOk.Visible = False
                    PicNo.Visible = True
                    ToolTip1.SetToolTip(PicNo, "Wrong Serial #")
                End If
            ElseIf RdPhone.Checked = True Then
                If Trim(TxtSerial.Text) = Trim(Me.TxtConfirmPhone.Text) Then
                    PicOk.Visible = True
                    PicNo.Visible = False
                Else
                    PicOk.Visible = False
                    PicNo.Visible = True
                    ToolTip1.SetToolTip(PicNo, "Wrong Serial #")
                End If
            End If

            ' An empty box hides both icons. This also clears PicOk, so BtnStart does nothing.
            If Trim(TxtSerial.Text) = "" Then
                PicOk.Visible = False
                PicNo.Visible = False
            End If
            ' Pressing Enter now clicks BtnStart.
            Me.AcceptButton = BtnStart

        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
        End Try



    End Sub

    ''' <summary>
    ''' Both branches set the same caption. RDCD being checked overrides it with "Get Serial".
    ''' </summary>
    Private Sub RDBasic_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDBasic.CheckedChanged

        If RDBasic.Checked = True Then
            Me.BtnPurchase.Text = "Get Serial #"
        Else
            Me.BtnPurchase.Text = "Get Serial #"
        End If

        If RDCD.Checked = True Then
            BtnPurchase.Text = "Get Serial"
        End If
    End Sub

    Private Sub RDCD_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDCD.CheckedChanged
        If RDCD.Checked = True Then
            BtnPurchase.Text = "Get Serial"
        End If
    End Sub

    ''' <summary>
    ''' "Start Trial" records today as the encrypted trial start, sets KIND to 1001 and opens Main.
    ''' Any other caption, such as the "Continue Trial" that loadform sets, just opens Main without
    ''' touching the registry.
    ''' </summary>
    Private Sub BtnTrial_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnTrial.Click
        Try
            If BtnTrial.Text = "Start Trial" Then
                Dim mykeyCount As RegistryKey
                Dim ERR As Exception
                Try
                    mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)
                    Dim count As Integer = mykeyCount.SubKeyCount
                Catch ERR
                    mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                    mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                    mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)

                    mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))

                End Try

                ' CreateSubKey opens the key if it already exists. These lines therefore run on
                ' both paths and reset the stored trial start to today each time the trial is
                ' started.
                mykeyCount = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                mykeyCount.CreateSubKey("" & SYSTEM_DATE_DIFF & "")
                mykeyCount = Registry.LocalMachine.OpenSubKey("Software\" & SYSTEM_DATE_DIFF & "", True)


                mykeyCount.SetValue("DENC", EncryptPass(Date.Today.ToShortDateString, "{YOUR-ENCRYPTION-KEY}"))
                Dim mykey As RegistryKey

                Try
                    mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                    Dim count As Integer = mykey.SubKeyCount


                Catch ERR

                    mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                    mykey.CreateSubKey("" & ErrorAct & "")
                    mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                    mykey.SetValue("KIND", 1001)
                    mykey.SetValue("Done", "862178-98523-AD")

                End Try
                ' As with DENC above, KIND and Done are written again after the Try on both paths.
                ' The Done value written here differs from the one in the Catch.
                mykey = registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                mykey.CreateSubKey("" & ErrorAct & "")
                mykey = registry.LocalMachine.OpenSubKey("Software\" & ErrorAct & "", True)
                mykey.SetValue("KIND", 1001)
                mykey.SetValue("Done", "862178-98523-BA")
                PwdEncoder.IsTrial = True
                PwdEncoder.MyVersion = PwdEncoder.Version_Type.Trial


                ' Main is shown before this form is disposed.
                Main.Show()
                Me.Dispose()
            Else
                Main.Show()
                Me.Dispose()
            End If
        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
        End Try

    End Sub

    ''' <summary>
    ''' Validates a serial typed into five boxes. It waits until all five are filled and the suffix
    ''' box has at least 5 characters. It then checks that the suffix is one of the five known codes
    ''' and compares the first four boxes, joined with dashes, to TxtConfirmPhone.
    ''' </summary>
    Private Sub TXTS1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TXTS5.TextChanged, TXTS4.TextChanged, TXTS3.TextChanged, TXTS2.TextChanged, TXTS1.TextChanged
        Dim seria As String
        Try
            If Not (Trim(TXTS1.Text) = "" Or Trim(TXTS2.Text) = "" Or Trim(TXTS3.Text) = "" Or Trim(TXTS4.Text) = "" Or Trim(TXTS5.Text) = "") _
               AndAlso Not (Trim(TXTS5.TextLength) < 5) Then


                ' Each term is True when the suffix differs from that code. If the suffix equals
                ' exactly one code, four terms are True and one is False, and Xor over an even
                ' number of Trues gives False, so the serial passes. If it matches none, five
                ' Trues give True, and it is rejected.
                If Not Trim(TXTS5.Text) = "JBNA08" Xor _
                   Not Trim(TXTS5.Text) = "KASD08" Xor _
                   Not Trim(TXTS5.Text) = "PSTAM08" Xor _
                   Not Trim(TXTS5.Text) = "RDAEU08" Xor _
                   Not Trim(TXTS5.Text) = "WCADL08" Then

                    PicOk.Visible = False
                    PicNo.Visible = True
                    ToolTip1.SetToolTip(PicNo, "Wrong Serial #")

                    Exit Sub
                End If

                ' Only four segments are joined. Any longer expected code in TxtConfirmPhone
                ' cannot match here.
                seria = Trim(TXTS1.Text) & "-" & Trim(TXTS2.Text) & "-" & Trim(TXTS3.Text) & "-" & Trim(TXTS4.Text)

                If Trim(seria) = Trim(Me.TxtConfirmPhone.Text) Then
                    PicOk.Visible = True
                    PicNo.Visible = False
                Else
                    PicOk.Visible = False
                    PicNo.Visible = True
                    ToolTip1.SetToolTip(PicNo, "Wrong Serial #")
                End If
            End If
            ' seria is still Nothing when the boxes were not all filled. Trim of Nothing returns
            ' an empty string, so both icons are hidden.
            If Trim(seria) = "" Then
                PicOk.Visible = False
                PicNo.Visible = False
            End If
            Me.AcceptButton = BtnStart
        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
        End Try


    End Sub

    ''' <summary>
    ''' Splits a pasted serial at its dashes. The last segment becomes the edition suffix in TXTS5,
    ''' and the rest is rejoined as the code. The expected code for this machine and edition is then
    ''' recomputed, and PicOk shows whether the two match. For example, "AB12-CD34-JBNA08" gives the
    ''' code "AB12-CD34" and the suffix "JBNA08".
    ''' </summary>
    Private Sub TxtNewSerial_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtNewSerial.TextChanged
        Try
            Dim str() = Split(TxtNewSerial.Text, "-")

            Dim data As String = ""
            Dim i
            Dim StrType As String
            For i = 0 To str.Length - 1

                If i = str.Length - 1 Then
                    StrType = str(i)

                Else
                    If i = 0 Then
                        data = data & str(i)
                    Else
                        data = data & "-" & str(i)
                    End If
                End If

            Next

            ' Assigning TXTS5 raises TXTS1_TextChanged, which may set the icons. The comparison
            ' further down overwrites them.
            TXTS5.Text = StrType
            If Not Trim(TXTS5.Text) = "JBNA08" Xor _
             Not Trim(TXTS5.Text) = "KASD08" Xor _
             Not Trim(TXTS5.Text) = "PSTAM08" Xor _
             Not Trim(TXTS5.Text) = "RDAEU08" Xor _
             Not Trim(TXTS5.Text) = "WCADL08" Then

                PicOk.Visible = False
                PicNo.Visible = True
                ToolTip1.SetToolTip(PicNo, "Wrong Serial #")

                Exit Sub
            End If


            ' Same encoding pipeline as BtnPurchase_Click, with the pass count chosen from the
            ' pasted suffix instead of a radio button. RDAEU08 and WCADL08 pass the suffix check
            ' but get no extra passes.
            TxtConfirmPhone.Text = GetCPUId()

            Dim num As Integer = GetCPUId().Length
            TXTActivation.Text = ""
            Dim cont As Char
            Dim i1 As Integer = 0
            For Each cont In TxtConfirmPhone.Text
                Select Case i1
                    Case 4, 8, 12, 16, 20, 24, 28, 32
                        TXTActivation.Text &= "-" & cont
                    Case Else
                        TXTActivation.Text &= "" & cont
                End Select
                i1 = i1 + 1
            Next

            TxtConfirmPhone.Text = EncryptPhone(TXTActivation.Text)
            If Trim(TXTS5.Text) = "JBNA08" Then
                For n As Integer = 0 To EncodeNum * CodeMultiplybasic
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next

            ElseIf Trim(TXTS5.Text) = "KASD08" Then
                For n As Integer = 0 To EncodeNum * CodeMultiplyAdvance
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next

            ElseIf Trim(TXTS5.Text) = "PSTAM08" Then
                For n As Integer = 0 To EncodeNum * CodeMultiplStander
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next
            End If

            Dim data2 As String = ""
            i1 = 0
            For Each cont In TxtConfirmPhone.Text
                Select Case i1
                    Case 4, 8, 12, 16, 20, 24, 28, 32
                        data2 &= "-" & CStr(cont)
                    Case Else
                        data2 &= "" & cont
                End Select
                i1 = i1 + 1
            Next

            ' TxtConfirmPhone now holds the expected dashed code for this edition. The other
            ' serial handlers compare against this value afterwards.
            TxtConfirmPhone.Text = data2

            TxtConfirmPhone.Text = Me.TxtConfirmPhone.Text

            ' The code part of the pasted serial, without its suffix, must equal the recomputed
            ' code.
            If Trim(data) = Trim(Me.TxtConfirmPhone.Text) Then
                PicOk.Visible = True
                PicNo.Visible = False
            Else
                PicOk.Visible = False
                PicNo.Visible = True
                ToolTip1.SetToolTip(PicNo, "Wrong Serial #")
            End If
            Me.AcceptButton = BtnStart
        Catch EX As Exception
            MsgBox("Fatal error" & vbCrLf & "The Program will be close now" & vbCrLf & "Please contact the administrator.", MsgBoxStyle.Critical)
        End Try

    End Sub

    Private Sub TxtEmail_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtEmail.TextChanged
        ' While the email is being typed, Enter clicks BtnPurchase.
        Me.AcceptButton = BtnPurchase
    End Sub


#End Region


    ''' <summary>
    ''' Mirror of RDOnline_CheckedChanged, so exactly one of the two options is checked.
    ''' </summary>
    Private Sub RDDemo_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RDDemo.CheckedChanged
        If RDDemo.Checked = True Then
            RDOnline.Checked = False
        Else
            RDOnline.Checked = True
        End If
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Opens the product web page in the default browser.
        Process.Start("http://solrodor.example/page/software/")
    End Sub

    ''' <summary>
    ''' Returns the serial this machine should hold for a KIND code: the encoded, dashed CPU id
    ''' followed by the edition suffix. It uses the same pass counts as BtnPurchase_Click. Any KIND
    ''' other than 2050, 6518 or 5826 gets no extra passes and returns Nothing. As a side effect it
    ''' overwrites TxtConfirmPhone and TXTActivation.
    ''' </summary>
    Private Function GetMeSerial(ByVal kindV As Integer) As String

        TxtConfirmPhone.Text = GetCPUId()

        Dim num As Integer = GetCPUId().Length
        TXTActivation.Text = ""

        Dim cont As Char
        Dim i As Integer = 0
        For Each cont In TxtConfirmPhone.Text
            Select Case i
                Case 4, 8, 12, 16, 20, 24, 28, 32
                    TXTActivation.Text &= "-" & cont
                Case Else
                    TXTActivation.Text &= "" & cont
            End Select
            i = i + 1
        Next
        TxtConfirmPhone.Text = EncryptPhone(TXTActivation.Text)
        Select Case kindV
            Case 5826
                For n As Integer = 0 To EncodeNum * CodeMultiplyAdvance
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next
            Case 6518
                For n As Integer = 0 To EncodeNum * CodeMultiplStander
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next
            Case 2050
                For n As Integer = 0 To EncodeNum * CodeMultiplybasic
                    TxtConfirmPhone.Text = EncryptPhone(TxtConfirmPhone.Text)
                Next
        End Select

        Dim data As String = ""
        i = 0
        For Each cont In TxtConfirmPhone.Text
            Select Case i
                Case 4, 8, 12, 16, 20, 24, 28, 32
                    data &= "-" & CStr(cont)
                Case Else
                    data &= "" & cont
            End Select
            i = i + 1
        Next
        TxtConfirmPhone.Text = data

        TxtConfirmPhone.Text = Me.TxtConfirmPhone.Text

        Select Case kindV
            Case 5826
                Return (TxtConfirmPhone.Text & "-KASD08")
            Case 6518
                Return (TxtConfirmPhone.Text & "-PSTAM08")

            Case 2050
                Return (TxtConfirmPhone.Text & "-JBNA08")

        End Select

        Return Nothing

    End Function

    ''' <summary>
    ''' Reports whether any row exists for this product and the trimmed email, whatever its status.
    ''' On a match it sets UserMail from the untrimmed text box. The reader is closed on both paths,
    ''' so cmdUP can be reused.
    ''' </summary>
    Private Function GetMail() As Boolean

        StateUP()

        sqlUP = "SELECT * FROM ca_activation where  Product_Id= @product and user_email=@mail"
        cmdUP.CommandText = sqlUP
        cmdUP.Parameters.Clear()
        cmdUP.Parameters.AddWithValue("@product", ProductCode)
        cmdUP.Parameters.AddWithValue("@mail", Trim(TxtEmail.Text))
        drUP = cmdUP.ExecuteReader()

        If drUP.Read Then
            UserMail = TxtEmail.Text
            drUP.Close()
            Return True
        Else
            drUP.Close()
            Return False
        End If

    End Function

    ''' <summary>
    ''' Sends one ping with a 1000 ms timeout and reports only Success as connected. Errors that
    ''' Ping.Send raises as exceptions, such as a host name that cannot be resolved, reach the
    ''' caller instead of producing False.
    ''' </summary>
    Public Function PingTest() As Boolean

        '' Start Ping procedure.
        Dim Ping As New System.Net.NetworkInformation.Ping()
        '' Ping "www.google.com" with a timeout of 1000 ms.
        Dim PingStatus As System.Net.NetworkInformation.PingReply = Ping.Send("www.google.com", 1000)

        '' Condition for checking internet connection status.
        If PingStatus.Status = System.Net.NetworkInformation.IPStatus.Success Then
            '' If sucess then return true.
            Return True
        Else
            '' If no internet then return false.
            Return False
        End If

    End Function


End Class
