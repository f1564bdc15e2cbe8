Imports System.Drawing.Drawing2D

Namespace Global.FENTEDOR.ImageTools

    Public NotInheritable Class Resize

        ''' <summary>A new bitmap of the image at size; with keepRatio, the largest size that fits in it at the image's ratio.</summary>
        Public Shared Function ResizeImage(image As Image, size As SizeF, keepRatio As Boolean) As Bitmap
            Dim w As Single = size.Width, h As Single = size.Height
            If keepRatio Then
                Dim scale As Single = Math.Min(size.Width / image.Width, size.Height / image.Height)
                w = image.Width * scale
                h = image.Height * scale
            End If
            Dim bmp As New Bitmap(Math.Max(1, CInt(Math.Round(w))), Math.Max(1, CInt(Math.Round(h))))
            Using g As Graphics = Graphics.FromImage(bmp)
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.PixelOffsetMode = PixelOffsetMode.HighQuality
                g.DrawImage(image, 0, 0, bmp.Width, bmp.Height)
            End Using
            Return bmp
        End Function

    End Class

End Namespace
