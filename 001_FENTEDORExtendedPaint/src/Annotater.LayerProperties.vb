' Stores and exposes the editable settings of one canvas layer: SVG source, background image and
' flip, shape geometry, rating bar, shadow, color overlay, skew, mask and barcode data, plus
' selection and size/location. Most setters follow one sequence: compare against the stored field
' and set _Redraw on a change, store the value, raise AnnotaterChanged with ChangeProperties
' unless IsLoading or mduCodes.MainCanvas.MakingChange is true, then call BuildImage(False) when
' _Redraw is set and the layer is not loading. Colors are hidden from XML and stored through
' SerialColor twin properties. PolylineList reads AnnotaterType, so AnnotaterType must be assigned
' before it.
Imports System.ComponentModel
Imports System.IO
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Security.Permissions
Imports DevExpress.Utils
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.Colors
Imports FENTEDOR.DataBase
Imports FENTEDOR.ImageTools
Imports FENTEDOR.ImageTools.ImageProcessing
Imports Svg
Imports System.Drawing.Drawing2D
Imports PdfSharp.Drawing
Imports System.Xml
Imports System.Xml.Serialization
Imports RtfPipe
Imports DevExpress.XtraRichEdit
Imports FENTEDOR.BaseTools.Utils
Imports TheArtOfDev.HtmlRenderer
Imports TheArtOfDev.HtmlRenderer.Adapters.Entities
Imports RectangleF = System.Drawing.RectangleF
Imports ImageLayout = System.Windows.Forms.ImageLayout

Partial Public Class Annotater


#Region "Properties"

    'Properties
    Public Property BackgroundImagePath() As String
        Get
            Return _BackgroundImagePath
        End Get
        Set(value As String)
            _BackgroundImagePath = value
            ' Only the path string is stored. _Redraw is not set and BuildImage is not called, so
            ' assigning a new path does not rebuild the layer image here. Listeners are still told
            ' about the change.
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End Set
    End Property

#Region "Svg"

    Public ReadOnly Property IsSVG As Boolean
        Get
            ' An SVG layer is any layer whose _Svg text is non-empty. SvgImage clearing it to an
            ' empty string makes the layer report as non-SVG.
            If _Svg.ToString <> "" Then Return True Else Return False
        End Get
    End Property

    Public Property SvgImage As String
        Get
            Return _Svg
        End Get
        Set(ByVal value As String)
            ' _Redraw is raised on a real change but never cleared anywhere in this file. A later
            ' assignment of the same value still rebuilds while the flag is still pending from
            ' earlier.
            If _Svg <> value Then
                _Redraw = True
            End If
            _Svg = value.ToString
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            ' The rebuild comes after the change event, so listeners see the new text before the
            ' image is rebuilt. While loading, both steps are skipped, so a deserialized layer is
            ' drawn only once it is built explicitly.
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property SvgObject() As SvgColorExtractor
        Get
            Return _SvgObject
        End Get
        Set(ByVal value As SvgColorExtractor)
            ' Plain storage: no change event, no redraw flag and no rebuild.
            _SvgObject = value
        End Set
    End Property

    Public Property Stretch() As Boolean
        Get
            Return _Stretch
        End Get
        Set(ByVal value As Boolean)
            ' Same change-then-notify-then-rebuild sequence as SvgImage.
            If _Stretch <> value Then
                _Redraw = True
            End If
            _Stretch = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property
