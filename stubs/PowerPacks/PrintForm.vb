Imports System.Drawing.Printing

Namespace Microsoft.VisualBasic.PowerPacks.Printing
    ''' <summary>
    ''' Stand-in for PowerPacks' PrintForm: prints an image of Form's client area on one page through
    ''' System.Drawing.Printing, placed at the page's margins. PrintToPreview shows the page in a
    ''' preview window; PrintToFile, or any print where no printer exists, writes that image as a
    ''' PNG to PrinterSettings.PrintFileName (default PrintForm.png).
    ''' </summary>
    Public Class PrintForm
        Public Property PrinterSettings As New PrinterSettings
        Public Property Form As Form
        Public Property PrintAction As PrintAction = PrintAction.PrintToPrinter

        Public Sub Print()
            Dim bild As New Bitmap(Form.ClientSize.Width, Form.ClientSize.Height)
            Graphics.FromImage(bild).Clear(Form.BackColor)
            For Each c As Control In Form.Controls.Cast(Of Control).Reverse()
                Zeichne(c, bild, c.Location)
            Next
            If PrintAction = PrintAction.PrintToFile OrElse Not PrinterSettings.IsValid Then
                bild.Save(If(PrinterSettings.PrintFileName, "PrintForm.png"), Imaging.ImageFormat.Png)
                Return
            End If
            Dim doc As New PrintDocument With {.PrinterSettings = PrinterSettings, .DocumentName = Form.Text}
            doc.DefaultPageSettings.Margins = PrinterSettings.DefaultPageSettings.Margins
            AddHandler doc.PrintPage, Sub(sender, e) e.Graphics.DrawImage(bild, e.MarginBounds.Location)
            If PrintAction = PrintAction.PrintToPreview Then
                Call New PrintPreviewDialog With {.Document = doc}.Show()
            Else
                doc.Print()
            End If
        End Sub

        ' Each control at its place on the form's client area (Mono's DrawToBitmap leaves out child controls).
        Private Shared Sub Zeichne(c As Control, bild As Bitmap, ort As Point)
            c.DrawToBitmap(bild, New Rectangle(ort, c.Size))
            For Each kind As Control In c.Controls.Cast(Of Control).Reverse()
                Zeichne(kind, bild, ort + CType(kind.Location, Size))
            Next
        End Sub
    End Class
End Namespace
