''' <summary>
''' TConnect POSAPI tab: pulls the orders (tconnect_POSAPI_* settings; the sandbox flag picks the
''' sandbox URLs) and converts them into order files in the in-folder (Systems.tconnectposapi).
''' </summary>
Public Class ucLieferservice_POSAPI
    Inherits ucLieferservice

    Private converter As New ClassLieferserviceJSONToLieferserviceXML()

    Protected Overrides ReadOnly Property System As Systems
        Get
            Return Systems.tconnectposapi
        End Get
    End Property

    Protected Overrides ReadOnly Property Prefix As String
        Get
            Return "tconnect_POSAPI"
        End Get
    End Property

    Protected Overrides ReadOnly Property ClientKeys As String()
        Get
            Return {"tconnect_POSAPI_api_url", "tconnect_POSAPI_api_key", "tconnect_POSAPI_restaurant_id", "tconnect_POSAPI_restaurant_username",
                    "tconnect_POSAPI_restaurant_password", "tconnect_POSAPI_sandbox"}
        End Get
    End Property

    Protected Overrides Sub HoleBestellungen(folderIn As String)
        Dim sandbox = settings.ReadBoolean("tconnect_POSAPI_sandbox")
        Dim datei = Task.Run(Function() New TconnectPOSAPIClient().GetOrderAsFileAsync(sandbox)).Result
        If datei IsNot Nothing Then converter.Convert(folderIn, datei)
    End Sub
End Class