#End Region


    <XmlElement("BackgroundImage")>
    <Browsable(False)>
    Public Property PictureByteArray() As Byte()
        Get
            ' The type converter for a Bitmap produces its encoded bytes, and XmlSerializer writes
            ' the byte array as base64 under the BackgroundImage element. With no background
            ' image, the element is written empty.
            If _backgroundImage IsNot Nothing Then
                Dim converter As TypeConverter = TypeDescriptor.GetConverter(_backgroundImage.GetType())
                Return CType(converter.ConvertTo(_backgroundImage, GetType(Byte())), Byte())
            End If
            Return Nothing
        End Get
        Set(ByVal value As Byte())
            If value IsNot Nothing Then
                ' The MemoryStream is left open because GDI+ needs the source stream for the whole
                ' lifetime of a Bitmap built from it. Neither setter branch raises
                ' AnnotaterChanged or rebuilds the image.
                _backgroundImage = New System.Drawing.Bitmap(New System.IO.MemoryStream(value))
            Else
                _backgroundImage = Nothing
            End If
        End Set
    End Property

    <Category("Background Options")>
    Public Property BackgroundImageFlip() As Enums.BackgroundFlip
        Get
            Return _BackgroundFlip
        End Get
        Set(ByVal value As Enums.BackgroundFlip)
            ' A flip change takes effect through BuildImage, which rebuilds the image from the
            ' stored flip mode.
            If _BackgroundFlip <> value Then
                _Redraw = True
            End If
            _BackgroundFlip = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property PointType() As Integer 'Start, End , Angel point
        Get
            Return _PointType
        End Get
        Set(ByVal value As Integer)
            ' PointType sets _Redraw and raises the change event but never calls BuildImage
            ' itself. The new value is drawn only when a later setter or caller rebuilds.
            If _PointType <> value Then
                _Redraw = True
            End If
            _PointType = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End Set
    End Property

    <XmlIgnore>
    Public Property ShapeFillColor() As Color
        Get
            Return _BackColor
        End Get
        Set(ByVal value As Color)
            ' The fill color lives in _BackColor and is excluded from XML by the attribute above.
            ' Color inequality compares the full Color state, not just the ARGB value.
            If _BackColor <> value Then
                _Redraw = True
            End If
            _BackColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property gPath() As GraphicsPath
        Get
            Return _gPath
        End Get
        Set(ByVal value As GraphicsPath)
            ' The comparison is by reference. Editing the same GraphicsPath in place and assigning
            ' it back does not set _Redraw, and this setter never calls BuildImage.
            If _gPath IsNot value Then
                _Redraw = True
            End If
            _gPath = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End Set
    End Property


    Public Property Distance() As Integer
        Get
            Return _Distance
        End Get
        Set(ByVal value As Integer)
            If _Distance <> value Then
                _Redraw = True
            End If
            _Distance = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlIgnore>
    Public Property PolyLine() As List(Of PointF)
        Get
            Return _PolyLine
        End Get
        Set(ByVal value As List(Of PointF))
            ' The comparison is by reference, as in gPath. Adding points to the current list and
            ' reassigning it raises the event, but it rebuilds only if _Redraw is already pending.
            If _PolyLine IsNot value Then
                _Redraw = True
            End If
            _PolyLine = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property PolylineList() As String
        Get
            Return _PolyLineList
        End Get
        Set(ByVal value As String)
            ' The text is a list of "x;y" pairs joined by "|". For example, "10;20|30;40|" yields
            ' the points (10,20) and (30,40), and the trailing empty entry is skipped. CSng parses
            ' with the current culture. Only the raw string is stored unconditionally, and no
            ' change event is raised from this setter.
            _PolyLineList = value
            If value.Trim <> "" Then
                ' Which branch is taken depends on AnnotaterType at the moment of assignment.
                ' During deserialization, AnnotaterType must already be set, or Path data is
                ' loaded into _PolyLine instead of _gPath.
                If AnnotaterType = Enums.ObjectModes.Path Then
                    ' With no path yet, a new GraphicsPath is built. Each parsed point is added as
                    ' a line whose start and end are the same point, so the path holds one
                    ' zero-length segment per pair.
                    If _gPath Is Nothing AndAlso AnnotaterType = Enums.ObjectModes.Path AndAlso _PolyLineList <> "" Then
                        _gPath = New GraphicsPath()
                        Dim PointCollection As String() = _PolyLineList.Split("|")
                        For XlS As Integer = 0 To PointCollection.Length - 1
                            If PointCollection(XlS).Trim <> "" Then
                                Dim w As String() = PointCollection(XlS).Trim.Split(";")
                                _gPath.AddLine((New PointF(CSng(w(0).Trim), CSng(w(1).Trim))), (New PointF(CSng(w(0).Trim), CSng(w(1).Trim))))
                            End If
                        Next
                    ElseIf _gPath IsNot Nothing AndAlso _gPath.PointCount = 0 AndAlso AnnotaterType = Enums.ObjectModes.Path Then
                        ' An existing but empty path is filled the same way. A path that already
                        ' has points is left untouched, so the string never overwrites existing
                        ' geometry.
                        Dim PointCollection As String() = _PolyLineList.Split("|")
                        For XlS As Integer = 0 To PointCollection.Length - 1
                            If PointCollection(XlS).Trim <> "" Then
                                Dim w As String() = PointCollection(XlS).Trim.Split(";")
                                _gPath.AddLine((New PointF(CSng(w(0).Trim), CSng(w(1).Trim))), (New PointF(CSng(w(0).Trim), CSng(w(1).Trim))))
                            End If
                        Next
                        ' Only this branch triggers a rebuild, and only when _Redraw is already
                        ' pending from another setter.
                        If _Redraw AndAlso Not IsLoading Then BuildImage(False)
                    End If
                Else
                    ' Points are appended only while _PolyLine is empty, so existing points are
                    ' not duplicated by a second assignment. This branch needs _PolyLine to be
                    ' already allocated.
                    If _PolyLine.Count = 0 AndAlso _PolyLineList <> "" Then
                        Dim PointCollection As String() = _PolyLineList.Split("|")
                        For XlS As Integer = 0 To PointCollection.Length - 1
                            If PointCollection(XlS).Trim <> "" Then
                                Dim w As String() = PointCollection(XlS).Trim.Split(";")
                                _PolyLine.Add(New PointF(CSng(w(0).Trim), CSng(w(1).Trim)))
                            End If
                        Next
                    End If
                End If
            End If
        End Set
    End Property

    Public Property StartCap() As LineCap
        Get
            Return _StartCap
        End Get
        Set(ByVal value As LineCap)
            If _StartCap <> value Then
                _Redraw = True
            End If
            _StartCap = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property
    Public Property EndCap() As LineCap
        Get
            Return _EndCap
        End Get
        Set(ByVal value As LineCap)
            If _EndCap <> value Then
                _Redraw = True
            End If
            _EndCap = value
            If Not IsLoading And Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property RatingMode() As Boolean
        Get
            Return _RatingMode
        End Get
        Set(ByVal value As Boolean)
            ' StartCap, EndCap, RatingMode and RatingPorgress all use the standard compare, notify
            ' and rebuild sequence.
            If _RatingMode <> value Then
                _Redraw = True
            End If
            _RatingMode = value

            If Not IsLoading And Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Description("Rating value")>
    Public Property RatingPorgress() As Integer
        Get
            Return _RatingPorgress
        End Get
        Set(ByVal value As Integer)
            If _RatingPorgress <> value Then
                _Redraw = True
            End If
            _RatingPorgress = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlIgnore>
    Public Property RatingBackColor() As Structures.SerialColor
        Get
            Return _RatingBackColor
        End Get
        Set(ByVal value As Structures.SerialColor)
            ' SerialColor is compared with Equals rather than <>, field by field. This property is
            ' excluded from XML by its attribute.
            If Not _RatingBackColor.Equals(value) Then
                _Redraw = True
            End If
            _RatingBackColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property RatingColor() As Structures.SerialColor
        Get
            Return _RatingColor
        End Get
        Set(ByVal value As Structures.SerialColor)
            If Not _RatingColor.Equals(value) Then
                _Redraw = True
            End If
            _RatingColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property Template() As String
        Get
            Return _Template
        End Get
        Set(ByVal value As String)
            ' The template name is stored silently: no event and no rebuild.
            _Template = value
        End Set
    End Property

    <Browsable(False)>
    Public Property Selected() As Boolean
        Get
            Return _Selected
        End Get
        Set(ByVal value As Boolean)
            ' IsSelected fires only on a transition from False to True. Deselecting, or
            ' re-assigning the current value, just stores it.
            If _Selected <> value Then
                _Selected = value
                If value Then RaiseEvent IsSelected(Me)
            Else
                _Selected = value
            End If
        End Set
    End Property

    Public Property CustomSelected() As Boolean
        Get
            Return _CustomSelected
        End Get
        Set(ByVal value As Boolean)
            ' The whole setter is ignored while the layer is normally selected. Custom selection
            ' can only change when Selected is False.
            If Not _Selected Then
                _Selected = False
                ' VB evaluates this as (value = _CustomSelected) = False, which is true whenever
                ' the value actually changes. The current X/Y is then captured as BaseLocation.
                If value = _CustomSelected = False Then BaseLocation = New PointF(Object_X, Object_Y)
                ' This is (value <> _CustomSelected) = True, so BaseSize is captured only on a
                ' switch from False to True. The width and height at that moment become the
                ' reference size.
                If value = True AndAlso value <> _CustomSelected = True Then BaseSize = New SizeF(Rect.Width, Rect.Height)
                _CustomSelected = value
                ' _CustomSelected has just been set to value, so this fires IsSelected whenever
                ' value is True, including a repeated True.
                If value AndAlso _CustomSelected = True Then RaiseEvent IsSelected(Me)
            End If

        End Set
    End Property

    <Category("Object Options")>
    Public Property SkipBuild() As Boolean
        Get
            Return _skipBuild
        End Get
        Set(ByVal value As Boolean)
            ' Changing SkipBuild raises the change event but does not rebuild.
            _skipBuild = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End Set
    End Property

    <XmlIgnore>
    <Browsable(False)>
    Public Property BuiltImage() As Bitmap
        Get
            Return _builtImage
        End Get
        Set(ByVal value As Bitmap)
            ' This is the rendered bitmap that the first Overlay overload recolors. It is excluded
            ' from XML and set without notification.
            _builtImage = value
        End Set
    End Property
    ''' <summary>
    ''' IsCover, IsMerge, IsMaskLayer, IsBaseLayer and LayerMode are plain flags: no event, no
    ''' redraw flag and no rebuild.
    ''' </summary>
    Public Property IsCover() As Boolean
        Get
            Return _IsCover
        End Get
        Set(ByVal value As Boolean)
            _IsCover = value
        End Set
    End Property
    Public Property IsMerge() As Boolean
        Get
            Return _IsMerge
        End Get
        Set(ByVal value As Boolean)
            _IsMerge = value
        End Set
    End Property
    Public Property IsMaskLayer() As Boolean
        Get
            Return _IsMaskLayer
        End Get
        Set(ByVal value As Boolean)
            _IsMaskLayer = value
        End Set
    End Property
    Public Property IsBaseLayer() As Boolean
        Get
            Return _IsBaseLayer
        End Get
        Set(ByVal value As Boolean)
            _IsBaseLayer = value
        End Set
    End Property

    Public Property LayerMode() As Enums.LayerModes
        Get
            Return _LayerMode
        End Get
        Set(ByVal value As Enums.LayerModes)
            _LayerMode = value
        End Set
    End Property
    <Category("Size & Location Options")>
    Public Property KeepRatio() As Boolean
        Get
            Return _KeepRatio
        End Get
        Set(ByVal value As Boolean)
            ' KeepRatio only affects later ObjectWidth and ObjectHeight assignments. It does not
            ' resize the current rectangle.
            _KeepRatio = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End Set
    End Property

    <Category("Size & Location Options")>
    Public Property ObjectWidth() As Single
        Get
            Return Rect.Width
        End Get
        Set(ByVal value As Single)
            Dim hght As Single
            If Rect.Width <> value Then
                _Redraw = True
            End If
            If KeepRatio Then
                ' The new height scales by the width change. For example, a 200x100 rectangle set
                ' to width 300 gives 100*300/200 = 150. With a current width of 0, the Single
                ' division gives Infinity, or NaN when the height is also 0, instead of throwing.
                hght = (Rect.Height * value) / Rect.Width
                Rect = New RectangleF(Rect.X, Rect.Y, value, hght)
            Else
                Rect = New RectangleF(Rect.X, Rect.Y, value, Rect.Height)
            End If
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Size & Location Options")>
    Public Property ObjectHeight() As Single
        Get
            Return Rect.Height
        End Get
        Set(ByVal value As Single)
            Dim _new As Single
            If Rect.Height <> value Then
                _Redraw = True
            End If
            If KeepRatio Then
                ' This mirrors ObjectWidth. A 200x100 rectangle set to height 50 gives a width of
                ' 200*50/100 = 100.
                _new = (Rect.Width * value) / Rect.Height
                Rect = New RectangleF(Rect.X, Rect.Y, _new, value)
            Else
                Rect = New RectangleF(Rect.X, Rect.Y, Rect.Width, value)
            End If
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Size && Location Options")>
    Public Property Object_X() As Single
        Get
            Return Rect.Location.X
        End Get
        Set(ByVal value As Single)
            ' Moving does not set _Redraw, so the image is rebuilt here only if an earlier change
            ' left _Redraw pending. Object_Y behaves the same.
            Rect = New RectangleF(value, Rect.Y, Rect.Width, Rect.Height)
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Size && Location Options")>
    Public Property Object_Y() As Single
        Get
            Return Rect.Location.Y
        End Get
        Set(ByVal value As Single)
            Rect = New RectangleF(Rect.X, value, Rect.Width, Rect.Height)
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property
    Public Property BaseLocation() As PointF
        Get
            Return _BaseLocation
        End Get
        Set(ByVal value As PointF)
            ' CustomSelected records this when custom selection changes. It is stored without an
            ' event.
            _BaseLocation = value
        End Set
    End Property


    Public Property IsShadowEnabled() As Boolean
        Get
            Return _IsShadowEnabled
        End Get
        Set(ByVal value As Boolean)
            ' IsShadowEnabled, InnerShadow, BlurAmount, ShadowOpacity, ShadowX and ShadowY all
            ' feed BuildImage through the standard sequence.
            If _IsShadowEnabled <> value Then _Redraw = True
            _IsShadowEnabled = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property InnerShadow() As Boolean
        Get
            Return _InnerShadow
        End Get
        Set(ByVal value As Boolean)
            If _InnerShadow <> value Then
                _Redraw = True
            End If
            _InnerShadow = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property


    <XmlIgnore>
    Public Property ShadowColor() As Color
        Get
            Return _ShadowColor
        End Get
        Set(ByVal value As Color)
            If _ShadowColor <> value Then
                _Redraw = True
            End If
            _ShadowColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("ShadowColor")>
    <Browsable(False)>
    Public Property SShadowColor() As Structures.SerialColor

        Get
            ' The XML twin of ShadowColor. It wraps the current Color in a SerialColor for
            ' serialization.
            Dim ss As New Structures.SerialColor(_ShadowColor)
            Return ss
        End Get
        Set(ByVal value As Structures.SerialColor)
            ' VB treats Nothing as an empty string in <>, so a null or empty name yields
            ' Transparent. A name that resolves to a known color, such as "Red", restores that
            ' color by name. Any other name rebuilds the color from its A, R, G and B fields. No
            ' event or rebuild follows.
            If value.Name <> Nothing Then
                If Color.FromName(value.Name).IsKnownColor Then
                    _ShadowColor = Color.FromName(value.Name)
                Else
                    _ShadowColor = Color.FromArgb(value.A, value.R, value.G, value.B)
                End If
            Else
                _ShadowColor = Color.Transparent
            End If
        End Set

    End Property
    Public Property BlurAmount() As Integer
        Get
            Return _BlurAmount
        End Get
        Set(ByVal value As Integer)
            If _BlurAmount <> value Then
                _Redraw = True
            End If
            _BlurAmount = value

            If Not IsLoading And Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property ShadowOpacity() As Integer
        Get
            Return _ShadowOpacity
        End Get
        Set(ByVal value As Integer)
            If _ShadowOpacity <> value Then
                _Redraw = True
            End If
            _ShadowOpacity = value
            If Not IsLoading And Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property ShadowX() As Integer
        Get
            Return _ShadowX
        End Get
        Set(ByVal value As Integer)
            If _ShadowX <> value Then
                _Redraw = True
            End If
            _ShadowX = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property ShadowY() As Integer
        Get
            Return _ShadowY
        End Get
        Set(ByVal value As Integer)
            If _ShadowY <> value Then
                _Redraw = True
            End If
            _ShadowY = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property ShadowScale() As Double
        Get
            Return _ShadowScale
        End Get
        Set(ByVal value As Double)
            ' The Double values are compared exactly, so any tiny difference marks the image for
            ' redraw.
            If _ShadowScale <> value Then
                _Redraw = True
            End If
            _ShadowScale = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlIgnore>
    Public Property ColorOverlay() As Color
        Get
            Return _ColorOverlay
        End Get
        Set(ByVal value As Color)
            If _ColorOverlay <> value Then
                _Redraw = True
            End If
            ' Assigning Color.Transparent switches the overlay off, and any other color switches
            ' it on. Because Color equality includes named state, an ARGB color with alpha 0 is
            ' not equal to Color.Transparent and still enables the overlay.
            If value = Color.Transparent Then
                _IsOverlay = False
            Else
                _IsOverlay = True
            End If
            _ColorOverlay = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property


    <XmlElement("ColorOverlay")>
    <Browsable(False)>
    Public Property SColorOverlay() As Structures.SerialColor

        Get
            Dim ss As New Structures.SerialColor(_ColorOverlay)
            Return ss
        End Get
        Set(ByVal value As Structures.SerialColor)
            ' Unlike ColorOverlay, this XML setter does not touch _IsOverlay. That flag is
            ' restored through its own IsOverlay property.
            If value.Name <> Nothing Then
                If Color.FromName(value.Name).IsKnownColor Then
                    _ColorOverlay = Color.FromName(value.Name)
                Else
                    _ColorOverlay = Color.FromArgb(value.A, value.R, value.G, value.B)
                End If
            Else
                _ColorOverlay = Color.Transparent
            End If
        End Set

    End Property

    Public Property IsOverlay As Boolean
        Get
            Return _IsOverlay
        End Get
        Set(ByVal value As Boolean)
            ' IsOverlay can be set independently of ColorOverlay. A later ColorOverlay assignment
            ' overwrites it from the color.
            If _IsOverlay <> value Then
                _Redraw = True
            End If
            _IsOverlay = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Function Overlay(ByVal _Color As Color) As Image
        ' The built image is cloned before recoloring, so _builtImage itself is not passed to
        ' doRecolorImage. With no built image yet, Nothing is returned.
        If _builtImage IsNot Nothing Then
            Dim _img As Bitmap = _builtImage.Clone
            _img = doRecolorImage(_img, _Color)
            Return _img
        Else
            Return Nothing
        End If
    End Function
    Public Function Overlay(ByVal img As Image, ByVal color As Color) As Image
        ' Same as the overload above, but it works on a caller-supplied image. A Nothing image
        ' gives Nothing.
        If Not img Is Nothing Then
            Dim _img As Bitmap = img.Clone
            _img = doRecolorImage(_img, color)
            Return _img
        Else
            Return Nothing
        End If
    End Function

    Public Property HorizontalSkew() As Integer
        Get
            Return _HorizontalSkew
        End Get
        Set(ByVal value As Integer)
            ' HorizontalSkew and VerticalSkew are skew amounts applied when BuildImage rebuilds
            ' the image.
            If _HorizontalSkew <> value Then
                _Redraw = True
            End If
            _HorizontalSkew = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property VerticalSkew() As Integer
        Get
            Return _VerticalSkew
        End Get
        Set(ByVal value As Integer)
            If _VerticalSkew <> value Then
                _Redraw = True
            End If
            _VerticalSkew = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property Locked() As Boolean
        Get
            Return _Loked
        End Get
        Set(ByVal value As Boolean)
            ' Locking does not set _Redraw. The rebuild happens only if one is already pending.
            _Loked = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property IsMaskActive() As Boolean
        Get
            Return _ClipByCover
        End Get
        Set(ByVal value As Boolean)
            _ClipByCover = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            ' The mask is refreshed on every assignment, even while loading, whereas MaskLayer and
            ' MaskStyle skip the refresh during loading. The rebuild makes the canvas-sized copy
            ' that DrawIt masks.
            RefreshMask()
            ' Unlike the other setters, this rebuild does not depend on _Redraw. Every assignment
            ' outside loading rebuilds.
            If Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property Mask() As Region
        Get
            Return _Mask
        End Get
        Set(ByVal value As Region)
            ' Mask, MaskImage and MaskImagePath are stored without events or rebuilds.
            _Mask = value
        End Set
    End Property

    Public Property MaskImage() As Image
        Get
            Return _MaskImage
        End Get
        Set(ByVal value As Image)
            _MaskImage = value
        End Set
    End Property

    Public Property MaskImagePath() As String
        Get
            Return _MaskImagePath
        End Get
        Set(ByVal value As String)
            _MaskImagePath = value
        End Set
    End Property

    Public Property MaskLayer() As String
        Get
            Return _MaskLayer
        End Get
        Set(ByVal value As String)
            If _MaskLayer <> value Then
                _Redraw = True
            End If
            _MaskLayer = value
            ' The mask is refreshed before the change event and the rebuild, so both see the mask
            ' for the new layer name. During loading, the refresh is left to IsMaskActive.
            If Not _IsLoading Then RefreshMask()
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property MaskStyle() As CombineMode
        Get
            Return _MaskStyle
        End Get
        Set(ByVal value As CombineMode)
            If _MaskStyle <> value Then
                _Redraw = True
            End If
            _MaskStyle = value
            ' Same order as MaskLayer: refresh the mask with the new combine mode, then notify,
            ' then rebuild.
            If Not _IsLoading Then RefreshMask()
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property
    Public Property BarcodeType() As Enums.BarcodeTypes
        Get
            Return _BarcodeType
        End Get
        Set(ByVal value As Enums.BarcodeTypes)
            ' BarcodeType, ModuleCode and Barcode use the standard compare, notify and rebuild
            ' sequence, so each change to the barcode settings can rebuild the image.
            If _BarcodeType <> value Then
                _Redraw = True
            End If
            _BarcodeType = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set

    End Property

    Public Property ModuleCode() As Integer
        Get
            Return _Module
        End Get
        Set(ByVal value As Integer)
            If _Module <> value Then
                _Redraw = True
            End If
            _Module = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property Barcode() As String
        Get
            Return _Barcode
        End Get
        Set(ByVal value As String)
            ' String inequality in VB treats Nothing and "" as equal, so switching between them
            ' does not set _Redraw.
            If _Barcode <> value Then
                _Redraw = True
            End If
            _Barcode = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

#End Region


End Class
