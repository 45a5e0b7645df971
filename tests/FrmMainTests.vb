Public Class FrmMainTests
    Implements IDisposable

    ' Each test starts the program's main window and closes it afterwards.
    Private ReadOnly f As Frm_Main = Kidou()

    Public Sub Dispose() Implements IDisposable.Dispose
        Tojiru(f)
    End Sub

    <Fact>
    Public Sub StartOpensCompactWindowAndStartsCollection()
        Assert.True(f.Height < 250, "height " & f.Height)
        Assert.Equal(0, f.ListView1.Items.Count)
        Assert.True(f.Timer1.Enabled)
        Assert.Equal(20000, f.Timer1.Interval)
    End Sub

    <Fact>
    Public Sub HookedInputIsCountedEveryTickAndShownOnUpdate()
        ' The pointer over the window makes it the foreground window.
        f.Location = New Point(Cursor.Position.X - 40, Cursor.Position.Y - 40)
        Application.DoEvents()
        Dim x = Cursor.Position.X, y = Cursor.Position.Y
        Mouse(f, &H201, x, y)
        Mouse(f, &H204, x, y)
        Mouse(f, &H20A, x, y, -120)
        Mouse(f, &H200, x + 300, y + 400)
        For i = 1 To 4
            Keys(f, 20)
            Yobu(f, "Timer1_Tick", New Object() {f.Timer1, EventArgs.Empty})
        Next
        f.Button1.PerformClick()

        Assert.Equal(25, f.ListView1.Items.Count)
        Assert.Equal("1.3", Cell(f, 0))
        Assert.Equal("1.3", Cell(f, 3))
        Assert.Equal("100%", f.Label8.Text)
        Assert.Equal("80", Cell(f, 11))
        Assert.Equal("2", Cell(f, 12))
        Assert.Equal("1", Cell(f, 13))
        Assert.Equal("5", Cell(f, 14))
        ' 20 keys a period are 60/min, yellow; 82 keys and clicks in 80 s are 29.5 thousand a day, green.
        Assert.Equal("60", f.Label14.Text)
        Assert.Equal("60", f.Label15.Text)
        Assert.Equal("60", f.Label13.Text)
        Assert.Equal(Color.FromArgb(255, 200, 0).ToArgb(), f.Label14.BackColor.ToArgb())
        Assert.Equal(48, f.Label14.Width)
        Assert.Equal("0.1", f.Label42.Text)
        Assert.Equal("29.5", f.Label43.Text)
        Assert.Equal(Color.FromArgb(0, 255, 0).ToArgb(), f.Label43.BackColor.ToArgb())
        Assert.Equal("2.0", f.Label41.Text)
    End Sub

    <Fact>
    Public Sub BarColoursChangeAtTheirBoundaries()
        Dim blue = "0, 0, 255", green = "0, 255, 0", yellow = "255, 200, 0", red = "255, 0, 0"
        Dim cases(,) As String = {
            {"s_KeyIro", "151", blue}, {"s_KeyIro", "150", green}, {"s_KeyIro", "100", yellow},
            {"s_KeyIro", "50", red}, {"s_KeyIro", "", red},
            {"s_mouseIro", "7.1", red}, {"s_mouseIro", "7", yellow}, {"s_mouseIro", "6", green}, {"s_mouseIro", "4", blue},
            {"s_KeyIro2", "40.1", red}, {"s_KeyIro2", "40", yellow}, {"s_KeyIro2", "30", green}, {"s_KeyIro2", "20", blue}}
        For i = 0 To cases.GetUpperBound(0)
            Assert.Equal(cases(i, 2), Yobu(f, cases(i, 0), New Object() {cases(i, 1)}))
        Next
    End Sub

    <Fact>
    Public Sub BucketsFollowInputSwitchSilenceAndForegroundRules()
        Kikan(f, "a", 5)          ' 主体作業
        Kikan(f, "b", 5)          ' 切替
        For i = 1 To 15
            Kikan(f, "b")         ' 付帯 twice, 不稼働 12 times, then PC以外
        Next
        Kikan(f, Nothing, 5)      ' 対象外
        f.Button1.PerformClick()
        Assert.Equal("0.3", Cell(f, 3))
        Assert.Equal("0.7", Cell(f, 4))
        Assert.Equal("0.3", Cell(f, 5))
        Assert.Equal("4", Cell(f, 6))
        Assert.Equal("0.3", Cell(f, 7))
        Assert.Equal("0", Cell(f, 8))
        Assert.Equal("0.3", Cell(f, 9))
    End Sub

    <Fact>
    Public Sub RadioPairMovesAwayTimeBetweenWorkingAndLoss()
        Kikan(f, "a", 5)
        For i = 1 To 15
            Kikan(f, "a")
        Next
        f.Button1.PerformClick()
        Assert.Equal("25%", f.Label8.Text)
        Assert.Equal("0.3", Cell(f, 7))

        f.RadioButton2.Checked = True
        f.Button1.PerformClick()
        Assert.Equal("19%", f.Label8.Text)
        Assert.Equal("0", Cell(f, 7))
        Assert.Equal("0.3", Cell(f, 8))
    End Sub

    <Fact>
    Public Sub LongestContinuousRunIsKept()
        For i = 1 To 3
            Kikan(f, "a", 5)
        Next
        For i = 1 To 3
            Kikan(f, "a")         ' 付帯 twice, then 不稼働 ends the run of 100 s
        Next
        Kikan(f, "a", 5)
        f.Button1.PerformClick()
        Assert.Equal("1.7", f.Label30.Text)
        Assert.Equal("1.7", Cell(f, 17))
    End Sub

    <Fact>
    Public Sub WatchedAppGainsOnlyWhileInFront()
        f.ListBox1.Items.Add("appA")
        f.ListBox1.SelectedIndex = 0
        f.Button6.PerformClick()
        Kikan(f, "appA", 10)
        Kikan(f, "other", 5)
        Kikan(f, "appA", 10)
        f.Button1.PerformClick()
        Assert.Equal("0.7", f.Label53.Text)
        Assert.Equal("20", f.Label55.Text)
        Assert.Equal("appA", Cell(f, 21, 1))
        Assert.Equal("0.7", Cell(f, 21))
        Assert.Equal("20", Cell(f, 22))
        Assert.Equal("0", f.Label56.Text)
    End Sub

    <Fact>
    Public Sub DetailsOpenWithRefreshAndCloseBack()
        Kikan(f, "a", 5)
        Dim place = f.Location, height = f.Height
        f.Button5.PerformClick()
        Assert.Equal(470, f.Height)
        Assert.Equal(100, f.Location.Y)
        Assert.Equal(25, f.ListView1.Items.Count)
        f.詳細の開閉ToolStripMenuItem.PerformClick()
        Assert.Equal(height, f.Height)
        Assert.Equal(place, f.Location)
        f.詳細の開閉ToolStripMenuItem1.PerformClick()
        Assert.Equal(470, f.Height)
    End Sub

    <Fact>
    Public Sub RunningApplicationsAreListed()
        f.Button2.PerformClick()
        Assert.Contains(Process.GetCurrentProcess().ProcessName, f.ListBox1.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub ChoosingWatchedAppsFillsOnceAndIgnoresRepeatsAndNoSelection()
        f.ListBox1.Items.Add("appA")
        f.Label53.Text = "9"
        f.Label56.Text = "9"
        f.Button6.PerformClick()
        f.Button7.PerformClick()
        Assert.Equal("", f.TextBox1.Text)
        Assert.Equal("", f.TextBox2.Text)

        f.ListBox1.SelectedIndex = 0
        f.Button6.PerformClick()
        f.Button7.PerformClick()
        Assert.Equal("appA", f.TextBox1.Text)
        Assert.Equal("appA", f.TextBox2.Text)
        Assert.Equal("0", f.Label53.Text)
        Assert.Equal("0", f.Label56.Text)

        f.Label53.Text = "5"
        f.Label56.Text = "5"
        f.Button6.PerformClick()
        f.Button7.PerformClick()
        Assert.Equal("5", f.Label53.Text)
        Assert.Equal("5", f.Label56.Text)
    End Sub

    <Fact>
    Public Sub TopMostAndTransparencyToggle()
        f.前面表示ToolStripMenuItem.PerformClick()
        f.透明化ToolStripMenuItem.PerformClick()
        Assert.True(f.TopMost)
        Assert.Equal(0.5, f.Opacity)
        f.前面表示ToolStripMenuItem.PerformClick()
        f.透明化ToolStripMenuItem.PerformClick()
        Assert.False(f.TopMost)
        Assert.Equal(1.0, f.Opacity)
    End Sub

    <Fact>
    Public Sub ClosingAppendsOneRecordThatTheHistoryShowsWithTheLiveRow()
        Tojiru(f)
        Dim dir = IO.Path.Combine(IO.Path.GetTempPath(), Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(dir)
        IO.Directory.SetCurrentDirectory(dir)
        Dim first = Kidou()
        Kikan(first, "a", 7)
        Tojiru(first)
        Dim lines = IO.File.ReadAllLines(IO.Directory.GetCurrentDirectory() & "\job\Trend.txt", System.Text.Encoding.GetEncoding("shift_JIS"))
        Assert.Single(lines)
        Dim fields = lines(0).Split("#"c)
        Assert.Equal(28, fields.Length)
        Assert.Equal("7", fields(12))

        Dim second = Kidou()
        Kikan(second, "a", 3)
        second.Button8.PerformClick()
        Dim t = CType(second.OwnedForms(0), Form_Trend)
        For Each view In {t.ListView1, t.ListView2, t.ListView3}
            Assert.Equal(2, view.Items.Count)
            Assert.Equal(fields(0), view.Items(0).Text)
        Next
        Assert.Equal("7 回", t.ListView2.Items(0).SubItems(3).Text)
        Assert.Equal("3 回", t.ListView2.Items(1).SubItems(3).Text)
        Tojiru(second)
    End Sub
End Class
