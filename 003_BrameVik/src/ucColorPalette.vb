Public Class ucColorPalette

    Public Property SelectedColor As Color = Nothing

    ''' <summary>
    ''' The background image is stretched, so client coordinates are scaled to bitmap pixels. With a
    ''' 288-pixel-wide image in a 144-pixel box, the factor is 2, and a click at X=50 reads pixel
    ''' 100.
    ''' </summary>
    Private Sub PictureBoxPalette_MouseClick(sender As Object, e As MouseEventArgs) Handles PictureBoxPalette.MouseClick

        Dim bitMap As Bitmap = CType(PictureBoxPalette.BackgroundImage, Bitmap)
        Dim widthFactor As Single = 1.0F * bitMap.Width / PictureBoxPalette.ClientSize.Width
        Dim heightFactor As Single = 1.0F * bitMap.Height / PictureBoxPalette.ClientSize.Height

        ' Rounded down: rounding to nearest reads one pixel past the image at the right or bottom edge.
        LabelColor.BackColor = bitMap.GetPixel(CInt(Int(widthFactor * e.X)), CInt(Int(heightFactor * e.Y)))
        SelectedColor = LabelColor.BackColor
        ButtonFertig.Enabled = SelectedColor <> Nothing

    End Sub

    ''' <summary>
    ''' Clicking Fertig keeps SelectedColor for the host, which reads it in its own handler of this
    ''' click, and disables the button until the next palette click.
    ''' </summary>
    Private Sub ButtonFertig_Click(sender As Object, e As EventArgs) Handles ButtonFertig.Click
        ButtonFertig.Enabled = False
    End Sub
End Class
