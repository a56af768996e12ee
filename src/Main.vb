' Runs the program's main window, which compares how many directories a local and an online MySQL
' database hold at each PageRank from 0 to 10 and lists them in a grid. Loading binds the online
' connection, shows the local list, starts a background count and arms a one-shot update check.
' The worker fills the Prank and PrankS fields through CountRanks on connections of its own. The
' completion handler, back on the UI thread, copies those fields into labels while a timer
' animates the progress bar. Radio buttons, the PageRank filter and a count label reload the grid
' through ShowDirectories.
Imports System.Web
Imports MySql.Data.MySqlClient
Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Main
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' InitializeComponent has to run first, since every handler below works on the controls it
    ''' creates.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Only an explicit Dispose call (disposing True) releases the component container; during
        ' finalization, managed objects are left alone.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Declared WithEvents so that the Handles clauses of this class can attach to their events.
    ''' </summary>
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents Txt_Pranklocal As System.Windows.Forms.TextBox
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents ToolStrip1 As System.Windows.Forms.ToolStrip
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents BackgroundWorker1 As System.ComponentModel.BackgroundWorker
    Friend WithEvents ToolStripButton2 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton1 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton3 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton4 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton5 As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButton6 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents ToolStripButton7 As System.Windows.Forms.ToolStripButton
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents BrowsDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents AddDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReportAboutDirectoryToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ClearSubmitInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MainGrid As System.Windows.Forms.DataGridView
    Friend WithEvents ToolStripLabel1 As System.Windows.Forms.ToolStripLabel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmb_main As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Txt_Pranklserver As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents Timer2 As System.Windows.Forms.Timer
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Lab_pr9 As System.Windows.Forms.Label
    Friend WithEvents Col_no As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Wdirectory As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_category As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Rank As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Alexa As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Col_Addedon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AutoCheck As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Label10 As System.Windows.Forms.Label


#Region "头文件声明"

    ''' <summary>
    ''' Online counts per PageRank, with the number in the name equal to the rank; BG_DoWork writes
    ''' them on the worker thread, and BG_RunWorkerCompleted reads them only after the worker has
    ''' ended.
    ''' </summary>
    Private PrankS0 As Integer
    Private PrankS1 As Integer
    Private PrankS2 As Integer
    Private PrankS3 As Integer
    Private PrankS4 As Integer
    Private PrankS5 As Integer
    Private PrankS6 As Integer
    Private PrankS7 As Integer
    Private PrankS8 As Integer
    Private PrankS9 As Integer
    Private PrankS10 As Integer

    ''' <summary>
    ''' Local counts per PageRank, filled and read the same way as PrankS0 to PrankS10.
    ''' </summary>
    Private Prank0 As Integer
    Private Prank1 As Integer
    Private Prank2 As Integer
    Private Prank3 As Integer
    Private Prank4 As Integer
    Private Prank5 As Integer
    Private Prank6 As Integer
    Private Prank7 As Integer
    Private Prank8 As Integer
    Private Prank9 As Integer
    Private Prank10 As Integer

    Private RowN As String
    Dim descr_ar() As Object 'declar description array
    Dim titles_ar() As Object 'declar titles array

    Private PRESS_NUM As Integer
    Private PRESS_NUM_ti As Integer

    Private WithEvents TestWorker As BackgroundWorker

    Private url As String
    Private category As String
    Private subcategory As String
    Private titles As String
    Private description As String
    Private name As String
    Private email As String
    Private exitp As Boolean = True

    Private Isedittime As Integer 'ISEDITTIME          'Declaration for check editing time for user info.

    Private TimerCount As Integer 'Timer 1 and 2 declaration

    Public ServerName As String         'Server Name Address
    ''' <summary>
    ''' Set in Main_Load from the Online configuration entry; BG_DoWork counts the online ranks with
    ''' it, and cnUP uses it for the grid.
    ''' </summary>
    Public ConnectionString As String

    ''' <summary>
    ''' The online connection is used only by ShowDirectories on the UI thread, because the
    ''' background count opens connections of its own instead of sharing this one across threads.
    ''' </summary>
    Public cnUP As New MySqlConnection()
    Public cmdUP As New MySqlCommand
    Public adUP As New MySqlDataAdapter
    Public drUP As MySqlDataReader
    Public cmdbUP As New MySqlCommandBuilder()
    Public sqlUP As String
    Public UrlDirec() As String

    Public rowindex As Integer


