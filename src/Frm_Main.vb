' Turns accumulated activity measurements into a dashboard of key and mouse statistics, time
' breakdowns and two monitored-application counters. It reads the shared arrays mKadouG, mKadouG1,
' mKeyAv, mLogDatas and mKanshiApp, and writes back only to mKadouG(0) and mKanshiApp. s_Ichi
' expands or collapses the form. On expanding, it runs the same refresh chain as s_Koushin. In
' that chain each metric method sets a label's text, sets a width proportional to the value, and
' sets a back colour from a threshold function. s_Counthyo then rebuilds the ListView from the
' arrays and from those label texts, so it has to run after the methods that fill them.
' Separately, s_AppWin lists windowed processes, and Button6/Button7 pick two of them to monitor.
Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Friend WithEvents ListView1 As System.Windows.Forms.ListView
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents 透明化ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents 前面表示ToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label55 As System.Windows.Forms.Label
    Friend WithEvents Label53 As System.Windows.Forms.Label
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents Label57 As System.Windows.Forms.Label
    Friend WithEvents Label56 As System.Windows.Forms.Label
    Friend WithEvents TextBox2 As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Button1_Click refuses to refresh while this is below 3; the data refresh context menu items
    ''' skip that check.
    ''' </summary>
    Private mCount As Integer
    ''' <summary>
    ''' Only indices 11 to 14 are read here, each through Val: key presses, clicks, scroll amount
    ''' and mouse movement, as labelled in the ListView.
    ''' </summary>
    Public mLogDatas() As String
    Public mPath As String
    ''' <summary>
    ''' Seconds per category, as labelled in s_Counthyo: 0 idle PC, 1 main PC work, 2 switching, 3
    ''' incidental PC, 4 non-PC work, 5 non-PC loss, 6 excluded. Indices 0 to 5 form the
    ''' working-time denominator.
    ''' </summary>
    Public mKadouG() As Decimal
    ''' <summary>
    ''' Only index 0 is read, as the divisor for the maximum key speed in s_mKeyAv; values of 60 or
    ''' less blank that label.
    ''' </summary>
    Private mKadouG1() As Decimal

    ''' <summary>
    ''' Index 3 is a time and index 4 a key count for the average speed, index 5 is shown as a speed
    ''' directly, and index 6 is mouse seconds.
    ''' </summary>
    Public mKeyAv() As Decimal

    ''' <summary>
    ''' Saved X, Y and height from before s_Ichi expands the form, used to restore it on the next
    ''' toggle.
    ''' </summary>
    Private mIti() As Integer
    ''' <summary>
    ''' Process name chosen as App1 in Button6_Click; it is compared against the list selection to
    ''' ignore reselection of the same app.
    ''' </summary>
    Private mKanshi As String
    Private mKanshi2 As String
    ''' <summary>
    ''' Index 0 App1 seconds, 1 App1 key presses, 2 App2 seconds, 3 App2 key presses; s_APPhyoji
    ''' converts them for display.
    ''' </summary>
    Private mKanshiApp() As Integer

    '-- MouseとKeyの平均速度(Lsit分)の表示  
    Private Sub s_mKeyAv()
        Dim mW1 As String
        Dim mHikaku As Decimal
        Dim iro() As String
        iro = New String() {255, 255, 255} '白
        ' Below or at 60 seconds of measured time the average speed is left blank instead of
        ' dividing by a small or zero time.
        If mKeyAv(3) <= 60 Then
            Label15.Text = ""
        Else

            ' Keys per minute, e.g. 900 keys over 300 seconds gives 900/300*60 = 180.
            mHikaku = Decimal.Divide(mKeyAv(4), mKeyAv(3)) * 60
            Label15.Text = Math.Ceiling(mHikaku)

            ' Bar width is 0.8 px per key/minute, so 180 draws a 144 px bar.
            Label15.Width = System.Convert.ToInt32(Math.Ceiling(mHikaku * 0.8D))
            '-- Key/Mouseの色判定
            mW1 = s_KeyIro(Label15.Text)
            ' Split leaves leading spaces such as " 255", which Val ignores when building the
            ' colour.
            iro = Split(mW1, ",")
            Label15.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))

        End If
        ' Index 5 is already a speed, so it is only rounded up, with the same 0.8 px width scale
        ' and colour thresholds.
        Label14.Text = Math.Ceiling(mKeyAv(5))
        Label14.Width = System.Convert.ToInt32(Math.Ceiling(mKeyAv(5) * 0.8D))

        '-- Key/Mouseの色判定
        mW1 = s_KeyIro(Label14.Text)
        iro = Split(mW1, ",")
        Label14.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))

        '--最大速度　Keyの最大を表示
        If mKadouG1(0) <= 60 Then
            Label13.Text = ""
        Else
            ' Total key presses divided by mKadouG1(0) seconds, per minute: 6000 keys over 1200
            ' seconds gives 300.
            Label13.Text = Math.Ceiling(Val(mLogDatas(11)) / mKadouG1(0) * 60)
            Label13.Width = System.Convert.ToInt32(Math.Ceiling(Val(mLogDatas(11)) / mKadouG1(0) * 60 * 0.8))

            '-- Key/Mouseの色判定
            mW1 = s_KeyIro(Label13.Text)
            iro = Split(mW1, ",")
            Label13.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))
        End If

    End Sub

    'Key/Mouseの色判定
    Private Function s_KeyIro(ByVal mW1 As String) As String
        ' Higher speed maps to a cooler colour: above 150 blue, above 100 green, above 50 yellow,
        ' 0 to 50 red, negative blue. For example 120 is green.
        Dim mW2 As Double = Val(mW1)
        Dim mRet As String
        If mW2 > 150 Then
            mRet = "0, 0, 255" '青
        ElseIf mW2 > 100 Then
            mRet = "0, 255, 0" '緑
        ElseIf mW2 > 50 Then
            mRet = "255, 200, 0" '黄色
        ElseIf mW2 >= 0 Then
            mRet = "255, 0, 0" '赤
        Else
            mRet = "0, 0, 255" '青
        End If
        Return mRet
    End Function

    'Key/MouseをPC作業の稼働の比率の色を表示
    Private Sub s_KeyMouseDousa()
        Dim iro() As String
        Dim mW1 As String
        iro = New String() {255, 255, 255} '白
        ' With no categorised time the labels keep their old values, and the divisions on later
        ' lines, which use this sum, are never reached.
        If mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5) = 0 Then
            Exit Sub
        End If
        ''-- Mouse操作
        Label40.Text = Math.Round(mKeyAv(6) / 3600, 1, MidpointRounding.AwayFromZero)
        Label40.Width = System.Convert.ToInt32(Math.Round(mKeyAv(6) / 3600, 1, MidpointRounding.AwayFromZero) * 26.3D)
        '-- Key/Mouseの色判定
        mW1 = s_mouseIro(Label40.Text)
        iro = Split(mW1, ",")
        Label40.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))
        ''-- Key操作
        Dim mHikaku As Decimal
        ' Mouse share of the categorised time, scaled to an 8-hour day: 7200 mouse seconds over
        ' 14400 total seconds gives 0.5*8 = 4.0.
        mHikaku = Math.Round((mKeyAv(6) / (mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5))) * 8, 1, MidpointRounding.AwayFromZero)
        Label41.Text = mHikaku
        Label41.Width = System.Convert.ToInt32(mHikaku * 26.3D)
        '-- Key/Mouseの色判定
        mW1 = s_mouseIro(Label41.Text)
        iro = Split(mW1, ",")
        Label41.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))
    End Sub
    'Key/Mouseの色判定
    Private Function s_mouseIro(ByVal mW1 As String) As String
        ' The thresholds run in reverse of s_KeyIro, so more hours turn warmer: above 7 red, above
        ' 6 yellow, above 4 green, otherwise blue.
        Dim mW2 As Double = Val(mW1)
        Dim mRet As String
        If mW2 > 7 Then
            mRet = "255, 0, 0" '赤
        ElseIf mW2 > 6 Then
            mRet = "255, 200, 0" '黄色
        ElseIf mW2 > 4 Then
            mRet = "0, 255, 0" '緑
        ElseIf mW2 >= 0 Then
            mRet = "0, 0, 255" '青
        Else
            mRet = "0, 0, 255" '青
        End If
        Return mRet
    End Function
    '-- データのdousaを分析する前処理
    '-- 総KeyとMouse数表示
    Private Sub s_KeyDosusa()
        Dim mHikaku As Decimal
        Dim iro() As String
        Dim mW1 As String
        iro = New String() {255, 255, 255} '白
        ' Same zero-time guard as s_KeyMouseDousa, protecting the division on the per-day figure.
        If mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5) = 0 Then
            Exit Sub
        End If
        ' The + adds the key count and the click count numerically, and /1000 gives thousands;
        ' e.g. 9000 + 3000 shows 12.0, with a bar of 4.24 px per thousand.
        Label42.Text = Math.Round(Val(mLogDatas(11) + Val(mLogDatas(12))) / 1000, 1, MidpointRounding.AwayFromZero)
        Label42.Width = System.Convert.ToInt32(Math.Round(Val(mLogDatas(11) + Val(mLogDatas(12))) / 1000, 1, MidpointRounding.AwayFromZero) * 4.24)
        '-- Key/Mouseの色判定
        mW1 = s_KeyIro2(Label42.Text)
        iro = Split(mW1, ",")
        Label42.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))

        '--１分間当たりの平均数
        mHikaku = Math.Round(Val(mLogDatas(11) + Val(mLogDatas(12))) / 1000 / (mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5)) * 8 * 3600, 1, MidpointRounding.AwayFromZero)
        Label43.Text = mHikaku
        Label43.Width = System.Convert.ToInt32(mHikaku * 4.24D)
        '-- Key/Mouseの色判定
        mW1 = s_KeyIro2(Label43.Text)
        iro = Split(mW1, ",")
        Label43.BackColor = Color.FromArgb(Val(iro(0)), Val(iro(1)), Val(iro(2)))

    End Sub

    'Key/Mouseの色判定
    Private Function s_KeyIro2(ByVal mW1 As String) As String
        ' Thresholds in thousands: above 40 red, above 30 yellow, above 20 green, otherwise blue;
        ' the 24.0 example is green.
        Dim mW2 As Double = Val(mW1)
        Dim mRet As String
        If mW2 > 40 Then
            mRet = "255, 0, 0" '赤
        ElseIf mW2 > 30 Then
            mRet = "255, 200, 0" '黄色
        ElseIf mW2 > 20 Then
            mRet = "0, 255, 0" '緑
        ElseIf mW2 >= 0 Then
            mRet = "0, 0, 255" '青
        Else
            mRet = "0, 0, 255" '青
        End If
        Return mRet
    End Function

    ''' <summary>
    ''' Builds one line per process that has a non-empty main window title and shows them all in a
    ''' single message box.
    ''' </summary>
    Private Sub 稼働中前アプリの表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 稼働中前アプリの表示ToolStripMenuItem.Click
        Dim mAppMei As String = ""
        Dim mWinMei As String = ""
        Dim mWinMeis As String = ""
        'すべてのプロセスを取得する 
        Dim p As Process
        Dim app() As System.Diagnostics.Process
        app = System.Diagnostics.Process.GetProcesses()

        'ウィンドウを持つプロセスのファイル名、プロセスID、ウィンドウのタイトルを表示する
        For Each p In app
            'ウィンドウのタイトルが付けられているものに限定する
            If String.IsNullOrEmpty(p.MainWindowTitle) = False Then
                mAppMei = p.ProcessName

                mWinMei = p.MainWindowTitle
                ' Clearing the loop variable has no effect on the For Each enumeration, which
                ' continues with the next process.
                p = Nothing
                mWinMeis = mWinMeis & "App名：" & mAppMei & "/ Window名：" & mWinMei & vbCrLf
            End If
        Next
        MessageBox.Show(mWinMeis, "JobAnalyzser")

    End Sub
    '---------------------------'
    '前面表示のメニュークリック'
    '---------------------------'
    Private Sub 前面表示ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 前面表示ToolStripMenuItem.Click
        'メニューがオフの時
        If (Me.前面表示ToolStripMenuItem.Checked = False) Then
            'チェックをつける
            Me.前面表示ToolStripMenuItem.Checked = True
            'アプリケーションを最前面に表示する
            Me.TopMost = True
            'メニューがオンの時
        ElseIf (Me.前面表示ToolStripMenuItem.Checked = True) Then
            'チェックを外す
            Me.前面表示ToolStripMenuItem.Checked = False
            'アプリケーションを最前面に表示しないようにする
            Me.TopMost = False

        End If
    End Sub

    '-------------------------------'
    '透明化モードのメニューをクリック' 
    '-------------------------------'
    Private Sub 透明化ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 透明化ToolStripMenuItem.Click
        'メニューがオフの時
        If (Me.透明化ToolStripMenuItem.Checked = False) Then
            'チェックをつける
            Me.透明化ToolStripMenuItem.Checked = True
            '透明度を50%にする
            Me.Opacity = 0.5

            'メニューがオンの時
        ElseIf (Me.透明化ToolStripMenuItem.Checked = True) Then
            'チェックを外す
            Me.透明化ToolStripMenuItem.Checked = False
            '透明度を100%にする
            Me.Opacity = 1
        End If
    End Sub

    'コンテキストメニュー処理
    Private Sub Button5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button5.Click
        ' The button and both detail-toggle menu items share s_Ichi, so all three expand and
        ' collapse identically.
        s_Ichi()

    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' Under a minute of data the message says so and nothing is updated.
        If mCount < 3 Then
            MessageBox.Show("データ取得が１分以内のためデータ更新できません")
            Exit Sub
        End If
        s_Koushin()
    End Sub

    ''' <summary>
    ''' A height under 250 is treated as the collapsed state. Expanding saves position and height,
    ''' grows the form to 470, moves it to Y=100 and runs the full refresh; otherwise the saved
    ''' geometry is restored.
    ''' </summary>
    Private Sub s_Ichi()
        If Me.Height < 250 Then
            mIti(0) = Me.Location.X
            mIti(1) = Me.Location.Y
            mIti(2) = Me.Height
            Me.Height = 470

            Me.Location = New System.Drawing.Point(mIti(0), 100)

            ' Same call order as s_Koushin, so that s_Counthyo reads freshly set labels.
            s_kadouG()
            s_Worstrennzoku()
            s_mKeyAv()
            s_KeyMouseDousa()
            s_KeyDosusa()
            s_APPhyoji()
            s_Counthyo()

            s_AppWin()
        Else
            Me.Height = mIti(2)
            Me.Location = New System.Drawing.Point(mIti(0), mIti(1))
        End If
    End Sub

    Private Sub s_Koushin()
        ' s_Counthyo copies Label15, Label40 and Label42, so it must stay after s_mKeyAv,
        ' s_KeyMouseDousa and s_KeyDosusa. It also reads Label53/55/56/57, so s_APPhyoji
        ' refreshes them first.
        s_kadouG()
        s_Worstrennzoku()
        s_mKeyAv()
        s_KeyMouseDousa()
        s_KeyDosusa()
        s_APPhyoji()
        s_Counthyo()
        s_AppWin()

    End Sub

    'コンテキストメニュー処理
    Private Sub 詳細の開閉ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 詳細の開閉ToolStripMenuItem.Click
        'Button5_Clickと同じ
        s_Ichi()
    End Sub
    'コンテキストメニュー処理
    Private Sub データ更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles データ更新ToolStripMenuItem.Click
        ' Unlike Button1_Click, this refresh has no mCount check.
        s_Koushin()
    End Sub

    'コンテキストメニュー処理
    Private Sub データの更新ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles データの更新ToolStripMenuItem.Click
        s_Koushin()
    End Sub

    'コンテキストメニュー処理
    Private Sub 詳細の開閉ToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles 詳細の開閉ToolStripMenuItem1.Click
        'Button5_Clickと同じ
        s_Ichi()

    End Sub

    '-- Count表  更新メソッド
    Private Sub s_Counthyo()
        '-- Column 確認
        Dim mNowColumn As Integer
        ' Columns are added only while the ListView has none, so repeated refreshes keep one
        ' header set.
        mNowColumn = ListView1.Columns.Count
        If mNowColumn = 0 Then
            'ヘッダの設定
            ListView1.Columns.Add("区分", 100, HorizontalAlignment.Left)
            ListView1.Columns.Add("項目", 120, HorizontalAlignment.Left)
            ListView1.Columns.Add("値", 50, HorizontalAlignment.Right)
            ListView1.Columns.Add("単位", 40, HorizontalAlignment.Left)
            ListView1.Columns.Add("備考", 260, HorizontalAlignment.Left)

        End If
        ' Items are rebuilt from scratch and addressed by fixed index below, so any inserted row
        ' must shift every later index.
        ListView1.Items.Clear()
        '-- データ設定
        ListView1.Items.Add("　<全体分析>")
        Dim mHikaku As Short
        With ListView1.Items(0).SubItems
            .Add("収集時間")
            ' Includes the excluded time in index 6, so this total is in minutes across all seven
            ' categories.
            .Add(Math.Round((mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5) + mKadouG(6)) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("データ収集時間合計")
        End With
        ListView1.Items.Add("　<全体分析>")
        With ListView1.Items(1).SubItems
            .Add("全体稼働率")
            .Add(Label8.Text)
            .Add(" ")
            .Add("PC操作とPC以外作業を含めた稼働率")
        End With
        ' Without any PC-category time only the first two rows appear, which avoids dividing by
        ' zero on the next line.
        If mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) = 0 Then
            Exit Sub
        End If
        ' Working PC share: (main + incidental) / all PC time. For example,
        ' (3000+600)/(900+3000+500+600)*100 = 72.
        mHikaku = Convert.ToInt16((mKadouG(1) + mKadouG(3)) / (mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3)) * 100)

        'PC操作の稼働比率
        ListView1.Items.Add("　<PC分析>")
        With ListView1.Items(2).SubItems
            .Add("PC稼働率")
            .Add(mHikaku & "%")
            .Add(" ")
            .Add("PC操作のみでの稼働率")
        End With
        ListView1.Items.Add(" 1)PC操作")
        With ListView1.Items(3).SubItems
            .Add("○:主体作業")
            .Add(Math.Round(mKadouG(1) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PCでkey/Mouseを操作している時間")
        End With
        ListView1.Items.Add(" 2)PC操作")
        With ListView1.Items(4).SubItems
            .Add("○:付帯")
            .Add(Math.Round(mKadouG(3) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PC作業での1分以内の合間時間")
        End With
        ListView1.Items.Add(" 3)PC操作")
        With ListView1.Items(5).SubItems
            .Add("▲:切替")
            .Add(Math.Round(mKadouG(2) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PC作業でのｱﾌﾟﾘ/ﾎﾙﾀﾞなどを切替してる時間")
        End With
        ListView1.Items.Add(" 4)PC操作")
        With ListView1.Items(6).SubItems
            .Add("▲:不稼働")
            '-- マイナス処理
            If mKadouG(0) < 0 Then
                mKadouG(0) = 0
            End If
            .Add(Math.Round(mKadouG(0) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PC作業で作業してないロスの時間")
        End With
        'PC作業を除いた作業の稼働比率
        ListView1.Items.Add(" 5)PC以外の作業")
        With ListView1.Items(7).SubItems
            .Add("○:稼働作業")
            .Add(Math.Round(mKadouG(4) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PC以外で稼働している時間")
        End With
        ListView1.Items.Add(" 6)PC以外の作業")
        With ListView1.Items(8).SubItems
            .Add("▲:ロス作業")
            .Add(Math.Round(mKadouG(5) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("PC以外でロス作業の時間")
        End With
        ListView1.Items.Add(" 7)対象外")
        With ListView1.Items(9).SubItems
            .Add("-:対象外時間")
            .Add(Math.Round(mKadouG(6) / 60, 1, MidpointRounding.AwayFromZero))
            .Add("分")
            .Add("対象外の時間")
        End With
        '-- データ設定
        ListView1.Items.Add("****************")
        With ListView1.Items(10).SubItems
            .Add("******************")
            .Add("*")
            .Add("****")
            .Add("******************************")
        End With
        ListView1.Items.Add(" 8)Key操作")
        With ListView1.Items(11).SubItems
            .Add("・Key入力数")
            ' Raw counts are shown with thousands separators, e.g. 12345 as 12,345.
            .Add(Format(Val(mLogDatas(11)), "#,##0"))
            .Add("回")
            .Add("ﾛｰﾏ字入力の場合の文字数は約1/2～2.3となる")
        End With
        '-- データ設定
        ListView1.Items.Add(" 9)Mouse操作")
        With ListView1.Items(12).SubItems
            .Add("・ｸﾘｯｸ回数")
            .Add(Format(Val(mLogDatas(12)), "#,##0"))
            .Add("回")
            .Add("ﾏｳｽの右/左のｸﾘｯｸ総回数")
        End With
        ''-- データ設定
        ListView1.Items.Add(" 10)Mouse操作")
        With ListView1.Items(13).SubItems
            .Add("・ｽｸﾛｰﾙ量")
            .Add(Format(Val(mLogDatas(13)), "#,##0"))
            .Add("x100")
            .Add("ｽｸﾛｰﾙした値、×100")
        End With
        ''-- データ設定
        ListView1.Items.Add(" 11)Mouse操作")
        With ListView1.Items(14).SubItems
            .Add("・移動量")
            .Add(Format(Val(mLogDatas(14)), "#,##0"))
            .Add("x100")
            .Add("ﾏｳｽを移動した値、×100")
        End With
        ''-- Key、Mouse Av 
        ListView1.Items.Add("*****************")
        With ListView1.Items(15).SubItems
            .Add("******************")
            .Add("*")
            .Add("****")
            .Add("******************************")
        End With
        ListView1.Items.Add(" 12)ﾀｲﾋﾟﾝｸﾞ速度")
        With ListView1.Items(16).SubItems
            .Add("・Key速度平均(実力)")
            ' These rows copy label texts rather than recomputing, so they show whatever the
            ' earlier methods in the refresh chain last wrote.
            .Add(Label15.Text)
            .Add("/分")
            .Add("30/分以上の入力がある場合の入力速度/分")
        End With

        ''-- データ設定
        ListView1.Items.Add(" 13)連続PC作業")
        With ListView1.Items(17).SubItems
            .Add("・最大連続作業時間")
            .Add(Label30.Text)
            .Add("分")
            .Add("PCを連続で作業していた時間のMax値")
        End With
        ListView1.Items.Add(" 14)腱鞘炎")
        With ListView1.Items(18).SubItems
            .Add("・Key/ｸﾘｯｸ合計回数")
            .Add(Label42.Text)
            .Add("千回")
            .Add("法令は40千回以下/Day")
        End With
        ListView1.Items.Add(" 15)ﾏｳｽ症候群")
        With ListView1.Items(19).SubItems
            .Add("・ﾏｳｽ操作合計時間")
            .Add(Label40.Text)
            .Add("時間")
            .Add("ﾏｳｽを操作していた累計時間")
        End With
        ListView1.Items.Add("*****************")
        With ListView1.Items(20).SubItems
            .Add("******************")
            .Add("*")
            .Add("****")
            .Add("******************************")
        End With
        ListView1.Items.Add(" 16)App1監視")
        With ListView1.Items(21).SubItems
            ' The item column shows the monitored app name, and the value comes from Label53 as
            ' minutes set by s_APPhyoji.
            .Add(TextBox1.Text)
            .Add(Label53.Text)
            .Add("分")
            .Add("App1が稼働していた時間")

        End With
        ListView1.Items.Add(" ")
        With ListView1.Items(22).SubItems
            .Add("   （Key入力）")
            .Add(Format(Val(Label55.Text), "#,##0"))
            .Add("回")
            .Add("App1のKey入力回数")
        End With
        ListView1.Items.Add(" 17)App2監視")
        With ListView1.Items(23).SubItems
            .Add(TextBox2.Text)
            .Add(Label56.Text)
            .Add("分")
            .Add("App2が稼働していた時間")
        End With
        ListView1.Items.Add(" ")
        With ListView1.Items(24).SubItems
            .Add("   （Key入力）")
            .Add(Format(Val(Label57.Text), "#,##0"))
            .Add("回")
            .Add("App2のKey入力回数")
        End With

    End Sub

    '-- Application Window 確認
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        s_AppWin()
    End Sub
    ''' <summary>
    ''' Fills ListBox1, which Button6 and Button7 read as the choice list; a name appears once per
    ''' windowed process, so a program with several windows can repeat.
    ''' </summary>
    Private Sub s_AppWin()
        '-- Application Window 確認
        Dim mAppMei As String = ""

        '-- ListBiox クリア
        ListBox1.Items.Clear()
        Dim p As Process
        Dim app() As System.Diagnostics.Process
        app = System.Diagnostics.Process.GetProcesses()

        'ウィンドウを持つプロセスのファイル名を表示する
        For Each p In app
            'ウィンドウのタイトルが付けられているものに限定する
            If String.IsNullOrEmpty(p.MainWindowTitle) = False Then
                mAppMei = p.ProcessName
                p = Nothing
                ListBox1.Items.Add(mAppMei)

            End If
        Next
    End Sub
    '-- APP1のフォーム全表示メソッド　下位より監視項目変更と合わせて呼ばれる
    Private Sub Button6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button6.Click
        '-- ガード句
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        '-- 初回時
        If TextBox1.Text = "" Then
            '-- 監視App名の取得
            mKanshi = ListBox1.SelectedItem.ToString
            '-- 保存
            TextBox1.Text = mKanshi
            '--  Window表示
            Label53.Text = 0
            Label55.Text = 0
            ' A first selection only records the name and zeroes the labels; mKanshiApp entries 0
            ' and 1 are left as they are.
            Exit Sub
        ElseIf mKanshi = ListBox1.SelectedItem.ToString Then
            ' Reselecting the current app is ignored, so its counters are kept.
            Exit Sub
        End If
        '-- 再設定時に監視App名の取得
        Dim mResult As DialogResult = MessageBox.Show("監視APP1を変更します。取得データがすべて破棄されます", "監視App1", MessageBoxButtons.OKCancel)
        ' Cancel leaves the previous app name and its counters unchanged.
        If mResult = DialogResult.Cancel Then
            Exit Sub
        End If
        ''-- 監視App名の取得
        mKanshi = ListBox1.SelectedItem.ToString
        ''-- 保存
        TextBox1.Text = mKanshi
        '-- データ変更時は時間データをクリアする
        mKanshiApp(0) = 0
        ' Only App1's time and key count are reset; App2's entries 2 and 3 are untouched.
        mKanshiApp(1) = 0
        '--  Window表示
        Label53.Text = 0
        Label55.Text = 0
    End Sub
    '-- APP2のフォーム全表示メソッド　下位より監視項目変更と合わせて呼ばれる
    Private Sub Button7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button7.Click
        '-- ガード句
        If ListBox1.SelectedItem Is Nothing Then Exit Sub
        '-- 初回時
        If TextBox2.Text = "" Then
            '-- 監視App名の取得
            mKanshi2 = ListBox1.SelectedItem.ToString
            '-- 保存
            TextBox2.Text = mKanshi2
            '--  Window表示
            Label56.Text = 0
            Label57.Text = 0
            ' Mirrors Button6_Click for App2, using TextBox2, Label56/57 and mKanshiApp entries 2
            ' and 3.
            Exit Sub
        ElseIf mKanshi2 = ListBox1.SelectedItem.ToString Then
            Exit Sub
        End If
        '-- 再設定時に監視App名の取得
        Dim mResult As DialogResult = MessageBox.Show("監視App2を変更します。取得データがすべて破棄されます", "監視App2", MessageBoxButtons.OKCancel)
        If mResult = DialogResult.Cancel Then
            Exit Sub
        End If
        ''-- 監視App名の取得
        mKanshi2 = ListBox1.SelectedItem.ToString
        ''-- 保存
        TextBox2.Text = mKanshi2
        '-- データ変更時は時間データをクリアする
        mKanshiApp(2) = 0
        ' Resetting here clears only App2's data when App2 is changed.
        mKanshiApp(3) = 0
        '--  Window表示
        Label56.Text = 0
        Label57.Text = 0
    End Sub
    '-- APPデータを表示
    Private Sub s_APPhyoji()

        '-- dataを表示用に加工　時間化、文字表示化
        '--  Window表示
        Label53.Text = Math.Round(mKanshiApp(0) / 60, 1, MidpointRounding.AwayFromZero)
        ' Seconds become minutes to one decimal and key presses a whole number, e.g. 150 seconds
        ' shows 2.5.
        Label55.Text = Math.Round(mKanshiApp(1), 0, MidpointRounding.AwayFromZero)
        Label56.Text = Math.Round(mKanshiApp(2) / 60, 1, MidpointRounding.AwayFromZero)
        Label57.Text = Math.Round(mKanshiApp(3), 0, MidpointRounding.AwayFromZero)
    End Sub
    Private Sub CSVデータの出力先ホルダ名ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CSVデータの出力先ホルダ名ToolStripMenuItem.Click
        '-- 現在の作業ディレクトリの取得と修正
        mPath = System.IO.Directory.GetCurrentDirectory()
        ' mPath is public and is overwritten with the current working directory plus a "job"
        ' subfolder each time this menu item is clicked.
        mPath = mPath & "\" & "job"

        MessageBox.Show(mPath)

    End Sub


    Private Sub バージョン情報ToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles バージョン情報ToolStripMenuItem.Click
        ' Shows the help form modally, so the main form waits until it is closed.
        HelpForm1.ShowDialog()
    End Sub

End Class
