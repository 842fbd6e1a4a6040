''' <summary>The start panel inside the Mjam tab: shows which instance the tab runs as.</summary>
Public Class ucMjamStart
    Inherits UserControl

    Private LabelInstanz As New Label With {.Name = "LabelInstanz", .Location = New Point(10, 10), .AutoSize = True}
    Private _instanzNr As String

    Public Sub New()
        Controls.Add(LabelInstanz)
    End Sub

    Public Property InstanzNr As String
        Get
            Return _instanzNr
        End Get
        Set(value As String)
            _instanzNr = value
            LabelInstanz.Text = "Mjam Instanz " & If(String.IsNullOrEmpty(value), "1", value)
        End Set
    End Property
End Class
