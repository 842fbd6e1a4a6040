Imports System.IO

''' <summary>
''' AppSmart tab: pulls the order XML (appsmart_* settings) and puts it into the in-folder as
''' &lt;id&gt;.xml (Systems.appsmart).
''' </summary>
Public Class ucAppSmart
    Inherits ucLieferservice

    Protected Overrides ReadOnly Property System As Systems
        Get
            Return Systems.appsmart
        End Get
    End Property

    Protected Overrides ReadOnly Property ClientKeys As String()
        Get
            Return {"appsmart_api_url", "appsmart_token", "appsmart_benutzer", "appsmart_passwort", "appsmart_branch"}
        End Get
    End Property

    Protected Overrides Sub HoleBestellungen(folderIn As String)
        Dim datei = Task.Run(Function() New AppSmartClient().GetOrderAsFileAsync("<order>")).Result
        If datei Is Nothing Then Exit Sub
        Dim id = Xml.Linq.XElement.Load(datei).Element("id").Value
        File.Copy(datei, Path.Combine(folderIn, id & ".xml"), True)
    End Sub
End Class
