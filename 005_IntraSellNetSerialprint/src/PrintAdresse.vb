' Sets the IDNR of three user controls, then prints an image of the form as it currently looks, so
' ShowIdnr should run before Print.
Imports System.Drawing.Printing
Public Class PrintAdresse

    Private Sub PrintAdresse_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

    End Sub
    Public Sub Print()
        Dim pp As New Microsoft.VisualBasic.PowerPacks.Printing.PrintForm
        ' Zero margins put the form image at the page edge.
        pp.PrinterSettings.DefaultPageSettings.Margins = New Margins(0, 0, 0, 0)
        pp.Form = Me
        ' Opens a preview instead of printing directly.
        pp.PrintAction = Printing.PrintAction.PrintToPreview
        pp.Print()

    End Sub
    Public Sub ShowIdnr(ByVal idnr1, ByVal idnr2, ByVal idnr3)
        Me.UcAdresse1.IDNR = idnr1
        Me.UcAdresse2.IDNR = idnr2
        Me.UcAdresse3.IDNR = idnr3
    End Sub
End Class
