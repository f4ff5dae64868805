<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Helpers
    ' The program is started from its output folder with the CMD.exe stand-in on the PATH.
    Public ReadOnly Folder As String = AppDomain.CurrentDomain.BaseDirectory.TrimEnd("/"c)

    ' A new machine: the hosted network never set and the settings at their defaults.
    Sub NewMachine()
        Environment.CurrentDirectory = Folder
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & Environment.GetEnvironmentVariable("PATH"))
        File.Delete(Path.Combine(Folder, "hostednetwork.txt"))
        Global.SplashWiFi.My.MySettings.Default.Reset()
    End Sub

    Function NewMainForm() As Global.SplashWiFi.frmMain
        NewMachine()
        Dim form As New Global.SplashWiFi.frmMain()
        form.Show()
        Return form
    End Function

    ' Raises a protected event of a control, as a user's click does.
    Sub Raise(control As Control, method As String, args As EventArgs)
        control.GetType().GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(control, {args})
    End Sub

    Sub Click(control As Control)
        Raise(control, "OnClick", EventArgs.Empty)
    End Sub
End Module
