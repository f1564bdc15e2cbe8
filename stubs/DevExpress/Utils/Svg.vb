' Stand-in for the DevExpress WinForms control suite, which can't be had here: the SVG image holder and image options.
Imports System.IO

Namespace DevExpress.Utils.Svg

    ''' <summary>An SVG document kept as its text.</summary>
    <Serializable>
    Public Class SvgImage
        Public Sub New()
            Me.New("<svg xmlns=""http://www.w3.org/2000/svg""/>")
        End Sub
        Public Sub New(svgText As String)
            Me.SvgText = svgText
        End Sub
        Public Sub New(stream As Stream)
            Using reader As New StreamReader(stream)
                SvgText = reader.ReadToEnd()
            End Using
        End Sub

        Public ReadOnly Property SvgText As String

        Public Shared Function FromStream(stream As Stream) As SvgImage
            Return New SvgImage(stream)
        End Function
        Public Shared Function FromFile(path As String) As SvgImage
            Return New SvgImage(File.ReadAllText(path))
        End Function

        Public Sub Save(stream As Stream)
            Dim bytes = Text.Encoding.UTF8.GetBytes(SvgText)
            stream.Write(bytes, 0, bytes.Length)
        End Sub

        Public Overrides Function ToString() As String
            Return SvgText
        End Function
    End Class

End Namespace

Namespace DevExpress.Utils

    ''' <summary>The image of a button or item: a bitmap, an index in an image list or an SVG image.</summary>
    Public Class ImageOptions
        Private _image As Image
        Private _svgImage As Svg.SvgImage

        Public Event Changed As EventHandler

        Public Property Image As Image
            Get
                Return _image
            End Get
            Set(value As Image)
                _image = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SvgImage As Svg.SvgImage
            Get
                Return _svgImage
            End Get
            Set(value As Svg.SvgImage)
                _svgImage = value
                RaiseEvent Changed(Me, EventArgs.Empty)
            End Set
        End Property

        Public Property SvgImageSize As Size
        Public Property ImageIndex As Integer = -1
        Public Property AllowGlyphSkinning As DefaultBoolean = DefaultBoolean.Default
        Public Property Location As XtraEditors.ImageLocation = XtraEditors.ImageLocation.Default
        Public Property ImageToTextAlignment As XtraEditors.ImageAlignToText
    End Class

End Namespace
