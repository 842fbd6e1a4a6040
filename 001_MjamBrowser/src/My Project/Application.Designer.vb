Namespace My
    ''' <summary>The application framework starts FormMjamBrowser as main form.</summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            ' The Mjam settings are TConnectSync's, one folder up; the log stays beside the program.
            Global.IntraSell_DLL.ClassSettings.SettingsFile = Global.System.IO.Path.Combine(Global.System.AppDomain.CurrentDomain.BaseDirectory, "..", "settings.txt")
            Global.IntraSell_DLL.ModuleLog.Init(Global.System.IO.Path.Combine(Global.System.AppDomain.CurrentDomain.BaseDirectory, "mjambrowser.log"))
            Me.MainForm = Global.MjamBrowser.FormMjamBrowser
        End Sub
    End Class
End Namespace
