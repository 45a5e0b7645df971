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

    '-- user32: 低レベル Key/Mouse フックと前面ウィンドウ
    Private Delegate Function HookProc(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Private Declare Auto Function SetWindowsHookEx Lib "user32" (ByVal idHook As Integer, ByVal lpfn As HookProc, ByVal hMod As IntPtr, ByVal dwThreadId As Integer) As IntPtr
    Private Declare Function CallNextHookEx Lib "user32" (ByVal hhk As IntPtr, ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
    Private Declare Function UnhookWindowsHookEx Lib "user32" (ByVal hhk As IntPtr) As Boolean
    Private Declare Function GetForegroundWindow Lib "user32" () As IntPtr
    Private Declare Function GetWindowThreadProcessId Lib "user32" (ByVal hWnd As IntPtr, ByRef lpdwProcessId As Integer) As Integer

    '-- フック（GCされないようにフィールドで保持）
    Private mKeyProc As HookProc
    Private mMouseProc As HookProc
    Private mKeyHook As IntPtr
    Private mMouseHook As IntPtr
    '-- 今の期間（20秒）の入力
    Private mKey As Integer
    Private mClick As Integer
    Private mWheel As Integer
    Private mIdou As Double
    Private mMaeX As Integer
    Private mMaeY As Integer
    '-- 区分ごとの収集秒（4はPC以外、s_kadouGで稼働かロスに振り分け）
    Private mJikan(6) As Decimal
    Private mMaeApp As String = ""
    Private mMukou As Integer
    Private mRenzoku As Decimal
    Private mRenzokuMax As Decimal

    Private Sub Frm_Main_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ReDim mLogDatas(14)
        For i As Integer = 0 To 14
            mLogDatas(i) = "0"
        Next
        ReDim mKadouG(6)
        ReDim mKadouG1(6)
        ReDim mKeyAv(6)
        ReDim mIti(2)
        ReDim mKanshiApp(3)
        ' Checked here, not in the designer: its CheckedChanged runs s_kadouG, which needs the arrays.
        RadioButton1.Checked = True

        '-- 現在の作業ディレクトリの取得と修正（メニューと同じ）
        mPath = System.IO.Directory.GetCurrentDirectory()
        mPath = mPath & "\" & "job"
        System.IO.Directory.CreateDirectory(mPath)

        mMaeX = Cursor.Position.X
        mMaeY = Cursor.Position.Y
        mKeyProc = AddressOf s_KeyHook
        mMouseProc = AddressOf s_MouseHook
        Dim hMod As IntPtr = System.Runtime.InteropServices.Marshal.GetHINSTANCE(GetType(Frm_Main).Module)
        mKeyHook = SetWindowsHookEx(13, mKeyProc, hMod, 0)   'WH_KEYBOARD_LL
        mMouseHook = SetWindowsHookEx(14, mMouseProc, hMod, 0) 'WH_MOUSE_LL
        Timer1.Start()
    End Sub

    Private Sub Frm_Main_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        s_Koushin()
        s_Trend()
        UnhookWindowsHookEx(mKeyHook)
        UnhookWindowsHookEx(mMouseHook)
    End Sub

    '-- Key押下を数える
    Private Function s_KeyHook(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        If nCode >= 0 AndAlso (wParam.ToInt32() = &H100 OrElse wParam.ToInt32() = &H104) Then 'WM_KEYDOWN, WM_SYSKEYDOWN
            mKey += 1
        End If
        Return CallNextHookEx(mKeyHook, nCode, wParam, lParam)
    End Function

    '-- ｸﾘｯｸ、ｽｸﾛｰﾙ量、移動量を数える（lParamはMSLLHOOKSTRUCT: pt.x, pt.y, mouseData）
    Private Function s_MouseHook(ByVal nCode As Integer, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr
        If nCode >= 0 Then
            Select Case wParam.ToInt32()
                Case &H201, &H204 'WM_LBUTTONDOWN, WM_RBUTTONDOWN
                    mClick += 1
                Case &H20A 'WM_MOUSEWHEEL: 回転量はmouseDataの上位ワード
                    mWheel += Math.Abs(System.Runtime.InteropServices.Marshal.ReadInt32(lParam, 8) >> 16)
                Case &H200 'WM_MOUSEMOVE
                    Dim x As Integer = System.Runtime.InteropServices.Marshal.ReadInt32(lParam, 0)
                    Dim y As Integer = System.Runtime.InteropServices.Marshal.ReadInt32(lParam, 4)
                    mIdou += Math.Sqrt((x - mMaeX) ^ 2 + (y - mMaeY) ^ 2)
                    mMaeX = x
                    mMaeY = y
            End Select
        End If
        Return CallNextHookEx(mMouseHook, nCode, wParam, lParam)
    End Function

    '-- 20秒毎に１期間を集計
    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim mApp As String = Nothing
        Dim hWnd As IntPtr = GetForegroundWindow()
        If hWnd <> IntPtr.Zero Then
            Dim mPId As Integer
            GetWindowThreadProcessId(hWnd, mPId)
            Try
                mApp = Process.GetProcessById(mPId).ProcessName
            Catch ex As Exception
                ' The process has ended or the window has no process id.
                mApp = ""
            End Try
        End If
        s_Kikan(mApp)
    End Sub

    '-- １期間の区分判定と積算（mAppは前面アプリ名、前面ウィンドウがなければNothing）
    Private Sub s_Kikan(ByVal mApp As String)
        Dim mKeys As Integer = mKey
        Dim mClicks As Integer = mClick
        Dim mWheels As Integer = mWheel
        Dim mIdous As Double = mIdou
        mKey = 0
        mClick = 0
        mWheel = 0
        mIdou = 0
        mCount += 1

        Dim mNyuryoku As Boolean = mKeys + mClicks + mWheels > 0 OrElse mIdous > 0
        If mNyuryoku Then
            mMukou = 0
        Else
            mMukou += 20
        End If
        Dim mKubun As Integer
        If mApp Is Nothing Then
            mKubun = 6 '対象外
        ElseIf mNyuryoku Then
            If mMaeApp <> "" AndAlso mMaeApp <> mApp Then
                mKubun = 2 '切替
            Else
                mKubun = 1 '主体作業
            End If
        ElseIf mMukou < 60 Then
            mKubun = 3 '付帯
        ElseIf mMukou < 300 Then
            mKubun = 0 '不稼働
        Else
            mKubun = 4 'PC以外
        End If
        mJikan(mKubun) += 20
        mMaeApp = mApp

        '-- 連続PC作業（主体・切替・付帯が続く間）
        If mKubun >= 1 AndAlso mKubun <= 3 Then
            mRenzoku += 20
            If mRenzoku > mRenzokuMax Then
                mRenzokuMax = mRenzoku
            End If
        Else
            mRenzoku = 0
        End If

        mLogDatas(11) = Val(mLogDatas(11)) + mKeys
        mLogDatas(12) = Val(mLogDatas(12)) + mClicks
        mLogDatas(13) = Val(mLogDatas(13)) + mWheels / 100
        mLogDatas(14) = Val(mLogDatas(14)) + mIdous / 100
        If mKeys > 0 Then
            mKadouG1(0) += 20
        End If
        '-- Key速度（/分）
        mKeyAv(5) = mKeys * 3
        If mKeyAv(5) >= 30 Then
            mKeyAv(3) += 20
            mKeyAv(4) += mKeys
        End If
        If mClicks + mWheels > 0 OrElse mIdous > 0 Then
            mKeyAv(6) += 20
        End If
        '-- 監視App
        If mKanshi <> "" AndAlso mApp = mKanshi Then
            mKanshiApp(0) += 20
            mKanshiApp(1) += mKeys
        End If
        If mKanshi2 <> "" AndAlso mApp = mKanshi2 Then
            mKanshiApp(2) += 20
            mKanshiApp(3) += mKeys
        End If
    End Sub

    '-- 区分の集計と全体稼働率（何度呼んでも同じ結果）
    Private Sub s_kadouG()
        Dim mGoukei As Decimal
        For i As Integer = 0 To 6
            mKadouG(i) = mJikan(i)
        Next
        '-- PC以外の時間：PC以外=ロスならロス(5)へ
        If RadioButton2.Checked Then
            mKadouG(5) = mKadouG(4)
            mKadouG(4) = 0
        End If
        mGoukei = mKadouG(0) + mKadouG(1) + mKadouG(2) + mKadouG(3) + mKadouG(4) + mKadouG(5)
        If mGoukei > 0 Then
            Label8.Text = Math.Round((mKadouG(1) + mKadouG(3) + mKadouG(4)) / mGoukei * 100, 0, MidpointRounding.AwayFromZero) & "%"
        End If
    End Sub

    '-- 最大連続PC作業時間（分）
    Private Sub s_Worstrennzoku()
        Label30.Text = Math.Round(mRenzokuMax / 60, 1, MidpointRounding.AwayFromZero).ToString("0.0")
    End Sub
End Class
