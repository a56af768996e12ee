''' <summary>Main against the local and the online directory database.</summary>
Public Class MainWindowTests
    Implements IDisposable

    ''' <summary>
    ''' Both sites tables are refilled so counts are exact; each URL starts with its database's name
    ''' and rank, and a GUID keeps it unique.
    ''' </summary>
    Public Sub New()
        For Each setting As String In {"Local", "Online"}
            Start.Query(setting, "DELETE FROM sites")
        Next
        For Each rank As Integer In {0, 3, 3, 5, 11, -1}
            AddDirectory("Local", rank)
        Next
        For Each rank As Integer In {3, 5, 5, 10}
            AddDirectory("Online", rank)
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Start.CloseAll()
    End Sub

    Private Shared Sub AddDirectory(ByVal setting As String, ByVal rank As Integer)
        Start.Query(setting, "INSERT INTO sites (Url, Cat, Type, Prank, Arank, AddON) VALUES (@0, 'Business', 'Free', @1, 100, NOW())",
                    "http://" & setting.ToLower & rank & "-" & Guid.NewGuid.ToString("N") & ".example/", rank)
    End Sub

    Private Shared Function Urls(ByVal window As Main) As String()
        Return window.MainGrid.Rows.Cast(Of DataGridViewRow).Select(Function(row) CStr(row.Cells(window.Col_Wdirectory.Index).Value)).ToArray
    End Function

    Private Shared Function Ranks(ByVal window As Main) As Integer()
        ' Ranks are sorted so the assertions ignore the grid's row order.
        Return window.MainGrid.Rows.Cast(Of DataGridViewRow).Select(Function(row) CInt(row.Cells(window.Col_Rank.Index).Value)).OrderBy(Function(r) r).ToArray
    End Function

    <Fact>
    Public Sub LoadShowsTheLocalDirectoriesAndCountsRanks0To10OfBothDatabases()
        Dim window As Main = Start.MainWindow()
        Assert.True(window.RadioButton1.Checked)
        ' The grid shows all six Local rows, -1 and 11 included, while the counters cover only
        ' ranks 0 to 10.
        Assert.Equal({-1, 0, 3, 3, 5, 11}, Ranks(window))
        Assert.All(Urls(window), Sub(url) Assert.StartsWith("http://local", url))
        ' Local: rank 0 once, 3 twice, 5 once; -1 and 11 are not counted, so the total is 4, not
        ' 6.
        Assert.Equal({"1", "0", "0", "2", "0", "1", "0", "0", "0", "0", "0", "4"},
                     {window.LabLpr0, window.LabLpr1, window.LabLpr2, window.LabLpr3, window.LabLpr4, window.LabLpr5, window.LabLpr6,
                      window.LabLpr7, window.LabLpr8, window.LabLpr9, window.LabLpr10, window.LabLTotal}.Select(Function(l) l.Text))
        ' Online: rank 3 once, 5 twice, 10 once, total 4.
        Assert.Equal({"0", "0", "0", "1", "0", "2", "0", "0", "0", "0", "1", "4"},
                     {window.Labspr0, window.Labspr1, window.Labspr2, window.Labspr3, window.Labspr4, window.Labspr5, window.Labspr6,
                      window.Labspr7, window.Labspr8, window.Labspr9, window.Labspr10, window.LabsTotal}.Select(Function(l) l.Text))
        Assert.True(window.Label4.Visible)
        Assert.True(window.RadioButton2.Visible)
    End Sub

    <Fact>
    Public Sub EachRadioButtonLoadsItsDatabase()
        Dim window As Main = Start.MainWindow()
        ' Each radio button reloads the grid from its own database: Online's four rows, then
        ' Local's six again.
        window.RadioButton2.Checked = True
        Assert.Equal({3, 5, 5, 10}, Ranks(window))
        Assert.All(Urls(window), Sub(url) Assert.StartsWith("http://online", url))
        window.RadioButton1.Checked = True
        Assert.Equal(6, Urls(window).Length)
    End Sub

    <Fact>
    Public Sub CheckPageRankCountsAgainAndHidesTheOnlineDatabaseWhenItIsDown()
        Dim window As Main = Start.MainWindow()
        ' A row added after start is counted only when Button13 reruns the count: PictureBox1 and
        ' Timer3 run while BG works, then rank 7 shows 1 and the total rises from 4 to 5.
        AddDirectory("Local", 7)
        window.Button13.PerformClick()
        Assert.True(window.PictureBox1.Visible)
        Assert.True(window.Timer3.Enabled)
        Start.Counted(window)
        Assert.Equal("1", window.LabLpr7.Text)
        Assert.Equal("5", window.LabLTotal.Text)
        Assert.False(window.Timer3.Enabled)

        window.RadioButton2.Checked = True
        ' Pointing both ConnectionString and cnUP at port 1 makes Online unreachable; the next
        ' count must hide the Online choice, keep the Local total at 5, and a rank search must
        ' report the failure and empty the grid.
        window.ConnectionString = "Server=127.0.0.1;Port=1;Database=solrodor_online;Uid=solrodor;Pwd=solrodor;"
        window.cnUP.ConnectionString = window.ConnectionString
        window.Button13.PerformClick()
        Start.Counted(window)
        Assert.False(window.Label4.Visible)
        Assert.False(window.RadioButton2.Visible)
        Assert.Equal("5", window.LabLTotal.Text)
        window.Com_PRCheck.SelectedItem = "5"
        Using boxes As New Dialogs
            window.btn_check.PerformClick()
            Assert.Contains("The database can't be reached", boxes.All)
        End Using
        Assert.Empty(Urls(window))
    End Sub

    <Fact>
    Public Sub SubmitShowsOnlyTheChosenRankAndAsksForOne()
        Dim window As Main = Start.MainWindow()
        Using boxes As New Dialogs
            ' Without a chosen rank the search only prompts, leaving all six rows.
            window.btn_check.PerformClick()
            Assert.Contains("Please select a PageRank", boxes.All)
        End Using
        Assert.Equal(6, Urls(window).Length)
        window.Com_PRCheck.SelectedItem = "3"
        window.btn_check.PerformClick()
        Assert.Equal({3, 3}, Ranks(window))
        ' Clicking an Online counter label shows that database's rows of that rank, here the two
        ' of rank 5.
        Start.Click(window.Labspr5)
        Assert.Equal({5, 5}, Ranks(window))
        Assert.All(Urls(window), Sub(url) Assert.StartsWith("http://online", url))
    End Sub

    <Fact>
    Public Sub ClosingMainEndsTheProgramThoughTheLicenceWindowIsHidden()
        Start.FreshMachine()
        Dim licence As FrmActivation = Start.LicenceWindow()
        licence.RDOnline.Checked = True
        licence.TxtEmail.Text = "buyer@solrodor.test"
        ' Purchasing online hides the licence window and opens Main; closing Main must dispose the
        ' hidden window too and leave no form open.
        licence.BtnPurchase.PerformClick()
        Assert.False(licence.Visible)
        Dim window As Main = Start.Counted(Application.OpenForms.OfType(Of Main).Single)
        window.Close()
        Assert.True(licence.IsDisposed)
        Assert.Empty(Application.OpenForms)
    End Sub
End Class
