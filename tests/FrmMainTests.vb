Imports jobAnalyzer

Public Class FrmMainTests

    Private Shared Function Kidou() As Frm_Main
        Dim appType = GetType(Frm_Main).Assembly.GetType("jobAnalyzer.My.MyApplication")
        Dim app = Activator.CreateInstance(appType)
        appType.GetMethod("OnCreateMainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(app, Nothing)
        Dim f = CType(appType.GetProperty("MainForm", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).GetValue(app), Frm_Main)
        f.Show()
        Return f
    End Function

    <Fact>
    Public Sub J1_StartOpensCompactWindowAndStartsCollection()
        Dim f = Kidou()
        Assert.True(f.Height < 250, "height " & f.Height)
        Assert.Equal(0, f.ListView1.Items.Count)
        Assert.True(f.Timer1.Enabled)
        Assert.Equal(20000, f.Timer1.Interval)
        f.Close()
    End Sub
End Class
