''' <summary>Maged tab: no platform client exists, so the tab loads and stays inactive.</summary>
Public Class ucMaged
    Inherits UserControl
    Implements InterfaceSchnittstelle

    Public Property InstanzNr As String Implements InterfaceSchnittstelle.InstanzNr

    Public Function PopUpIcon() As Bitmap Implements InterfaceSchnittstelle.PopUpIcon
        ' A blank 64×64 bitmap, the same one ucLieferservice returns by default.
        Return New Bitmap(64, 64)
    End Function

    Public Function IsAktiv() As Boolean Implements InterfaceSchnittstelle.IsAktiv
        ' Always False, whatever the settings hold. The two check methods below are empty, so this
        ' tab never imports files or reads failed ones.
        Return False
    End Function

    Public Sub Lade() Implements InterfaceSchnittstelle.Lade
        ' Lade only logs. InstanzNr is stored but read by nothing in this class.
        IntraSell_DLL.ModuleLog.WriteLog("LADE " & Me.GetType.Name & ": nicht aktiv")
    End Sub

    Public Sub FileImportCheck() Implements InterfaceSchnittstelle.FileImportCheck
    End Sub

    Public Sub FileNOKCheck() Implements InterfaceSchnittstelle.FileNOKCheck
    End Sub
End Class
