<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>Starts the main window the way the program does and reaches its private parts.</summary>
Friend Module Kit

    ''' <summary>My.MyApplication creates the main form (the default instance); it is shown, so Load runs.</summary>
    Function Kidou() As Frm_Main
        Dim appType = GetType(Frm_Main).Assembly.GetType("jobAnalyzer.My.MyApplication")
        Dim app = Activator.CreateInstance(appType)
        appType.GetMethod("OnCreateMainForm", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(app, Nothing)
        Dim f = CType(appType.GetProperty("MainForm", BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(app), Frm_Main)
        f.Show()
        Return f
    End Function

    Function Yobu(ByVal f As Object, ByVal name As String, ByVal args() As Object) As Object
        Return f.GetType().GetMethod(name, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, args)
    End Function

    Sub Keys(ByVal f As Frm_Main, ByVal n As Integer)
        For i = 1 To n
            Yobu(f, "s_KeyHook", New Object() {0, New IntPtr(&H100), IntPtr.Zero})
        Next
    End Sub

    ''' <summary>One mouse message with its MSLLHOOKSTRUCT (pt.x, pt.y, mouseData).</summary>
    Sub Mouse(ByVal f As Frm_Main, ByVal msg As Integer, ByVal x As Integer, ByVal y As Integer, Optional ByVal wheel As Integer = 0)
        Dim p = Marshal.AllocHGlobal(24)
        Marshal.WriteInt32(p, 0, x)
        Marshal.WriteInt32(p, 4, y)
        Marshal.WriteInt32(p, 8, wheel << 16)
        Yobu(f, "s_MouseHook", New Object() {0, New IntPtr(msg), p})
        Marshal.FreeHGlobal(p)
    End Sub

    ''' <summary>One 20 s period with the given foreground application (Nothing: no foreground window).</summary>
    Sub Kikan(ByVal f As Frm_Main, ByVal app As String, Optional ByVal n As Integer = 0)
        Keys(f, n)
        Yobu(f, "s_Kikan", New Object() {app})
    End Sub

    ''' <summary>Closes the window (its FormClosing runs) and lets the default instance go.</summary>
    Sub Tojiru(ByVal f As Frm_Main)
        If f.IsDisposed Then Return
        f.Close()
        f.Dispose()
    End Sub

    Function Cell(ByVal f As Frm_Main, ByVal row As Integer, Optional ByVal col As Integer = 2) As String
        Return f.ListView1.Items(row).SubItems(col).Text
    End Function
End Module
