Partial Public Class Frm_Main
    Inherits System.Windows.Forms.Form

    Private Delegate Sub LogAddDelegate(ByVal Msg As String)
    '================================================================================
    '　機能説明：トレンドファイル書き込み
    '　引数　　：なし
    '　戻り値　：なし
    '　機能　　：トレンドファイル書込 
    '       　：・１０秒毎 | １秒数値 | １５秒数値 | ９１スロット時刻 | ９１スロット数値 | ９３スロット数値　
    '　備考　　：
    '================================================================================
    Private Sub s_Trend()
        Dim i As Integer
        Dim st As String = ""
        Dim count As Integer
        count = ListView1.Items.Count

        If count < 5 Then
            Exit Sub
        End If
        Dim sw As System.IO.StreamWriter = Nothing

        ' Opens Trend.txt for appending, creating it if absent, in Shift_JIS; each call adds one
        ' line.
        sw = New System.IO.StreamWriter(mPath + "\Trend.txt", True, System.Text.Encoding.GetEncoding("shift_JIS"))

        st = Now.ToString
        For i = 0 To count - 1
            ' Each line is the timestamp, then column 2 of every row joined by '#', so the field
            ' count follows the row count.
            st = st + "#" + ListView1.Items(i).SubItems(2).Text
        Next
        st = st + "#" + ListView1.Items(21).SubItems(1).Text + "#" + ListView1.Items(23).SubItems(1).Text
        sw.WriteLine(st)


        If Not sw Is Nothing Then
            sw.Close()
            sw.Dispose()
        End If

    End Sub


    Private Sub Button8_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button8.Click
        s_Koushin()
        Dim f As New Form_Trend

        ' As an owned form, the trend view closes and minimizes with the main window.
        f.Owner = Me

        f.Show()

    End Sub


    ''' <summary>
    ''' A switch between the two buttons raises CheckedChanged on both, so s_kadouG runs twice.
    ''' </summary>
    Private Sub RadioButton1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton1.CheckedChanged
        s_kadouG()
    End Sub

    Private Sub RadioButton2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButton2.CheckedChanged
        s_kadouG()
    End Sub
End Class
