Imports System.Drawing.Imaging

Namespace Global.FENTEDOR.ImageTools

    Public NotInheritable Class Filters

        ''' <summary>A copy of the image in one colour: each pixel takes the colour, its alpha scaled by the colour's alpha.</summary>
        Public Shared Function ColorOverlay(image As Image, color As Color) As Image
            If image Is Nothing Then Return Nothing
            ' Rows are source R, G, B, A, then the offset row. Output R, G and B come only from
            ' the offset row, so every pixel takes the colour. Alpha is the source alpha times
            ' color.A/255: a pixel of alpha 200 under a colour of alpha 128 gets about 100.
            Dim m As New ColorMatrix(New Single()() {
                New Single() {0, 0, 0, 0, 0},
                New Single() {0, 0, 0, 0, 0},
                New Single() {0, 0, 0, 0, 0},
                New Single() {0, 0, 0, color.A / 255.0F, 0},
                New Single() {color.R / 255.0F, color.G / 255.0F, color.B / 255.0F, 0, 1}})
            Dim bmp As New Bitmap(image.Width, image.Height)
            Using g As Graphics = Graphics.FromImage(bmp), attr As New ImageAttributes()
                attr.SetColorMatrix(m)
                ' The source rectangle is the whole image, so the copy keeps its size.
                g.DrawImage(image, New Rectangle(0, 0, bmp.Width, bmp.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attr)
            End Using
            Return bmp
        End Function

    End Class

End Namespace
