Imports System.IO
Imports System.Text

''' <summary>
''' History window: one Trend.txt line becomes one row in each of the three views, followed by the
''' live session row.
''' </summary>
Public Class Form_Trend

    ' 作業内容トレンド
    '******************************************************
    ' Dv.1 起動の１分後から履歴データとして
    ' 　2021.3/10 
    '******************************************************
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        Me.Close()

    End Sub
    '
    ' 起動時に稼働率データの読み込みデータの表示
    ' フォームロード時処理
    '******************************************************
    Private Sub Form_Trend_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load

        Dim loop_cnt As Integer     ' ループ回数
        Dim Cur_p As String         ' Filepath
        Dim lineBuf() As String     ' 行バッファー
        Dim trendReader As StreamReader

        ' ListView設定
        With Me.ListView1
            .Columns.Add("作業日(終了時間）", 120, HorizontalAlignment.Left)
            .Columns.Add("収集時間", 60, HorizontalAlignment.Right)
            .Columns.Add("|", 15, HorizontalAlignment.Left)
            .Columns.Add("全体稼働率", 80, HorizontalAlignment.Right)
            .Columns.Add("PC稼働率", 70, HorizontalAlignment.Right)
            .Columns.Add("○主体作業", 70, HorizontalAlignment.Right)
            .Columns.Add("○付帯作業", 70, HorizontalAlignment.Right)
            .Columns.Add("▲切替作業", 70, HorizontalAlignment.Right)
            .Columns.Add("▲不稼働", 70, HorizontalAlignment.Right)
            .Columns.Add("○PC以外稼働", 90, HorizontalAlignment.Right)
            .Columns.Add("▲PC以外ロス", 90, HorizontalAlignment.Right)
            .Columns.Add("-対象外時間", 80, HorizontalAlignment.Right)
        End With
        With Me.ListView2
            .Columns.Add("作業日(終了時間）", 120, HorizontalAlignment.Left)
            .Columns.Add("収集時間", 60, HorizontalAlignment.Right)
            .Columns.Add("|", 15, HorizontalAlignment.Left)
            .Columns.Add("Key入力数", 70, HorizontalAlignment.Right)
            .Columns.Add("ｸﾘｯｸ回数", 70, HorizontalAlignment.Right)
            .Columns.Add("ｽｸﾛｰﾙ量", 90, HorizontalAlignment.Right)
            .Columns.Add("移動量", 90, HorizontalAlignment.Right)
            .Columns.Add("*", 20, HorizontalAlignment.Left)
            .Columns.Add("Key速度平均(実力)", 120, HorizontalAlignment.Right)
            .Columns.Add("最大連続作業時間", 110, HorizontalAlignment.Right)
            .Columns.Add("Key/ｸﾘｯｸ合計回数", 110, HorizontalAlignment.Right)
            .Columns.Add("ﾏｳｽ操作合計時間", 110, HorizontalAlignment.Right)
        End With
        With Me.ListView3
            .Columns.Add("作業日(終了時間）", 120, HorizontalAlignment.Left)
            .Columns.Add("収集時間", 60, HorizontalAlignment.Right)
            .Columns.Add("|", 15, HorizontalAlignment.Left)
            .Columns.Add("App1監視", 90, HorizontalAlignment.Center)
            .Columns.Add("作業時間", 70, HorizontalAlignment.Right)
            .Columns.Add("Key入力回数", 80, HorizontalAlignment.Right)
            .Columns.Add("App2監視", 90, HorizontalAlignment.Center)
            .Columns.Add("作業時間", 70, HorizontalAlignment.Right)
            .Columns.Add("Key入力回数", 80, HorizontalAlignment.Right)
        End With
        Try
            ' The path is built from the current working directory, which need not be the folder
            ' of the executable.
            Cur_p = System.IO.Directory.GetCurrentDirectory & "\job"
            If File.Exists(Cur_p & "\Trend.txt") Then
                ' The file is read as Shift_JIS, so it must be written in that encoding or the
                ' Japanese text will be garbled.
                trendReader = New StreamReader(Cur_p & "\Trend.txt", Encoding.GetEncoding("shift_JIS"))
                While trendReader.EndOfStream = False
                    '1行読み込み
                    lineBuf = trendReader.ReadLine.Split("#")
                    With Me.ListView1
                        ' loop_cnt stays equal to the item count of each view only because every
                        ' line adds exactly one item to all three, so Items(loop_cnt) is the row
                        ' just added.
                        .Items.Add(lineBuf(0))
                        .Items(loop_cnt).SubItems.Add(lineBuf(1) & " 分")
                        .Items(loop_cnt).SubItems.Add("|")
                        .Items(loop_cnt).SubItems.Add(lineBuf(2))
                        .Items(loop_cnt).SubItems.Add(lineBuf(3))
                        .Items(loop_cnt).SubItems.Add(lineBuf(4) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(5) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(6) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(7) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(8) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(9) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(10) & " 分")
                    End With
                    With Me.ListView2
                        .Items.Add(lineBuf(0))
                        .Items(loop_cnt).SubItems.Add(lineBuf(1) & " 分")
                        .Items(loop_cnt).SubItems.Add("|")
                        ' Field n in the file holds the value of Frm_Main row n-1. Field 12
                        ' matches row 11 here, and field 1 matches row 0 in ListView1. Fields 11
                        ' and 21 are not shown.
                        .Items(loop_cnt).SubItems.Add(lineBuf(12) & " 回")
                        .Items(loop_cnt).SubItems.Add(lineBuf(13) & " 回")
                        .Items(loop_cnt).SubItems.Add(lineBuf(14) & " (X100)")
                        .Items(loop_cnt).SubItems.Add(lineBuf(15) & " (X100)")
                        .Items(loop_cnt).SubItems.Add(lineBuf(16))
                        .Items(loop_cnt).SubItems.Add(lineBuf(17) & " /分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(18) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(19) & " 千回")
                        .Items(loop_cnt).SubItems.Add(lineBuf(20) & " 時間")
                    End With
                    With Me.ListView3
                        .Items.Add(lineBuf(0))
                        .Items(loop_cnt).SubItems.Add(lineBuf(1) & " 分")
                        .Items(loop_cnt).SubItems.Add("|")
                        ' The app name comes from field 26, which is placed before its time in
                        ' field 22. The second app pairs field 27 with fields 24 and 25.
                        .Items(loop_cnt).SubItems.Add(lineBuf(26))
                        .Items(loop_cnt).SubItems.Add(lineBuf(22) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(23) & " 回")
                        .Items(loop_cnt).SubItems.Add(lineBuf(27))
                        .Items(loop_cnt).SubItems.Add(lineBuf(24) & " 分")
                        .Items(loop_cnt).SubItems.Add(lineBuf(25) & " 回")
                    End With
                    loop_cnt += 1
                End While
            End If
            '
            '日が変わっての立ち上がり時は現状を作る。'
            s_Genjyou(loop_cnt)

        Catch ex As Exception

            ' Every failure ends here, including a bad record or a Frm_Main with too few rows, and
            ' shows the same message.
            MessageBox.Show("Startから１分以内のため一部データが表示できません")

        Finally
            If trendReader IsNot Nothing Then
                trendReader.Close()
                trendReader.Dispose()
            End If
        End Try
    End Sub
    ' 現状作業中のモニタのデータをTrendの最後に付加する。
    ' *************************************************
    Private Sub s_Genjyou(ByVal i As Integer)

        Dim Name As String


        ' 稼働率データの時間は現状の積算時間による
        Name = "　　　　現状作業中"
        With Me.ListView1
            .Items.Add(Name)
            ' Row 0 holds the collection minutes, and it is repeated as the second column of all
            ' three views.
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(0).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add("|")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(1).SubItems(2).Text)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(2).SubItems(2).Text)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(3).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(4).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(5).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(6).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(7).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(8).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(9).SubItems(2).Text & " 分")
        End With
        ' Scrolls each view so the live row is visible at the top.
        Me.ListView1.TopItem = Me.ListView1.Items(i)
        '
        ' Key mouseトレンド
        With Me.ListView2
            .Items.Add(Name)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(0).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add("|")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(11).SubItems(2).Text & " 回")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(12).SubItems(2).Text & " 回")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(13).SubItems(2).Text & " (X100)")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(14).SubItems(2).Text & " (X100)")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(15).SubItems(2).Text)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(16).SubItems(2).Text & " /分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(17).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(18).SubItems(2).Text & " 千回")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(19).SubItems(2).Text & " 時間")
        End With
        Me.ListView2.TopItem = Me.ListView2.Items(i)
        '
        ' 監視アプリの稼働データ
        With Me.ListView3
            .Items.Add(Name)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(0).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add("|")
            ' For the watched apps, column 1 of rows 21 and 23 holds the app name, and column 2
            ' holds its time.
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(21).SubItems(1).Text)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(21).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(22).SubItems(2).Text & " 回")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(23).SubItems(1).Text)
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(23).SubItems(2).Text & " 分")
            .Items(i).SubItems.Add(Frm_Main.ListView1.Items(24).SubItems(2).Text & " 回")
        End With
        Me.ListView3.TopItem = Me.ListView3.Items(i)

    End Sub

End Class
