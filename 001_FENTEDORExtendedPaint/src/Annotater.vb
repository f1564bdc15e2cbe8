' Imports System.Drawing holds the state of one annotation object on a drawing canvas: its
' geometry, rotation and resize areas, text, border, background image or SVG, shadow, mask,
' barcode and filter settings, plus the events it exposes to its host. Every constructor centers
' the shared StringFormat and assigns a fresh ID. The constructors that take a name also set Text,
' and the ones with a start point place the rectangle centered on that point. All three then call
' BuildImage(False). Each constructor raises _IsLoading for its whole run and clears it as its
' final step.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices
Imports FENTEDOR.ImageTools.ImageProcessing.ConvolutionFilters
Imports FENTEDOR.ImageTools.ImageProcessing.Helper
Imports FENTEDOR.ImageTools.ImageProcessing.Blur
Imports FENTEDOR.ImageTools.ImageProcessing.StepStatic
Imports ImageFilter = FENTEDOR.ImageTools.ImageProcessing.ImageFilter
Imports SizeF = System.Drawing.SizeF
Imports FENTEDOR.ImageTools
Imports FENTEDOR.ImageTools.ImageProcessing.Distortion
Imports FENTEDOR.ImageTools.ImageProcessing
Imports FENTEDOR.Codes
Imports FENTEDOR.Utils
Imports System.Math
Imports FENTEDOR.ImageTools.ImageProcessing.BlackAndWhite
Imports FENTEDOR.ImageTools.ImageProcessing.Stylize

