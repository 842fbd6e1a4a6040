Namespace Global
    ''' <summary>
    ''' A delivery platform tab of FormStart: loaded at start, polled for new order files while
    ''' active, and asked for files that failed to import.
    ''' </summary>
    Public Interface InterfaceSchnittstelle
        Property InstanzNr As String
        Function PopUpIcon() As Bitmap
        Function IsAktiv() As Boolean
        Sub FileNOKCheck()
        Sub Lade()
        Sub FileImportCheck()
    End Interface
End Namespace
