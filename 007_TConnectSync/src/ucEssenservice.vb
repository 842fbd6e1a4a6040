Imports System.IO

''' <summary>
''' Essenservice tab: order JSON files in the in-folder are converted into order files
''' (ClassEssenserviceToLieferservice, whose orders count as Systems.mjam) and imported.
''' </summary>
Public Class ucEssenservice
    Inherits ucLieferservice

    Private converter As New ClassEssenserviceToLieferservice()

    Protected Overrides ReadOnly Property System As Systems
        Get
            Return Systems.mjam
        End Get
    End Property

    Protected Overrides ReadOnly Property Prefix As String
        Get
            Return "essenservice"
        End Get
    End Property

    Protected Overrides Sub HoleBestellungen(folderIn As String)
        For Each datei In If(IntraSell_DLL.ModuleDOS.ListFilesInFolder(folderIn, False, "json"), {})
            converter.Convert(folderIn.TrimEnd("\"c), datei)
            File.Delete(datei & ".converted")
            File.Move(datei, datei & ".converted")
        Next
    End Sub
End Class
