' Adds an inner-shadow effect to an image and holds the serializable data types for colour
' mappings and saved canvases. ApplyInnerShadow copies the source image onto a new ARGB bitmap and
' paints a gradient over it, from clear at the centre to dark at the path. ColorsList and Colors
' store colour pairs as hex strings and convert them to Color values through ColorHelper.
' CanvasDataV2 and CanvasData hold the annotations, settings and picture of a canvas. The picture
' is kept as a Bitmap but written to XML as a byte array.
Imports FENTEDOR.Colors

Partial Public Class Annotater

    ''' <summary>
    ''' Returns a new bitmap and leaves the original untouched. Any exception is written to the
    ''' console and the method returns Nothing, so callers must check the result.
    ''' </summary>
    Public Function ApplyInnerShadow(originalImage As Drawing.Image) As Drawing.Image
        Try
            ' Format32bppArgb keeps an alpha channel, so the Transparent clear and the
            ' semi-transparent shadow blend with what is drawn under them.
            Dim shadowed As New Bitmap(originalImage.Width, originalImage.Height, Imaging.PixelFormat.Format32bppArgb)
            Using g As Graphics = Graphics.FromImage(shadowed)
                g.SmoothingMode = Drawing2D.SmoothingMode.AntiAlias
                g.Clear(Drawing.Color.Transparent)
                g.DrawImage(originalImage, 0, 0)
                ' An alpha of 100 out of 255 keeps the shadow partly see-through.
                Dim shadowColor As Drawing.Color = Drawing.Color.FromArgb(100, 0, 0, 0)
                Dim shadowSize As Integer = 20
                Using path As New Drawing2D.GraphicsPath()
                    path.AddRectangle(New Rectangle(0, 0, shadowed.Width, shadowed.Height))
                    ' The inner rectangle is inset by shadowSize on each side. For a 200x100 image
                    ' it is (20, 20, 160, 60).
                    path.AddRectangle(New Rectangle(shadowSize, shadowSize, shadowed.Width - 2 * shadowSize, shadowed.Height - 2 * shadowSize))
                    path.FillMode = Drawing2D.FillMode.Winding
                    Using brush As New Drawing2D.PathGradientBrush(path)
                        brush.CenterColor = Drawing.Color.Transparent
                        brush.SurroundColors = New Drawing.Color() {shadowColor}
                        ' The gradient starts from the image centre. For a 200x100 image that is
                        ' (100, 50), and it darkens toward the path points.
                        brush.CenterPoint = New PointF(CSng(shadowed.Width / 2), CSng(shadowed.Height / 2))
                        g.FillPath(brush, path)
                    End Using
                End Using
            End Using
            Return shadowed
        Catch ex As Exception
            Console.WriteLine("Error: " & ex.Message)
            Return Nothing
        End Try
    End Function

#Region "Delegates"
    ''' <summary>
    ''' Represents the method that will handle a Changed event
    ''' </summary>
    Public Delegate Sub AnnotaterChangedEventHandler(_ActionType As Enums.ActionTypes, _oldValue As Annotater, _newValue As Annotater)
    ''' <summary>
    ''' Represents the method that will handle an IsSelected event
    ''' </summary>
    Public Delegate Sub IsSelectedEventHandler(sender As Object)
    ''' <summary>
    ''' Represents the method that will handle a SizeChanged event
    ''' </summary>
    Public Delegate Sub SizeChangedEventHandler(_obj As RectangleF)
    ''' <summary>
    ''' Represents the method that will handle a NeedToReDraw event
    ''' </summary>
    Public Delegate Sub NeedToReDrawEventHandler(sender As Object)
#End Region

#Region "Structures"
    ''' <summary>
    ''' The fields follow the order of the Win32 ICONINFO structure, so their order and types must
    ''' stay as they are if it is passed to native code.
    ''' </summary>
    Private Structure IconInfo
        Public fIcon As Boolean
        Public xHotspot As Integer
        Public yHotspot As Integer
        Public hbmMask As IntPtr
        Public hbmColor As IntPtr
    End Structure
#End Region

End Class