<Serializable>
Partial Public Class Annotater

    Public Event IsSelected As IsSelectedEventHandler
    Public Event NeedToReDraw As NeedToReDrawEventHandler
    Public Event SizeChanged As SizeChangedEventHandler

    Public Event AnnotaterChanged As AnnotaterChangedEventHandler

    Private _BarcodeSize As Size = New Size(150, 150)
    Private _CurrentScaleX As Single = 1
    Private _CurrentScaleY As Single = 1
    Private _tPts As New GraphicsPath

    ''' <summary>
    ''' Win32 imports for building an icon from an ICONINFO pointer and for releasing icon and GDI
    ''' handles. A handle returned by CreateIconIndirect stays owned by the caller until it is
    ''' passed to DestroyIcon, and bitmaps handed to it must be freed with DeleteObject.
    ''' </summary>
    Private Declare Function CreateIconIndirect Lib "user32.dll" (ByVal iconInfo As IntPtr) As IntPtr
    Private Declare Auto Function DestroyIcon Lib "user32.dll" (ByVal handle As IntPtr) As Boolean
    Private Declare Function DeleteObject Lib "gdi32.dll" (ByVal hObject As IntPtr) As Boolean
    Public RotateCornerAngle As Integer
    Public InnerRect As RectangleF
    Public OuterRect As RectangleF
    Public RotateRect As RectangleF
    Public ResizeRect As RectangleF
    Public ResizeRectHorz As RectangleF
    Public ResizeRectVert As RectangleF

    Public ptCenter As PointF
    Public ptsRect() As PointF
    ''' <summary>
    ''' Every constructor sets both the line alignment and the horizontal alignment of this format
    ''' to Center, so text is centered both ways in its layout box unless it is changed later.
    ''' </summary>
    Private sf As New StringFormat

    Private _PropertyChanged As Boolean = False
    Public _Redraw As Boolean = False


    Private _AutoResize As Boolean = True


    ''' <summary>
    ''' Default 75 by 50 box. The start-point constructors read Rect's width and height to center a
    ''' new rectangle on the given point.
    ''' </summary>
    Dim _Rect As RectangleF = New RectangleF(10, 50, 75, 50)
    Dim _IsResizing As Enums.eResizing = Enums.eResizing.None
    Private _AnnotaterType As Enums.ObjectModes = Enums.ObjectModes.Text
    Private _Radius As Integer = 0
    Private _BaseSize As SizeF
    Private _BaseAngle As Integer = 0
    Private _RotateAngle As Integer
    Private _ID As String = ""
    Private _Title As String = ""
    ''' <summary>
    ''' True only while a constructor runs. Each constructor resets it to False as its last
    ''' statement, after BuildImage.
    ''' </summary>
    Private _IsLoading As Boolean = False
    Private _Index As Integer = 0

    Private _BorderColor As Color = Color.Black
    Private _BorderType As Enums.eBorderType = Enums.eBorderType.None
    Private _BorderWidth As Integer = 0
    Private _BorderLine As DashStyle = DashStyle.Solid
    Private _BorderOpacity As Integer = 100
    ''' <summary>
    ''' The default font, used by the name and PointF constructor to measure the initial text width.
    ''' </summary>
    Private _font As Font = New Font("Tahoma", 25)
    Private _TextColor As Color = Color.Black
    Private _TextOutlineColor As Color = Color.Black
    Private _TextType As Enums.eTextType = Enums.eTextType.Normal
    Private _TextCharSpacing As Integer = 0
    Private _Text As String = ""
    Private _RtfText As String = ""
    Private _TextMargin As Padding = New Padding(2)
    Private _TextOpacity As Integer = 100
    Private _TextOutline As Single = 0
    Private _TextOutlineOpacity As Integer = 100
    Private _TextOutlineLineJoin As LineJoin = LineJoin.Round
    Private _BackColor As Color = Color.Transparent
    Private _backOpacity As Integer = 100
    Private _BaseImage As Byte()
    Private _GrayScale As Boolean = False
    Private _ImageOpacity As Single = 100
    Private _backgroundImage As Bitmap
    Private _BackgroundImagePath As String = ""
    Private _IsSVG As Boolean = False
    Private _Svg As String = ""
    Private _SvgObject As New SvgColorExtractor
    Private _Stretch As Boolean = False
    Private _BackgroundFlip As Enums.BackgroundFlip = Enums.BackgroundFlip.None
    Private _PointType As Integer = 0

    Private _gPath As GraphicsPath

    Private _Distance As Integer = 25
    Private _PolyLine As List(Of PointF) = New List(Of PointF)
    Private _PolyLineList As String = ""

    Private _StartCap As LineCap = LineCap.NoAnchor
    Private _EndCap As LineCap = LineCap.NoAnchor

    Private _RatingMode As Boolean = True
    Private _RatingPorgress As Integer = 60
    Private _RatingBackColor As Structures.SerialColor = New Structures.SerialColor(Color.Gray)
    Private _RatingColor As Structures.SerialColor = New Structures.SerialColor(Color.Gold)

    Private _Template As String

    Private _Selected As Boolean
    Private _CustomSelected As Boolean
    Private _skipBuild As Boolean
    Private _builtImage As Bitmap
    Private _IsCover As Boolean = False
    Private _IsMerge As Boolean = False
    Private _IsMaskLayer As Boolean
    Private _IsBaseLayer As Boolean = False
    Private _LayerMode As Enums.LayerModes = Enums.LayerModes.None
    Private _KeepRatio As Boolean = False
    Private _BaseLocation As PointF = New PointF
    Private _IsShadowEnabled As Boolean = False
    Private _InnerShadow As Boolean = False
    Private _ShadowColor As Color = Color.Gray
    Private _BlurAmount As Integer = 0
    Private _ShadowOpacity As Integer = 100
    Private _ShadowX As Integer = 1
    Private _ShadowY As Integer = 1
    Private _ShadowScale As Double = 1


    Private _ColorOverlay As Color = Color.Transparent
    Private _IsOverlay As Boolean = False

    Private _HorizontalSkew As Integer = 0
    Private _VerticalSkew As Integer = 0
    Private _Loked As Boolean = False
    Private _ClipByCover As Boolean = False
    Private _Mask As Region = Nothing
    Private _MaskImage As Image = Nothing
    Private _MaskImagePath As String = ""

    Private _MaskLayer As String = ""
    Private _MaskStyle As CombineMode = CombineMode.Replace
    Private _BarcodeType As Enums.BarcodeTypes = Enums.BarcodeTypes.Text
    Private _Module As Integer = 6
    Private _Barcode As String = ""
    Private _BarcodeOpcity As Integer = 100
    Private _BarcodeBackOpacity As Integer = 100
    Private _BarcodeBackColor As Color = Color.White
    Private _TransparentBackColor As Boolean = False
    Private _GausianBlur As Integer = 0
    Private _OilPainting As Integer = 0
    Private _Static As Integer = 0
    Private _Brightness As Integer = 0
    Private _Hue As Integer = 0
    Private _Saturation As Integer = 0
    Private _Luminence As Integer = 0
    Dim curPtr As IntPtr
    Private Shared StopTransformation As Boolean
    Private _shImage As Bitmap = Nothing
    Dim _AppliedMask As Image = Nothing
    Dim mBuiltImage As Bitmap
    Public SaveMode As Boolean = False
    Dim ProxyImage As Image = Nothing
    Dim ProxyImageFinal As Image = Nothing
    Dim _MyRegion As GraphicsPath = Nothing
    ''' <summary>
    ''' Left out of XML serialization. The class as a whole is also marked Serializable for binary
    ''' formatting.
    ''' </summary>
    <Xml.Serialization.XmlIgnore>
    Public ColorCol As String = ""
    Private _Jitter As Integer = 0

    ''' <summary>
    ''' Does not call BuildImage, unlike the other constructors. XmlSerializer requires a public
    ''' parameterless constructor like this one.
    ''' </summary>
    Public Sub New()
        _IsLoading = True
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        ' Each instance gets its own ID at construction.
        _ID = NewID()
        _IsLoading = False
    End Sub

    Public Sub New(name As String)
        _IsLoading = True
        ' Text is assigned while _IsLoading is already True, before the format is centered and
        ' before BuildImage runs.
        Text = name
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        _ID = NewID()

        BuildImage(False)
        _IsLoading = False
    End Sub

    ''' <summary>
    ''' Only stores the flag; nothing in these constructors reads it.
    ''' </summary>
    Property AutoResize() As Boolean
        Get
            Return _AutoResize
        End Get
        Set(ByVal value As Boolean)
            _AutoResize = value
        End Set
    End Property
    ''' <summary>
    ''' Sizes the box from the measured text, keeping the current Rect height. Width is the text
    ''' width plus left and right margins plus 10, rescaled by Rect.Height over the text height.
    ''' Example: text measured at 200 by 40 with 2-pixel margins gives 214, and with a height of 50
    ''' this becomes w = 214 * 50 / 40 = 267.5. A start point of (300, 100) then yields a rectangle
    ''' at (166.25, 75) sized 267.5 by 50.
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal startPoint As PointF)
        _IsLoading = True
        Text = name
        _ID = NewID()
        If name <> "" Then
            ' Measures with the main canvas's Graphics so the result matches that surface's
            ' resolution. Using disposes the Graphics once the rectangle is set.
            Using g As Graphics = mduCodes.MainCanvas.CreateGraphics
                Dim widthInPixels As Single = g.MeasureString(name, Font).Width + (TextMargin.Left + TextMargin.Right + 10)
                Dim w As Single = widthInPixels * Rect.Height / g.MeasureString(name, Font).Height
                Rect = New RectangleF(startPoint.X - (w / 2), startPoint.Y - (Rect.Height / 2), w, Rect.Height)
            End Using
        Else
            ' An empty name skips measuring and keeps the current size, centered on the start
            ' point.
            Rect = New RectangleF(startPoint.X - (Rect.Width / 2), startPoint.Y - (Rect.Height / 2), Rect.Width, Rect.Height)
        End If
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub
    ''' <summary>
    ''' The integer Point overload never measures the text. With a 75 by 50 Rect and a start point
    ''' of (100, 100), the result is (62.5, 75, 75, 50).
    ''' </summary>
    Public Sub New(ByVal name As String, ByVal startPoint As Point)
        _IsLoading = True
        Text = name
        _ID = NewID()
        Rect = New RectangleF(startPoint.X - (Rect.Width / 2), startPoint.Y - (Rect.Height / 2), Rect.Width, Rect.Height)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        ' Runs only after Text, ID, Rect and the centered format are all in place.
        BuildImage(False)
        _IsLoading = False
    End Sub
End Class
