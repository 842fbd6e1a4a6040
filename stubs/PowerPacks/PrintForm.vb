Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing
    ''' <summary>
    ''' Stand-in for PowerPacks' PrintForm: prints an image of Form on one page through
    ''' System.Drawing.Printing, placed at the page's margins. PrintToPreview shows the page in a
    ''' preview window; PrintToFile (or printing where no printer exists) writes the page as a PNG
    ''' to PrinterSettings.PrintFileName.
    ''' </summary>
    Public Class PrintForm
        Public Property PrinterSettings As New PrinterSettings
        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter

        Public Sub Print()
            Dim bild As New Bitmap(Form.Width, Form.Height)
            Form.DrawToBitmap(bild, New Rectangle(Point.Empty, Form.Size))
            Dim doc As New PrintDocument With {.PrinterSettings = PrinterSettings, .DocumentName = Form.Text}
            doc.DefaultPageSettings.Margins = PrinterSettings.DefaultPageSettings.Margins
            AddHandler doc.PrintPage, Sub(sender, e) e.Graphics.DrawImage(bild, e.MarginBounds.Location)
            If PrintAction = PrintAction.PrintToPreview Then
                Call New PrintPreviewDialog With {.Document = doc}.Show()
            ElseIf PrintAction = PrintAction.PrintToFile OrElse Not PrinterSettings.IsValid Then
                Dim seiten As New PreviewPrintController
                doc.PrintController = seiten
                doc.Print()
                seiten.GetPreviewPageInfo()(0).Image.Save(If(PrinterSettings.PrintFileName, "PrintForm.png"), Imaging.ImageFormat.Png)
            Else
                doc.Print()
            End If
        End Sub
    End Class
End Namespace
