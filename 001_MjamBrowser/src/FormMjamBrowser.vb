Imports CefSharp.WinForms

''' <summary>
''' The browser window TConnectSync's Mjam tab starts: opens the restaurant partner portal; the
''' worker's request handler captures the portal's deliveries and converts them into order files
''' for the Mjam tab. FilterTage comes from the Mjam setting mjam_tage (designer default 1).
''' </summary>
Public Class FormMjamBrowser
    Inherits Form

    Private worker As IWorker = New MjamRestaurantPartnerWorker()

    Public Sub New()
        Text = "Mjam Browser"
        Size = New Size(1200, 800)
        Dim tage = New ClassSettings().Read("mjam_tage")
        worker.SetFilterTage(If(IsNumeric(tage), CInt(tage), 1))
        IntraSell_DLL.ModuleLog.WriteLog("MjamBrowser " & worker.GetLoginURL())
        Controls.Add(New ChromiumWebBrowser(worker.GetLoginURL()) With {.Name = "ChromiumWebBrowser", .Dock = DockStyle.Fill, .RequestHandler = worker.GetRequestHandler()})
    End Sub
End Class
