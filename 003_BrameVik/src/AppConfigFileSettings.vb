Imports System.IO
Imports System.AppDomain
Imports System.Xml
Public Class AppConfigFileSettings

    ' Die Konfigurierbare Part in der App.config ist Unterschiedlich:
    ' Bei EXE-Projekte heisst es immer nur App.config, von dem das EXE-Datei erzeugt wird: z.B. Programm.exe.config
    ' Bei Projekt mit Web-Applikationen heisst es immer web.config 
    ' Bei Test-Applikations hängt es vom Unit-Test Framework ab, welche Format pa config file hat..

    Public Sub New()

    End Sub

    Public Shared Sub UpdateAppSettings(KeyName As String, KeyValue As String)

        'https://stackoverflow.com/questions/37846545/dynamically-configuring-connectionstring-how-to-modify-app-config/37846620
        'https://docs.microsoft.com/en-us/dotnet/framework/configure-apps/file-schema/connection-strings/connectionstrings

        Dim xmlDoc As XmlDocument = New XmlDocument()
        xmlDoc.Load(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)


        ' Direct children of the root that are no elements, such as comments, match no name.
        For Each element As XmlNode In xmlDoc.DocumentElement
            If element.Name = "connectionStrings" Then

                For Each item As XmlNode In element.ChildNodes
                    If Not IsNothing(item.Attributes) Then
                        If item.Attributes.Count < 2 Then
                            Continue For
                        End If
                        ' Matching is by attribute position, not name. The first attribute is
                        ' compared with KeyName and the second is overwritten, so attribute order
                        ' in the file matters. Every matching entry is updated.
                        If item.Attributes(0).Value = KeyName Then
                            item.Attributes(1).Value = KeyValue
                        End If
                    End If

                Next

            End If
        Next
        ' The file is saved even when no key matched.
        xmlDoc.Save(AppDomain.CurrentDomain.SetupInformation.ConfigurationFile)
    End Sub

End Class
