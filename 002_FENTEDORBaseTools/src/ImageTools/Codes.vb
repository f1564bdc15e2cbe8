Imports System.IO
Imports Svg

Namespace Global.FENTEDOR.ImageTools

    Public NotInheritable Class Codes

        ''' <summary>Renders the SVG to a bitmap of exactly width × height.</summary>
        Public Shared Function ConvertSVGToPNG(svg As String, width As Integer, height As Integer) As Image
            Return SvgDocument.FromSvg(Of SvgDocument)(svg).Draw(width, height)
        End Function

        ''' <summary>Loads an image file without keeping the file open or locked.</summary>
        Public Shared Function LoadImage(path As String) As Image
            Return Convertor.ImageFromByte(File.ReadAllBytes(path))
        End Function

    End Class

End Namespace
