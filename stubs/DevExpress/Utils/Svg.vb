' Stand-in for the DevExpress WinForms control suite, which can't be had here: the SVG image holder and image options.
Imports System.ComponentModel
Imports System.Globalization

Namespace DevExpress.Utils.Svg

    ''' <summary>An SVG document kept as its text. A .resx entry of this type holds the SVG text: the
    ''' converter below makes the image from it.</summary>
    <Serializable, TypeConverter(GetType(SvgImageConverter))>
    Public Class SvgImage
        Public Sub New()
            Me.New("<svg xmlns=""http://www.w3.org/2000/svg""/>")
        End Sub
        Public Sub New(svgText As String)
            Me.SvgText = svgText
        End Sub
        Public ReadOnly Property SvgText As String
    End Class

    Public Class SvgImageConverter
        Inherits TypeConverter

        Public Overrides Function CanConvertFrom(context As ITypeDescriptorContext, sourceType As Type) As Boolean
            Return sourceType Is GetType(String) OrElse MyBase.CanConvertFrom(context, sourceType)
        End Function

        Public Overrides Function ConvertFrom(context As ITypeDescriptorContext, culture As CultureInfo, value As Object) As Object
            If TypeOf value Is String Then Return New SvgImage(CStr(value))
            Return MyBase.ConvertFrom(context, culture, value)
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
    End Class

End Namespace
