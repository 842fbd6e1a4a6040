''' <summary>An action offered by the Achtung dialog: the text of its button.</summary>
Public Class Aktion
    Public ButtonText As String
End Class
