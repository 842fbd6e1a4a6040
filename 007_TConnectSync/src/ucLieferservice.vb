Imports System.IO
Imports IntraSell_DLL

''' <summary>
''' Lieferservice tab: order XML files dropped into the in-folder are imported as orders
''' (Systems.tconnect). Settings keys: tconnect_aktiv, tconnect_in (with InstanzNr).
''' The platform tabs inherit it: they fetch their orders into the in-folder first (HoleBestellungen)
''' and show the settings their platform's client reads (ClientKeys).
''' </summary>
Public Class ucLieferservice
    Inherits UserControl
    Implements InterfaceSchnittstelle

    Protected settings As New ClassSettings
    Private ExtractVorgangTConnect As New ExtractVorgangTConnect()
    Friend WithEvents CheckBoxAktiv As New CheckBox With {.Name = "CheckBoxAktiv", .Text = "aktiv", .Location = New Point(20, 20), .AutoSize = True}
    Friend TextBoxFolderIn As New TextBox With {.Name = "TextBoxFolderIn", .Location = New Point(20, 60), .Width = 500}
    Friend WithEvents ButtonSave As New Button With {.Name = "ButtonSave", .Text = "Speichern", .Location = New Point(530, 58), .AutoSize = True}
    Friend LabelLastCheck As New Label With {.Name = "LabelLastCheck", .Location = New Point(20, 100), .AutoSize = True}

    Public Property InstanzNr As String Implements InterfaceSchnittstelle.InstanzNr

    Public Sub New()
        Controls.AddRange({CheckBoxAktiv, TextBoxFolderIn, ButtonSave, LabelLastCheck})
        For i = 0 To ClientKeys.Length - 1
            Controls.Add(New Label With {.Text = ClientKeys(i), .Location = New Point(20, 143 + 35 * i), .AutoSize = True})
            Controls.Add(New TextBox With {.Name = ClientKeys(i), .Location = New Point(300, 140 + 35 * i), .Width = 500})
        Next
    End Sub

    ''' <summary>The platform whose name goes into the orders' Woher.</summary>
    Protected Overridable ReadOnly Property System As Systems
        Get
            Return Systems.tconnect
        End Get
    End Property

    ''' <summary>Beginning of this tab's settings keys (tconnect, hungrylama, appsmart, vip, ...).</summary>
    Protected Overridable ReadOnly Property Prefix As String
        Get
            Return System.ToString.ToLower
        End Get
    End Property

    ''' <summary>Settings keys read by the platform's client, edited on the tab.</summary>
    Protected Overridable ReadOnly Property ClientKeys As String()
        Get
            Return {}
        End Get
    End Property

    Private Function Key(name As String) As String
        Return Prefix & "_" & name & InstanzNr
    End Function

    Public Overridable Function PopUpIcon() As Bitmap Implements InterfaceSchnittstelle.PopUpIcon
        Return New Bitmap(64, 64)
    End Function

    Public Function IsAktiv() As Boolean Implements InterfaceSchnittstelle.IsAktiv
        Return settings.ReadBoolean(Key("aktiv"))
    End Function

    Public Sub Lade() Implements InterfaceSchnittstelle.Lade
        ModuleLog.WriteLog("LADE " & Prefix & InstanzNr)
        CheckBoxAktiv.Checked = IsAktiv()
        For Each schluessel In ClientKeys
            Controls(schluessel).Text = settings.Read(schluessel)
        Next
        Dim folderIn = settings.Read(Key("in"))
        TextBoxFolderIn.Text = folderIn
        If String.IsNullOrEmpty(folderIn) Then Exit Sub
        For Each ordner In {folderIn, ModuleDOS.ReplaceInFolder(folderIn, "ok"), ModuleDOS.ReplaceInFolder(folderIn, "nok")}
            Directory.CreateDirectory(ordner)
        Next
    End Sub

    Private Sub ButtonSave_Click(sender As Object, e As EventArgs) Handles ButtonSave.Click
        settings.Write(Key("in"), TextBoxFolderIn.Text)
        For Each schluessel In ClientKeys
            settings.Write(schluessel, Controls(schluessel).Text)
        Next
        Lade()
    End Sub

    Private Sub CheckBoxAktiv_Click(sender As Object, e As EventArgs) Handles CheckBoxAktiv.Click
        settings.Write(Key("aktiv"), CStr(CheckBoxAktiv.Checked))
    End Sub

    ''' <summary>Fetches the platform's new orders as order files into folderIn.</summary>
    Protected Overridable Sub HoleBestellungen(folderIn As String)
    End Sub

    ''' <summary>Imports the first order file of the in-folder; the next waits for the next call.</summary>
    Public Sub FileImportCheck() Implements InterfaceSchnittstelle.FileImportCheck
        LabelLastCheck.Text = " um " & Now()
        Dim folderIn = settings.Read(Key("in"))
        Try
            HoleBestellungen(folderIn)
        Catch ex As Exception
            ModuleLog.WriteLog(ex)
        End Try
        Dim files = ModuleDOS.ListFilesInFolder(folderIn, False, "xml")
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
