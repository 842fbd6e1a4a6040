''' <summary>
''' HungryLama tab: pulls the orders (hungrylama_* settings) and converts them into order files in
''' the in-folder (Systems.hungrylama).
''' </summary>
Public Class ucHungryLama
    Inherits ucLieferservice

    Private converter As New ClassLieferserviceJSONToLieferserviceXML()

    Protected Overrides ReadOnly Property System As Systems
        Get
            Return Systems.hungrylama
        End Get
    End Property

    Protected Overrides ReadOnly Property ClientKeys As String()
        Get
            Return {"hungrylama_api_url", "hungrylama_restaurant_id", "hungrylama_restaurant_username", "hungrylama_restaurant_password"}
        End Get
    End Property

    Protected Overrides Sub HoleBestellungen(folderIn As String)
        Dim datei = Task.Run(Function() New HungryLamaClient().GetOrderAsFileAsync(False)).Result
        If datei IsNot Nothing Then converter.Convert(folderIn, datei)
    End Sub
End Class