#Region "ColorJson"
<Serializable> Public Class ColorsList
    Inherits List(Of Colors)
    ''' <summary>
    ''' A from-value containing "{", "}" or ":" is dropped with no error. Because Or does not
    ''' short-circuit, all three checks run, and a Nothing argument throws. The inherited
    ''' Add(Colors) is still callable and skips this check.
    ''' </summary>
    Public Overloads Sub Add(_mFrom As String, _mTo As String)
        If _mFrom.Contains("}") Or _mFrom.Contains("{") Or _mFrom.Contains(":") Then Return

        MyBase.Add(New Colors(_mFrom, _mTo))
    End Sub

End Class
''' <summary>
''' Pairs a source colour with a target colour, both stored as hex strings, so XML serialization
''' writes plain text.
''' </summary>
<Serializable> Public Class Colors
    Private _From As String = ""
    Private _ToColor As String = ""

    ''' <summary>
    ''' The public parameterless constructor lets XmlSerializer create instances when reading.
    ''' </summary>
    Public Sub New()
    End Sub
    Public Sub New(_mFrom As String, _mTo As String)
        _From = _mFrom
        _ToColor = _mTo
    End Sub

    Public Property From() As String
        Get
            Return _From
        End Get
        Set(ByVal value As String)
            _From = value
        End Set
    End Property
    Public Property ToColor() As String
        Get
            Return _ToColor
        End Get
        Set(ByVal value As String)
            _ToColor = value
        End Set
    End Property
    ''' <summary>
    ''' Converts the stored hex text on each call, so the result follows any later change to From.
    ''' </summary>
    Public Function FromColorSVG() As Color
        Return ColorHelper.HEXtoColor(_From)
    End Function
    Public Function ToColorSVG() As Color
        Return ColorHelper.HEXtoColor(_ToColor)
    End Function
    ''' <summary>
    ''' قرار دادن رنگ جدید برای ویرایش در زمان اجرا ببرنامه
    ''' </summary>
    ''' <param name="_color">رنگ جدید</param>
    ''' <remarks> می تواند برای تغییر رنگ در زمان اجرای  برنامه به کار برود </remarks>
    Public Sub SetColor(_color As Color)
        ' Only the target colour is replaced. From keeps its value, so the pair then maps the same
        ' source to the new colour.
        _ToColor = ColorHelper.ColorToHEX(_color)
    End Sub
End Class
#End Region

#Region "Layers"
#Region "MyLayers"
''' <summary>
''' A saved canvas: the annotation list, project dimensions, the source picture and colour-template
''' settings, shaped for XML serialization.
''' </summary>
<Serializable> Public Class CanvasDataV2
    Public gAnnotates As New List(Of Annotater)
    Public ProjectDimensions As New Dimensions()

    Public Sub New()
    End Sub
    ''' <summary>
    ''' Excluded from XML because a Bitmap cannot be written directly. PictureByteArray carries it
    ''' instead and writes through the same _Image backing field.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public Property Image As Bitmap
    ''' <summary>
    ''' نسخه سازنده فایل
    ''' </summary>
    Public Property FileVersion As Version = My.Application.Info.Version

    ''' <summary>
    ''' The element name "OrigionalImage" is what stored files contain, so renaming it would stop
    ''' older files from loading their picture.
    ''' </summary>
    <Xml.Serialization.XmlElement("OrigionalImage")> <ComponentModel.Browsable(False)>
    Public Property PictureByteArray As Byte()
        Get
            If _Image IsNot Nothing Then
                ' The TypeConverter registered for the bitmap's runtime type turns the image into
                ' a byte array.
                Dim _converter As ComponentModel.TypeConverter = (ComponentModel.TypeDescriptor.GetConverter(_Image.[GetType]()))

                Return DirectCast(_converter.ConvertTo(_Image, GetType(Byte())), Byte())
            Else
                Return Nothing
            End If
        End Get
        Set(value As Byte())
            If value IsNot Nothing Then
                ' The MemoryStream is not disposed, because a GDI+ Bitmap built from a stream
                ' keeps reading from that stream for its lifetime.
                _Image = New Bitmap(New IO.MemoryStream(value))
            Else
                _Image = Nothing
            End If
        End Set
    End Property
    ''' <summary>
    ''' Defaults to 100 when a file has no Zoom element.
    ''' </summary>
    Private _Zoom As Single = 100

    Public Property Zoom As Single
        Get
            Return _Zoom
        End Get
        Set(value As Single)
            _Zoom = value
        End Set
    End Property
    ''' <summary>
    ''' Only holds the bytes it is given. Nothing in this class fills it from the annotations or the
    ''' picture.
    ''' </summary>
    Private _Final As Byte() = Nothing
    ''' <summary>
    ''' برای سریالایز نمودن تمامی اینوتیشن ها
    ''' </summary>
    ''' <returns></returns>
    Public Property FinalImage As Byte()
        Get
            Return _Final
        End Get
        Set(value As Byte())
            _Final = value
        End Set
    End Property
    ''' <summary>
    ''' Empty by default rather than Nothing, so readers can use string methods on it without a null
    ''' check.
    ''' </summary>
    Private _Template As String = ""
    ''' <summary>
    ''' نام قالب بندی نوشته
    ''' </summary>
    Public Property Template As String
        Get
            Return _Template
        End Get
        Set(value As String)
            _Template = value
        End Set
    End Property
    Private _BaseColor As String = ""
    ''' <summary>
    ''' نام قالب بندی رنگ
    ''' </summary>
    Public Property BaseColor As String
        Get
            Return _BaseColor
        End Get
        Set(value As String)
            _BaseColor = value
        End Set
    End Property

    Private _BackColor As String = ""
    ''' <summary>
    ''' نام قالب بندی رنگ زمینه
    ''' </summary>
    Public Property BackColor As String
        Get
            Return _BackColor
        End Get
        Set(value As String)
            _BackColor = value
        End Set
    End Property

    ''' <summary>
    ''' Stored only as a flag here; whatever uses BackColor decides how to act on it.
    ''' </summary>
    Private _CustomBack As Boolean = False
    ''' <summary>
    ''' استفاده دستی از رنگ زمینه
    ''' </summary>
    Public Property CustomBack As Boolean
        Get
            Return _CustomBack
        End Get
        Set(value As Boolean)
            _CustomBack = value
        End Set
    End Property

