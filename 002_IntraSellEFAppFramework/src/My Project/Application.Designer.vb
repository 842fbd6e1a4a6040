Namespace My
    ''' <summary>The application framework starts FormEF as main form.</summary>
    Partial Friend Class MyApplication

        Protected Overrides Sub OnCreateMainForm()
            Me.MainForm = Global.IntraSell_EF_App_Framework.FormEF
        End Sub
    End Class
End Namespace
