Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The program's images. The art is not part of the sources: each image is a blank placeholder
    ''' of its size.
    ''' </summary>
    <Global.Microsoft.VisualBasic.HideModuleNameAttribute()>
    Friend Module Resources

        Private Function Blank(width As Integer, height As Integer) As Global.System.Drawing.Bitmap
            Dim bmp As New Global.System.Drawing.Bitmap(width, height)
            Using g = Global.System.Drawing.Graphics.FromImage(bmp)
                g.Clear(Global.System.Drawing.Color.White)
            End Using
            Return bmp
        End Function

        Friend ReadOnly Property mjam_logo() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64, 64)
            End Get
        End Property

        Friend ReadOnly Property VIP() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64, 64)
            End Get
        End Property
    End Module
End Namespace
