Option Strict On
Option Explicit On

Namespace My.Resources

    ''' <summary>
    ''' The library's images. The art is not part of the sources: each image is a blank placeholder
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

        Friend ReadOnly Property exit_to_app() As Global.System.Drawing.Bitmap
            Get
                Return Blank(24, 24)
            End Get
        End Property

        Friend ReadOnly Property printer() As Global.System.Drawing.Bitmap
            Get
                Return Blank(24, 24)
            End Get
        End Property

        Friend ReadOnly Property eye_outline() As Global.System.Drawing.Bitmap
            Get
                Return Blank(24, 24)
            End Get
        End Property

        Friend ReadOnly Property Hungry() As Global.System.Drawing.Bitmap
            Get
                Return Blank(64, 64)
            End Get
        End Property

        Friend ReadOnly Property palette_material_design() As Global.System.Drawing.Bitmap
            Get
                Return Blank(288, 288)
            End Get
        End Property
    End Module
End Namespace
