Imports System.IO
Imports IntraSell_DLL

''' <summary>
''' Lieferservice tab: order XML files dropped into the in-folder are imported as orders
''' (Systems.tconnect). Settings keys: tconnect_aktiv, tconnect_in (with InstanzNr).
''' </summary>
Public Class ucLieferservice
    Inherits UserControl
    Implements InterfaceSchnittstelle

    Private settings As New ClassSettings
    Private ExtractVorgangTConnect As New ExtractVorgangTConnect()
    Friend WithEvents CheckBoxAktiv As New CheckBox With {.Name = "CheckBoxAktiv", .Text = "aktiv", .Location = New Point(20, 20), .AutoSize = True}
    Friend TextBoxFolderIn As New TextBox With {.Name = "TextBoxFolderIn", .Location = New Point(20, 60), .Width = 500}
    Friend WithEvents ButtonSave As New Button With {.Name = "ButtonSave", .Text = "Speichern", .Location = New Point(530, 58), .AutoSize = True}
    Friend LabelLastCheck As New Label With {.Name = "LabelLastCheck", .Location = New Point(20, 100), .AutoSize = True}

    Public Property InstanzNr As String Implements InterfaceSchnittstelle.InstanzNr

    Public Sub New()
        Controls.AddRange({CheckBoxAktiv, TextBoxFolderIn, ButtonSave, LabelLastCheck})
    End Sub

    ''' <summary>The platform whose name prefixes the settings keys and the orders' Woher.</summary>
    Private ReadOnly Property System As Systems
        Get
            Return Systems.tconnect
        End Get
    End Property

    Private Function Key(name As String) As String
        Return System.ToString & "_" & name & InstanzNr
    End Function

    Public Function PopUpIcon() As Bitmap Implements InterfaceSchnittstelle.PopUpIcon
        Return New Bitmap(64, 64)
    End Function

    Public Function IsAktiv() As Boolean Implements InterfaceSchnittstelle.IsAktiv
        Return settings.ReadBoolean(Key("aktiv"))
    End Function

    Public Sub Lade() Implements InterfaceSchnittstelle.Lade
        ModuleLog.WriteLog("LADE " & System.ToString & InstanzNr)
        CheckBoxAktiv.Checked = IsAktiv()
        Dim folderIn = settings.Read(Key("in"))
        TextBoxFolderIn.Text = folderIn
        If String.IsNullOrEmpty(folderIn) Then Exit Sub
        For Each ordner In {folderIn, folderIn.Replace("\in", "\ok"), folderIn.Replace("\in", "\nok")}
            Directory.CreateDirectory(ordner)
        Next
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        settings.Write(Key("in"), TextBoxFolderIn.Text)
        Lade()
    End Sub

    Private Sub CheckBoxAktiv_Click(sender As Object, e As EventArgs) Handles CheckBoxAktiv.Click
        settings.Write(Key("aktiv"), CStr(CheckBoxAktiv.Checked))
    End Sub

    ''' <summary>Imports the first order file of the in-folder; the next waits for the next call.</summary>
    Public Sub FileImportCheck() Implements InterfaceSchnittstelle.FileImportCheck
        LabelLastCheck.Text = " um " & Now()
        Dim files = ModuleDOS.ListFilesInFolder(settings.Read(Key("in")), False, "xml")
        If files Is Nothing OrElse files.Length = 0 Then Exit Sub
        Try
            ExtractVorgangTConnect.LoadFile(files(0), System.ToString, Me, True)
        Catch ex As Exception
            ModuleLog.WriteLog(ex)
        End Try
    End Sub

    Public Sub FileNOKCheck() Implements InterfaceSchnittstelle.FileNOKCheck
        Dim FileHandler As New NOKHandler(settings.Read(Key("in")))
        FileHandler.FileNOKCheck()
    End Sub
End Class
