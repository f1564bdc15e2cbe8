Imports System.Drawing.Imaging
Imports System.IO
Imports System.Runtime.CompilerServices
Imports Svg

Namespace Global.FENTEDOR.ImageTools

    ''' <summary>Image ⇄ bytes (PNG) and SVG → image. Also usable as extensions: bytes.ImageFromByte, img.ByteFromImage.</summary>
    Public Module Convertor

        ''' <summary>The image the bytes hold, as a Bitmap that needs no open stream; Nothing for no bytes.</summary>
        <Extension>
        Public Function ImageFromByte(data As Byte()) As Image
            If data Is Nothing OrElse data.Length = 0 Then Return Nothing
            Using ms As New MemoryStream(data), img As Image = Image.FromStream(ms)
                Return New Bitmap(img)
            End Using
        End Function

        ''' <summary>The image as PNG bytes (keeps the pixels and the alpha); Nothing for no image.</summary>
        <Extension>
        Public Function ByteFromImage(img As Image) As Byte()
            If img Is Nothing Then Return Nothing
            Using ms As New MemoryStream()
                img.Save(ms, ImageFormat.Png)
                Return ms.ToArray()
            End Using
        End Function

        ''' <summary>Renders the SVG with its longer side at size pixels, keeping its ratio.</summary>
        Public Function ImageFromSvg(svg As String, size As Single) As Image
            Dim doc = SvgDocument.FromSvg(Of SvgDocument)(svg)
            Dim d As SizeF = doc.GetDimensions()
            If d.Width <= 0 OrElse d.Height <= 0 Then d = New SizeF(1, 1)
            Dim scale As Single = size / Math.Max(d.Width, d.Height)
            Return doc.Draw(Math.Max(1, CInt(d.Width * scale)), Math.Max(1, CInt(d.Height * scale)))
        End Function

    End Module

End Namespace
