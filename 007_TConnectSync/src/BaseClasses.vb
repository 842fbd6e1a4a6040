' Sends an error report by email through the ServiceSMS service. SendSync writes a fixed sender,
' recipient and debug text into the caller's message, then posts it. It returns the service's
' reported SendEmailOK flag, boxed as Object.
Imports TConnectSync.ServiceSMS
Imports System.ServiceModel

Public Class ErrorMailer
    ''' <summary>
    ''' Email Benachrichtigung über IntraSell Service Notifizieren
    ''' </summary>
    Public Shared Function SendSync(nachricht As ServiceSMS.KundenNotifizierung) As Object
        nachricht.SendEmail = True
        nachricht.EmailAdresseAbsender = "errors@errormail.example"
        nachricht.EmailAdresseEmpfaenger = "errors@errormail.example"
        nachricht.DebugText = "Error report"
        Dim client As New ServiceSMSClient()
        ' The address is replaced after construction, so only the binding comes from
        ' configuration.
        client.Endpoint.Address = New EndpointAddress("http://www.errormail.example/ServiceSMS/ServiceSMS.svc")
        Dim resp = client.Send(nachricht)
        client.Close()
        Return resp.SendEmailOK
    End Function

End Class
Public Class AbstractClient

End Class
