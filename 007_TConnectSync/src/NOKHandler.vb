Imports System.IO
Public Class NOKHandler
    ''' <summary>
    ''' Input folder given at construction; FileNOKCheck does nothing when it is Nothing, and
    ''' NOKFilesReprocess derives the failure folder from it again at retry time.
    ''' </summary>
    Dim inFolder As String

    Sub New(inFolder As String)
        Me.inFolder = inFolder
    End Sub
    ''' <summary>
    ''' Shows a retry prompt only when the derived failure folder exists and holds at least one xml
    ''' file.
    ''' </summary>
    Public Sub FileNOKCheck()
        If inFolder Is Nothing Then Exit Sub
        Dim inNOK As String = inFolder
        ' Derives the failure folder from the input folder, e.g. "C:\sync\in" gives "C:\sync\nok";
        ' only a whole "in" folder is swapped, so "C:\intrasell\in" gives "C:\intrasell\nok".
        inNOK = IntraSell_DLL.ModuleDOS.ReplaceInFolder(inNOK, "nok")
        If Not Directory.Exists(inNOK) Then Exit Sub
        Dim files = IntraSell_DLL.ModuleDOS.ListFilesInFolder(inNOK, False, "xml")
        If files Is Nothing Then Exit Sub
        If files.Count() <= 0 Then Exit Sub
        Dim msg = String.Format("Es gibt {0} nicht importierte Dateien in Verzeichnis {1}. Wollen Sie noch einmal versuchen?", files.Count, inNOK)
        Dim ag As New BrameVik.Achtung
        ' The handler is attached before the prompt is shown, so its action button leads to
        ' NOKFilesReprocess.
        AddHandler ag.OnAktion, AddressOf NOKFilesReprocess
        Dim ap As New BrameVik.Aktion
        ap.ButtonText = "Noch einmal versuchen"
        ag.ShowMessage("Import Fehler", msg, ap)
        ag.Show()
        ' Setting TopMost after Show keeps the prompt above other windows.
        ag.TopMost = True
    End Sub
    Private Function NOKFilesReprocess()
        Dim inNOK As String = inFolder
        inNOK = IntraSell_DLL.ModuleDOS.ReplaceInFolder(inNOK, "nok")
        Dim files As String() = IntraSell_DLL.ModuleDOS.ListFilesInFolder(inNOK, False, "xml")
        If files IsNot Nothing Then
            For Each fileName As String In files
                ' Replaces every "\nok" in the full path, e.g. "C:\sync\nok\a.xml" becomes
                ' "C:\sync\in\a.xml", moving the file back for another import attempt.
                IO.File.Move(fileName, fileName.Replace("\nok", "\in"))
            Next
        End If
        Return Nothing
    End Function
End Class