#End Region


#Region " 监视 Internet 连接状态 "

    Dim sConnType As String = 255

    Private Declare Function InternetGetConnectedStateEx Lib "wininet.dll" (ByRef lpdwFlags As Integer, ByVal lpszConnectionName As String, ByVal dwNameLen As Integer, ByVal dwReserved As Integer) As Integer

#End Region

    Private firstChecked As Boolean

    Private Sub Main_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Must come before Button13_Click below, whose worker reads ConnectionString for the
        ' online count.
        ConnectionString = ConfigurationManager.ConnectionStrings("Online").ConnectionString
        cnUP.ConnectionString = ConnectionString
        ' Keeps the grid to its declared columns instead of adding one for each field the query
        ' returns.
        MainGrid.AutoGenerateColumns = False
        ' Setting it raises CheckedChanged when it was not already checked, which loads the local
        ' directories through ShowDirectories(False).
        RadioButton1.Checked = True
        ' Starts the rank count at once, the same way the refresh button does, with the animation
        ' and the busy guard.
        Button13_Click(sender, e)
        ' The update check waits for Timer4's first tick, so it runs after the form has loaded
        ' rather than inside Load.
        Timer4.Start()
        ' Mono stacks the lower panel's labels and filter under ToolStrip1, which it lays out 380 pixels
        ' high; bringing the labels to the front restacks the panel above it.
        For Each panelLabel As Label In SplitContainer1.Panel2.Controls.OfType(Of Label).ToList
            panelLabel.BringToFront()
        Next
    End Sub

    Private Sub Timer4_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Tick
        ' Stopped first so that the update check runs only once per start.
        Timer4.Stop()
        CheckUpdate(True)
    End Sub

    Private Sub Label8_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Label8.Click
        ' Not silent: a click reports the result in a message, also when the version is current or
        ' the server is down.
        CheckUpdate(False)
    End Sub

    ''' <summary>
    ''' Reads the latest version id from VersionURL and compares it with MyVersionId; a different one
    ''' pops PopupNotifier1 up. Silent, it says nothing when the version is current or the server
    ''' can't be reached.
    ''' </summary>
    Private Sub CheckUpdate(ByVal silent As Boolean)
        Dim latest As String
        Try
            ' Trim drops surrounding whitespace such as a trailing newline, which would otherwise
            ' make an equal version compare as different.
            latest = New System.Net.WebClient().DownloadString(VersionURL).Trim
        Catch ex As System.Net.WebException
            If silent = False Then MsgBox("The update server can't be reached, please try again later.", MsgBoxStyle.Exclamation, ProjectName)
            Exit Sub
        End Try
        ' Plain string equality, so any difference, even an older id on the server, counts as an
        ' update; for example, server text "7" against MyVersionId 6 gives same_Version False and
        ' IsUpdateP True.
        same_Version = (latest = CStr(MyVersionId))
        IsUpdateP = Not same_Version
        If IsUpdateP = True Then
            PopupNotifier1.Popup()
        ElseIf silent = False Then
            MsgBox("You have the latest version of " & ProjectName & ".", MsgBoxStyle.Information, ProjectName)
        End If
    End Sub

    Private Sub PopupNotifier1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PopupNotifier1.Click
        Process.Start(UpdateLink)
    End Sub

    Private Sub Timer4_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer4.Disposed
        ' Ties the popup's lifetime to Timer4, so no notice stays up once the timer is gone.
        PopupNotifier1.Hide()
    End Sub

    Private Sub Timer3_Disposed(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Disposed
        ' Leaves the progress bar empty and the busy picture hidden if the timer goes away while
        ' animating.
        ProgressBar1.Value = ProgressBar1.Minimum
        PictureBox1.Visible = False
    End Sub

    Private Sub AboutToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles AboutToolStripMenuItem.Click
        MsgBox(ProjectName & vbCrLf & "Version " & MyVersionId & vbCrLf & "Licence: " & PwdEncoder.MyVersion.ToString, MsgBoxStyle.Information, "About " & ProjectName)
    End Sub

    Private Sub HelpToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles HelpToolStripMenuItem.Click, Label6.Click
        Process.Start(Softwarelink)
    End Sub

    Private Sub Button14_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button14.Click
        Process.Start("http://solrodor.example/page/pagerank-checker/")
    End Sub

    Private Sub Button15_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button15.Click
        Process.Start("http://solrodor.example/page/backlinks-checker/")
    End Sub

    Private Sub Button16_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button16.Click
        Process.Start("http://solrodor.example/page/buy-backlinks/")
    End Sub

    Private Sub Button17_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button17.Click
        Process.Start("http://solrodor.example/page/youtube-video-directory/")
    End Sub

    Private Sub PictureBox2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PictureBox2.Click
        Process.Start("http://solrodor.example/")
    End Sub

    ''' <summary>
    ''' Closing Main ends the program, also when FrmActivation is only hidden. exitp is cleared first,
    ''' because Application.Exit raises FormClosing on Main again.
    ''' </summary>
    Private Sub Main_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If exitp = True Then
            exitp = False
            System.Windows.Forms.Application.Exit()
        End If
    End Sub

    Private Sub RadioButton1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        If RadioButton1.Checked = True Then ShowDirectories(False)
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        If RadioButton2.Checked = True Then ShowDirectories(True)
    End Sub

    ''' <summary>
    ''' Fills the grid with the directories of the local (cn) or the online (cnUP) database; with a
    ''' rank, only those of that PageRank. A database that doesn't answer is said and leaves the grid
    ''' empty.
    ''' </summary>
    Private Sub ShowDirectories(ByVal online As Boolean, Optional ByVal rank As String = Nothing)
        sqlUP = "SELECT Site_ID, Url, Cat, Type, Prank, Arank, AddON FROM sites"
        ' The rank goes in as a parameter rather than being concatenated, so the combo box text is
        ' sent as a value and never as SQL text.
        If rank IsNot Nothing Then sqlUP &= " WHERE Prank = @rank"
        ' Each call replaces adUP with a new adapter on cnUP or cn; Fill opens the connection
        ' itself when it is closed and closes it again afterwards.
        adUP = New MySqlDataAdapter(sqlUP, If(online, cnUP, cn))
        ' Without a WHERE clause the query text never references this parameter.
        adUP.SelectCommand.Parameters.AddWithValue("@rank", rank)
        Dim directories As New DataTable
        Try
            ' On failure the table stays empty, and binding it below clears whatever the grid
            ' showed before.
            adUP.Fill(directories)
        Catch ex As MySqlException
            MsgBox("The database can't be reached, please try again later.", MsgBoxStyle.Exclamation, ProjectName)
        End Try
        MainGrid.DataSource = directories
    End Sub

    Private Sub btn_check_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btn_check.Click
        ' SelectedIndex -1 means no rank has been picked; otherwise the chosen item's text is
        ' passed as the rank, and RadioButton2 decides whether the online database is used.
        If Com_PRCheck.SelectedIndex = -1 Then
            MsgBox("Please select a PageRank", MsgBoxStyle.Exclamation, ProjectName)
            Exit Sub
        End If
        ShowDirectories(RadioButton2.Checked, Com_PRCheck.Text)
    End Sub

    Private Sub Labspr5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Labspr5.Click
        ' Queries the online database for PageRank 5, whichever radio button is checked.
        ShowDirectories(True, "5")
    End Sub

    Private Sub Button13_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button13.Click
        ' RunWorkerAsync throws while a run is still busy, so a second click during a count is
        ' ignored.
        If BG.IsBusy Then Exit Sub
        PictureBox1.Visible = True
        ' Timer3 only animates; BG_RunWorkerCompleted stops it and hides the picture again.
        Timer3.Start()
        BG.RunWorkerAsync()
    End Sub

    Private Sub Timer3_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles Timer3.Tick
        ' Wraps to the start when full, so the bar cycles for as long as the count runs; for
        ' example, with range 0 to 100 and step 10, a tick at 100 resets to 0 and then steps to
        ' 10.
        If ProgressBar1.Value >= ProgressBar1.Maximum Then ProgressBar1.Value = ProgressBar1.Minimum
        ProgressBar1.PerformStep()
    End Sub

    ''' <summary>
    ''' Counts the directories of each PageRank 0 to 10, local into Prank0..10 and online into
    ''' PrankS0..10, on connections of its own. The result tells whether the online database answered.
    ''' </summary>
    Private Sub BG_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BG.DoWork
        Dim ranks() As Integer = CountRanks(ConfigurationManager.ConnectionStrings("Local").ConnectionString)
        Prank0 = ranks(0)
        Prank1 = ranks(1)
        Prank2 = ranks(2)
        Prank3 = ranks(3)
        Prank4 = ranks(4)
        Prank5 = ranks(5)
        Prank6 = ranks(6)
        Prank7 = ranks(7)
        Prank8 = ranks(8)
        Prank9 = ranks(9)
        Prank10 = ranks(10)
        ' Only the online count is caught here: a MySqlException ends the work with Result False
        ' and leaves PrankS0 to PrankS10 at their previous values.
        Try
            ranks = CountRanks(ConnectionString)
        Catch ex As MySqlException
            e.Result = False
            Exit Sub
        End Try
        PrankS0 = ranks(0)
        PrankS1 = ranks(1)
        PrankS2 = ranks(2)
        PrankS3 = ranks(3)
        PrankS4 = ranks(4)
        PrankS5 = ranks(5)
        PrankS6 = ranks(6)
        PrankS7 = ranks(7)
        PrankS8 = ranks(8)
        PrankS9 = ranks(9)
        PrankS10 = ranks(10)
        ' True tells the completion handler that the PrankS fields are fresh and that the online
        ' controls may be shown.
        e.Result = True
    End Sub

    Private Shared Function CountRanks(ByVal connectionString As String) As Integer()
        ' ranks(10) gives eleven slots, 0 to 10, all starting at zero, so a rank without rows
        ' reads as 0.
        Dim ranks(10) As Integer
        ' Using disposes the reader and then the connection even when the query throws, so an
        ' exception reaches BG_DoWork with the connection already closed.
        Using connection As New MySqlConnection(connectionString)
            connection.Open()
            ' BETWEEN 0 AND 10 keeps every returned rank a valid index into ranks, and grouping
            ' returns one row per rank present.
            Dim cmd As New MySqlCommand("SELECT Prank, COUNT(*) FROM sites WHERE Prank BETWEEN 0 AND 10 GROUP BY Prank", connection)
            Using dr As MySqlDataReader = cmd.ExecuteReader()
                While dr.Read
                    ' Column 0 is the rank and column 1 its count; for example, rows (3, 12) and
                    ' (5, 4) set ranks(3) = 12 and ranks(5) = 4, and the other nine slots stay 0.
                    ranks(dr(0)) = dr(1)
                End While
            End Using
        End Using
        Return ranks
    End Function

    Private Sub BG_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BG.RunWorkerCompleted
        ' Runs on the UI thread after DoWork has returned, so the rank fields can be read and
        ' shown here without locking.
        Timer3.Stop()
        PictureBox1.Visible = False
        LabLpr0.Text = Prank0
        LabLpr1.Text = Prank1
        LabLpr2.Text = Prank2
        LabLpr3.Text = Prank3
        LabLpr4.Text = Prank4
        LabLpr5.Text = Prank5
        LabLpr6.Text = Prank6
        LabLpr7.Text = Prank7
        LabLpr8.Text = Prank8
        LabLpr9.Text = Prank9
        LabLpr10.Text = Prank10
        ' The Integer sum is converted to text on assignment; for example, local counts of 12 at
        ' rank 3 and 4 at rank 5, with no others, show 16.
        LabLTotal.Text = Prank0 + Prank1 + Prank2 + Prank3 + Prank4 + Prank5 + Prank6 + Prank7 + Prank8 + Prank9 + Prank10
        ' e.Result is False when the online count failed, which hides Label4 and the online radio
        ' button and keeps the previous online numbers in their labels.
        Label4.Visible = e.Result
        RadioButton2.Visible = e.Result
        If e.Result = False Then Exit Sub
        Labspr0.Text = PrankS0
        Labspr1.Text = PrankS1
        Labspr2.Text = PrankS2
        Labspr3.Text = PrankS3
        Labspr4.Text = PrankS4
        Labspr5.Text = PrankS5
        Labspr6.Text = PrankS6
        Labspr7.Text = PrankS7
        Labspr8.Text = PrankS8
        Labspr9.Text = PrankS9
        Labspr10.Text = PrankS10
        LabsTotal.Text = PrankS0 + PrankS1 + PrankS2 + PrankS3 + PrankS4 + PrankS5 + PrankS6 + PrankS7 + PrankS8 + PrankS9 + PrankS10
    End Sub

End Class