End Class
#End Region

''' <summary>
''' Has the same members and XML layout as CanvasDataV2 except for ProjectDimensions and
''' FileVersion, so changes to shared members should be made in both classes.
''' </summary>
<Serializable> Public Class CanvasData
    Public gAnnotates As New List(Of Annotater)

    Public Sub New()
    End Sub
    <Xml.Serialization.XmlIgnore>
    Public Property Image As Bitmap

    ''' <summary>
    ''' Uses the same "OrigionalImage" element name and byte-array round trip as CanvasDataV2, so
    ''' both classes read the picture the same way.
    ''' </summary>
    <Xml.Serialization.XmlElement("OrigionalImage")> <ComponentModel.Browsable(False)>
    Public Property PictureByteArray As Byte()
        Get
            If _Image IsNot Nothing Then
                Dim _converter As ComponentModel.TypeConverter = (ComponentModel.TypeDescriptor.GetConverter(_Image.[GetType]()))

                Return DirectCast(_converter.ConvertTo(_Image, GetType(Byte())), Byte())
            Else
                Return Nothing
            End If
        End Get
        Set(value As Byte())
            If value IsNot Nothing Then
                ' As in CanvasDataV2, the stream stays open for the life of the Bitmap.
                _Image = New Bitmap(New IO.MemoryStream(value))
            Else
                _Image = Nothing
            End If
        End Set
    End Property
    ''' <summary>
    ''' Has the same default of 100 as in CanvasDataV2.
    ''' </summary>
    Private _Zoom As Single = 100

    Public Property Zoom As Single
        Get
            Return _Zoom
        End Get
        Set(value As Single)
            _Zoom = value
        End Set
    End Property
    Private _Final As Byte() = Nothing
    ''' <summary>
    ''' برای سریالایز نمودن تمامی اینوتیشن ها
    ''' </summary>
    ''' <returns></returns>
    Public Property FinalImage As Byte()
        Get
            Return _Final
        End Get
        Set(value As Byte())
            _Final = value
        End Set
    End Property
    Private _Template As String = ""
    ''' <summary>
    ''' نام قالب بندی نوشته
    ''' </summary>
    Public Property Template As String
        Get
            Return _Template
        End Get
        Set(value As String)
            _Template = value
        End Set
    End Property
    Private _BaseColor As String = ""
    ''' <summary>
    ''' نام قالب بندی رنگ
    ''' </summary>
    Public Property BaseColor As String
        Get
            Return _BaseColor
        End Get
        Set(value As String)
            _BaseColor = value
        End Set
    End Property

    Private _BackColor As String = ""
    ''' <summary>
    ''' نام قالب بندی رنگ زمینه
    ''' </summary>
    Public Property BackColor As String
        Get
            Return _BackColor
        End Get
        Set(value As String)
            _BackColor = value
        End Set
    End Property

    Private _CustomBack As Boolean = False
    ''' <summary>
    ''' استفاده دستی از رنگ زمینه
    ''' </summary>
    Public Property CustomBack As Boolean
        Get
            Return _CustomBack
        End Get
        Set(value As Boolean)
            _CustomBack = value
        End Set
    End Property

End Class
#End Region
