' Creates and places new annotation layers on the canvas: preset shapes, plain and RTF text,
' raster images and SVG images, along with the field state the partial class shares and two
' color-string helpers. The add paths check that a document image exists, build a new Annotater as
' CurrentAnnotator, insert it at index 0 of gAnnotates and make it the sole selection. Most of
' them then centre it with AlignToBoundries(MiddleCenter), rebuild or render it and raise
' ObjectAdded. MakingChange is raised around that work. The public entry points convert a view
' point to image coordinates with pt / ZoomFactor + _imageXY, and the text and shape paths finish
' with an AddedNewLayer history entry.
Imports System.Drawing.Drawing2D
Imports DevExpress.XtraEditors
Imports Svg
Partial Public Class CanvasBase
    Inherits System.Windows.Forms.UserControl
    ''' <summary>
    ''' These handle point arrays start as zero-length arrays (upper bound -1) rather than Nothing,
    ''' so they can be read for Length or enumerated before any handles exist.
    ''' </summary>
    Private ptsRotateRect() As PointF = New PointF(-1) {}
    Private ptsResizeRect() As PointF = New PointF(-1) {}
    Private ptsResizeRectHorz() As PointF = New PointF(-1) {}
    Private ptsResizeRectVert() As PointF = New PointF(-1) {}
    Private ptsResizeRectHorzLeft() As PointF = New PointF(-1) {}
    Private ptsResizeRectVertTop() As PointF = New PointF(-1) {}
    Private ptsResizeRectTopLeft() As PointF = New PointF(-1) {}
    Private ptsResizeRectBottomLeft() As PointF = New PointF(-1) {}
    Private _actionIntex As System.Int32 = 0
    Friend NewHistoryController As HistoryItems = New HistoryItems()
    Private _SelectedAngle As Integer = 0
    Private _SelectedRect As New RectangleF
    Private _SelectedID As String = ""
    Private _TPoints As List(Of PointF) = New List(Of PointF)
    Private _tp As List(Of PointF) = New List(Of PointF)
    ''' <summary>
    ''' Declared Shadows, so it hides any inherited member of the same name instead of overriding
    ''' it.
    ''' </summary>
    Shadows _IsInitialized As Boolean = False
    Private _IsDocSaved As Boolean = True
    Private _HistoryList As List(Of String) = New List(Of String)
    Private _DeletedList As List(Of String) = New List(Of String)
    Private _MakingChange As Boolean = False
    Private _SkipHistory As Boolean = False
    Private _SelectedList As List(Of Annotater) = New List(Of Annotater)
    Private _IsAlignBySlection As Boolean = False
    Private _AllowDelete As Boolean = True
    Private _AllowOrder As Boolean = True
    Private _AllowAddElements As Boolean = True
    Private _AllowClearSelection As Boolean = True
    Private _gAnnotates As List(Of Annotater) = New List(Of Annotater)
    Private _ProjectUnit As String = "px"
    Private _Zoom As Single = 100
    Private _ProjectDimensions As New Dimensions
    Private _DrawMode As DrawModes = DrawModes.None
    Private _imageXY As New Point(0, 0)
    Private _ShowMenu As Boolean = True
    Private _Template As String = ""
    Private _ProjectMode As Enums.ProjectModes = Enums.ProjectModes.Template
    Private _BaseColor As String = ""
    Private _CustomBackColor As String = ""
    Private _CustomColor As Boolean = False
    Private _zoomFactor As Double = 1.0
    Private _Selectable As Boolean = True
    Private _Points As List(Of PointF) = New List(Of PointF)
    Private _gPath As GraphicsPath = New GraphicsPath
    Friend IsMouseDown As Boolean = False
    Dim SkipBuffer As Boolean = False
    Friend PreventPaint As Boolean = False
    Public ContrllingUndoRedo As Boolean = False
    ''' <summary>
    ''' The constructor resets gAnnotates through its property and _SelectedList directly, so a new
    ''' canvas starts with no layers and no selection.
    ''' </summary>
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.SetStyle(ControlStyles.AllPaintingInWmPaint, True)
        Me.DoubleBuffered = True
        Me.SetStyle(ControlStyles.OptimizedDoubleBuffer, True)
        gAnnotates = New List(Of Annotater)

        _SelectedList = New List(Of Annotater)
    End Sub
    'Annotater drawing mouse events. 
    Private Sub Canvas_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles Me.PreviewKeyDown
        ' Arrow keys are marked as input keys so they reach the control's key handlers instead of
        ' moving focus to the next control.
        e.IsInputKey = (e.KeyCode = Keys.Left OrElse e.KeyCode = Keys.Right OrElse e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down)
    End Sub
    ''' <summary>
    ''' Does nothing without a current layer. Text layers open content editing, base and cover
    ''' template layers only show a refusal, and any other layer raises EditProperties with itself.
    ''' </summary>
    Private Sub Canvas_MouseDoubleClick(sender As Object, e As MouseEventArgs) Handles Me.MouseDoubleClick
        If CurrentAnnotator Is Nothing Then Exit Sub
        If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Text Then
            RaiseEvent EditTextContent()
            Exit Sub
        End If
        If CurrentAnnotator.IsBaseLayer OrElse CurrentAnnotator.IsCover Then
            BaseTools.MessageBoxMdu.ShowMessage(Me, "Template Layers", "You can't edit the template base layer or cover layer size and location.", MessageBoxButtons.OK)

        Else
            RaiseEvent EditProperties(CurrentAnnotator)
        End If
    End Sub

    ''' <summary>
    ''' _imageXY is the offset added to zoom-scaled points when layers are created, so resetting it
    ''' changes where later additions land as well as repainting.
    ''' </summary>
    Public Sub ImageXYReset()
        _imageXY = New Point(0, 0)
        Me.Invalidate()
    End Sub

    ''' <summary>
    ''' settingScrollBars stays True only while the offset is reset and the canvas rectangle
    ''' recalculated, and is lowered before AssembleBitmap composes the picture.
    ''' </summary>
    Public Sub ImageRefresh()
        If Not IsNothing(_Image) Then
            settingScrollBars = True
            ImageXYReset()
            CalculateCanvasRectangle()
            settingScrollBars = False
            AssembleBitmap(False)
        Else
            ' With no document image, the composed bitmap is disposed and cleared so nothing stale
            ' is painted.
            If _annotatedImage IsNot Nothing Then _annotatedImage.Dispose()
            _annotatedImage = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Returns a boxed Boolean. Each list entry's From value is normalized and collected once, and
    ''' entries that fail to convert are skipped silently. The search color is converted outside any
    ''' Try, so a conversion failure there propagates to the caller.
    ''' </summary>
    Public Function IsColorExist(_List As ColorsList, _Color As String) As Object
        Dim colorList As List(Of Color) = New List(Of Color)
        Dim searchColor As Color
        For i As Integer = 0 To _List.Count - 1
            Try
                Dim itemColor As Color = mduCodes.HexToColor(AutoConvertColor(_List(i).From))
                If Not colorList.Contains(itemColor) Then colorList.Add(itemColor)
            Catch ex As Exception
            End Try
        Next
        ' Both sides go through AutoConvertColor first, so a named color such as "Red" and its hex
        ' spelling are compared as the same converted value.
        searchColor = mduCodes.HexToColor(AutoConvertColor(_Color))
        If Not colorList.Contains(searchColor) Then
            Return False
        Else
            Return True
        End If
    End Function

    ''' <summary>
    ''' A name like "Red" is a known color, so it returns RgbToHex(255, 0, 0) and the alpha channel
    ''' is dropped. Strings starting with "#" skip the name lookup. A string HexToColor accepts is
    ''' returned unchanged, and anything else yields "". A Nothing argument throws at StartsWith,
    ''' outside both Try blocks.
    ''' </summary>
    Public Function AutoConvertColor(_Str As String) As String
        If Not _Str.StartsWith("#") Then
            Try
                ' Color.FromName does not fail on unknown names; it returns a color whose
                ' IsKnownColor is False, which falls through to the hex check.
                Dim namedColor As Color = Color.FromName(_Str)
                If namedColor.IsKnownColor Then Return mduCodes.RgbToHex(namedColor.R, namedColor.G, namedColor.B)
            Catch ex As Exception
            End Try
        End If
        Try
            Dim hexColor As Color = mduCodes.HexToColor(_Str)
            Return _Str
        Catch ex As Exception
        End Try
        Return ""
    End Function

    ''' <summary>
    ''' Adds a preset shape at the centre of the visible area. Selection and ordering are cleared
    ''' first so the new layer becomes the only selected one, and IsLoading stays True while its
    ''' properties are set.
    ''' </summary>
    Public Sub AddAnnotation(_t As Enums.ObjectModes, _bcolor As Color, _w As Single, _b As DashStyle, _width As Single, _height As Single, _fColor As Color)
        Try
            If Not IsNothing(_Image) Then
                ClearCustomSelection()
                UnselectCurrentAnotate()
                SelectedList.Clear()
                Order(Nothing)
                MakingChange = True
                CurrentAnnotator = New Annotater()
                CurrentAnnotator.IsLoading = True
                With CurrentAnnotator
                    ' Open shapes (line, polyline, curve, Bezier) get a black border so they are
                    ' visible. Every other shape starts with a transparent border and a DimGray
                    ' fill.
                    If _t = Enums.ObjectModes.Line Or _t = Enums.ObjectModes.PolyLine Or _t = Enums.ObjectModes.Curve Or _t = Enums.ObjectModes.Bezier Then
                        .BorderColor = Color.Black
                    Else
                        .BorderColor = Color.Transparent
                    End If
                    .BorderLine = _b
                    .BorderOpacity = 100
                    ' CInt rounds to even, so a width of 2.5 becomes 2 and 3.5 becomes 4.
                    .BorderWidth = CInt(_w)
                    .ShapeFillColor = Color.DimGray
                    .AnnotaterType = _t
                    ' A line ignores the caller's width and height: it is 25 high, half the
                    ' document width long, and KeepRatio is not set.
                    If _t = Enums.ObjectModes.Line Then
                        .ObjectHeight = 25
                        .ObjectWidth = CSng(Image.Width / 2)
                        .Title = "Line " & Now.ToString("HH_mm_ss")
                    Else
                        ' Titles are a type word plus the current time, for example "Circle
                        ' 14_05_09". A type with no case here keeps the title the Annotater starts
                        ' with.
                        Select Case _t
                            Case Enums.ObjectModes.Arrow_1
                                .Title = "Arrow " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.BalloonBubble
                                .Title = "Balloon " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.BalloonEllipse
                                .Title = "Balloon " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.BalloonRectangle
                                .Title = "Balloon " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Circle
                                .Title = "Circle " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Diamond
                                .Title = "Diamond " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Ellipse
                                .Title = "Ellipse " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Hexagon
                                .Title = "Hexagon " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Line
                                .Title = "Line " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Parallelogram
                                .Title = "Parallelogram " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Pentagon
                                .Title = "Pentagon " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.PolyLine
                                .Title = "PolyLine " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Rectangle
                                .Title = "Rectangle " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Star_5C1
                                .Title = "Star " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Star_4C
                                .Title = "Star " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Star_2
                                .Title = "Star " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Star_3
                                .Title = "Star " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Star_5C2
                                .Title = "Star " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Trapezius_1
                                .Title = "Trapezoid " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Trapezius_2
                                .Title = "Trapezoid " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Trapezius_3
                                .Title = "Trapezoid " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Triangle_1
                                .Title = "Triangle " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Triangle_2
                                .Title = "Triangle " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Triangle_3
                                .Title = "Triangle " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Banner_1
                                .Title = "Banner " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Banner_2
                                .Title = "Banner " & Now.ToString("HH_mm_ss")
                            Case Enums.ObjectModes.Rating
                                .Title = "Rating " & Now.ToString("HH_mm_ss")
                        End Select
                        ' Only non-line shapes take the caller's size, and they keep their aspect
                        ' ratio when resized.
                        .ObjectWidth = _width
                        .ObjectHeight = _height
                        .KeepRatio = True
                    End If
                    ' The base location is half the visible extent, scaled by the zoom. For
                    ' example, with SrcRect 800x600, an image of 1000x500 and ZoomFactor 1.5, X =
                    ' 800*1.5/2 = 600 and Y = 500*1.5/2 = 375.
                    .BaseLocation = New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2))
                End With
                SelectedList.Clear()
                AddToSelection(CurrentAnnotator)
                CurrentAnnotator.Selected = True
                ' The layer goes into gAnnotates at index 0, with itself as the sole selection,
                ' before it is centred.
                gAnnotates.Insert(0, CurrentAnnotator)
                MakingChange = True
                AlignToBoundries(Alignments.MiddleCenter)
                RebuildCurrent()
                CurrentAnnotator.IsLoading = False
                ' _Redraw is set before BuildImage(True) so the image is rendered now that loading
                ' has ended.
                CurrentAnnotator._Redraw = True
                CurrentAnnotator.BuildImage(True)
                MakingChange = False
                ' Clearing the order state and then ordering the new layer, followed by
                ' AssembleBitmap, repaints the canvas with the new layer included.
                Order(Nothing)
                Order(CurrentAnnotator)
                AssembleBitmap(False)
                RaiseEvent ObjectAdded(CurrentAnnotator)
                ResetAllHandlers(CurrentAnnotator)
                CurrentAnnotator.IsLoading = False
                ' This runs only after the new object is fully built, so the no-document message
                ' and a swallowed exception record no history.
                AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.Index, CurrentAnnotator)
            Else
                MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
            End If
        Catch ex As Exception
            MakingChange = False
        End Try
    End Sub

    ''' <summary>
    ''' Places plain text at the centre of the visible area through the point overload, with
    ''' MakingChange held True for the whole call.
    ''' </summary>
    Public Sub AddAnnotation(Text As String)
        If Not IsNothing(_Image) Then
            ClearCustomSelection()
            MakingChange = True
            AddAnnotation(Text, New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2)))
            MakingChange = False
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.Index, CurrentAnnotator)
        Else
            MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Does the same for rich text, passing the RTF to the three-argument overload that marks the
    ''' layer as rich text.
    ''' </summary>
    Public Sub AddAnnotationRTF(Text As String, RTF As String)
        If Not IsNothing(_Image) Then
            ClearCustomSelection()
            MakingChange = True
            AddAnnotation(Text, New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2)), RTF)
            MakingChange = False
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.Index, CurrentAnnotator)
        Else
            MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' An image larger than the document on either side is resized into a square box of the
    ''' document's larger side. For example, an 800x600 document and a 1200x400 image give a target
    ''' of 800x800.
    ''' </summary>
    Public Sub AddAnnotation(img As Image, _title As String)
        If Not IsNothing(_Image) Then
            ClearCustomSelection()
            MakingChange = True
            If img.Size.Width > Image.Size.Width Or img.Height > Image.Height Then img = ImageTools.Resize.ResizeImage(img, New Size(Math.Max(Image.Size.Width, Image.Size.Height), Math.Max(Image.Size.Width, Image.Size.Height)), True)
            AddAnnotation(img, New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2)), New Size(img.Width, img.Height), _title)
            ' Whatever img refers to after the size check is disposed once the layer exists. That
            ' is the caller's image when no resize happened, otherwise the value ResizeImage
            ' returned.
            img.Dispose()
            img = Nothing
        Else
            MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Adds an SVG as an image layer. A raster preview is always made, and the SVG source is kept
    ''' for recolouring unless the user agrees to rasterize an oversized file.
    ''' </summary>
    Public Sub AddSvgAnnotation(img As String, _title As String)
        If Not IsNothing(_Image) Then
            ClearCustomSelection()
            Order(Nothing)
            Dim svgDoc As SvgDocument = ImageToolsExtended.GetSvgDoc(img)
            Dim keepSvg As Boolean = True
            ' Bounds over 512 on either side trigger the prompt. Answering Yes keeps only the
            ' raster preview.
            If svgDoc.Bounds.Width > 512 OrElse svgDoc.Bounds.Height > 512 Then
                If XtraMessageBox.Show(Me, "The image is too large and may affect the software performance. Do you want to change it to raster image", "Large Image", MessageBoxButtons.YesNo) = DialogResult.Yes Then keepSvg = False
            End If
            Dim bmp As Bitmap = CType(ImageToolsExtended.ConvertSvgPng(img, 512), Bitmap)
            ' The layer is 150 wide with its height scaled to the preview's aspect ratio. For
            ' example, a 512x256 preview gives h = 256*150/512 = 75.
            Dim h As Double = bmp.Height * 150 / bmp.Width
            Dim pt As PointF = New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2))
            If IsNothing(SelectedList) Then SelectedList = New List(Of Annotater)
            If Not IsNothing(_Image) Then
                MakingChange = True
                If Not IsNothing(CurrentAnnotator) Then CurrentAnnotator.Selected = False
                ' The constructor receives the view point converted to image coordinates, while
                ' BaseLocation below receives the unconverted view point.
                CurrentAnnotator = New Annotater("", New PointF(CSng(pt.X / ZoomFactor + _imageXY.X), CSng(pt.Y / ZoomFactor + _imageXY.Y)), New SizeF(150, CSng(h)))
                CurrentAnnotator.IsLoading = True
                CurrentAnnotator.KeepRatio = True
                CurrentAnnotator.BackgroundImage = bmp
                If keepSvg Then
                    CurrentAnnotator.SvgImage = img
                    CurrentAnnotator.SvgObject = New SvgColorExtractor(img)
                    ' The extracted SVG colors are serialized into ColorCol so they can be stored
                    ' with the layer.
                    CurrentAnnotator.ColorCol = DataBase.Serialization.SerializeObject(CurrentAnnotator.SvgObject.ColorList)
                Else
                    ' In raster mode the SVG text, extractor and color list are all emptied, so
                    ' the layer behaves as a plain image.
                    CurrentAnnotator.SvgImage = ""
                    CurrentAnnotator.SvgObject = New SvgColorExtractor()
                    CurrentAnnotator.ColorCol = ""
                End If
                CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image
                CurrentAnnotator.Title = _title
                CurrentAnnotator.BackOpacity = 100
                gAnnotates.Insert(0, CurrentAnnotator)
                CurrentAnnotator.BaseLocation = pt
                ClearCustomSelection()
                MakingChange = True
                AddToSelection(CurrentAnnotator)
                CurrentAnnotator.Selected = True
                MakingChange = True
                ' MakingChange is lowered before BuildImage, so the build happens outside the
                ' change flag.
                AlignToBoundries(Alignments.MiddleCenter)
                CurrentAnnotator.IsLoading = False
                MakingChange = False
                CurrentAnnotator.BuildImage(True)
                RaiseEvent ObjectAdded(CurrentAnnotator)
                ResetAllHandlers(CurrentAnnotator)
                Order(CurrentAnnotator)
                AssembleBitmap(False)
            End If
        Else
            MsgBox("To continue please create a new document.", MsgBoxStyle.OkOnly)
        End If
    End Sub

    ''' <summary>
    ''' Converts an integer point and forwards it to the floating-point text overload.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, pt As Point)
        AddAnnotation(Text, New PointF(pt.X, pt.Y))
    End Sub

    ''' <summary>
    ''' Creates a text layer at a view point. Its AnnotaterChanged event is wired to AddHistory, so
    ''' later edits to the layer reach the history.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, pt As PointF)
        If IsNothing(SelectedList) Then SelectedList = New List(Of Annotater)
        If Not IsNothing(_Image) Then
            If Not IsNothing(CurrentAnnotator) Then CurrentAnnotator.Selected = False
            CurrentAnnotator = New Annotater(Text, New PointF(CSng(pt.X / ZoomFactor + _imageXY.X), CSng(pt.Y / ZoomFactor + _imageXY.Y)))
            gAnnotates.Insert(0, CurrentAnnotator)
            CurrentAnnotator.BaseLocation = pt
            AddHandler CurrentAnnotator.AnnotaterChanged, AddressOf AddHistory
            Dim i As Integer
            ' The previous selection's CustomSelected flags are cleared one by one before the list
            ' is emptied, so no old layer keeps a custom-selection mark.
            For i = 0 To SelectedList.Count - 1
                SelectedList(i).CustomSelected = False
            Next
            SelectedList.Clear()
            AddToSelection(CurrentAnnotator)
            CurrentAnnotator.Selected = True
            ' Centring happens before RebuildCurrent, so the rebuild uses the aligned position.
            ' The history entry is added only after ObjectAdded is raised.
            AlignToBoundries(Alignments.MiddleCenter)
            RebuildCurrent()
            RaiseEvent ObjectAdded(CurrentAnnotator)
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.Index, CurrentAnnotator)
            ResetAllHandlers(CurrentAnnotator)
        End If
    End Sub

    ''' <summary>
    ''' Rich-text variant of the point overload. The RTF is assigned after TextType, and Selected is
    ''' set only after centring.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, pt As PointF, Rtf As String)
        If IsNothing(SelectedList) Then SelectedList = New List(Of Annotater)
        If Not IsNothing(_Image) Then
            If Not IsNothing(CurrentAnnotator) Then CurrentAnnotator.Selected = False
            CurrentAnnotator = New Annotater(Text, New PointF(CSng(pt.X / ZoomFactor + _imageXY.X), CSng(pt.Y / ZoomFactor + _imageXY.Y)))
            ' RTF content is tagged with TextType HTML here, before the RTF, so it is sized as rich text.
            CurrentAnnotator.TextType = Enums.eTextType.HTML
            CurrentAnnotator.RtfText = Rtf
            gAnnotates.Insert(0, CurrentAnnotator)
            CurrentAnnotator.BaseLocation = pt
            AddHandler CurrentAnnotator.AnnotaterChanged, AddressOf AddHistory
            Dim i As Integer
            For i = 0 To SelectedList.Count - 1
                SelectedList(i).CustomSelected = False
            Next
            SelectedList.Clear()
            AddToSelection(CurrentAnnotator)
            AlignToBoundries(Alignments.MiddleCenter)
            CurrentAnnotator.Selected = True
            RebuildCurrent()
            RaiseEvent ObjectAdded(CurrentAnnotator)
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.Index, CurrentAnnotator)
            ResetAllHandlers(CurrentAnnotator)
        End If
    End Sub

    ''' <summary>
    ''' Converts the integer size and places sized text at the centre of the visible area; without a
    ''' document image nothing happens.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, sz As Size)
        If Not IsNothing(_Image) Then AddAnnotation(Text, New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2)), CType(sz, SizeF))
    End Sub

    ''' <summary>
    ''' Places sized text at the same visible-centre point that the other add paths compute.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, sz As SizeF)
        If Not IsNothing(_Image) Then AddAnnotation(Text, New PointF(CSng(Math.Min(SrcRect.Width, CSng(_Image.Width)) * ZoomFactor / 2), CSng(Math.Min(SrcRect.Height, CSng(_Image.Height)) * ZoomFactor / 2)), sz)
    End Sub

    ''' <summary>
    ''' Converts both integer arguments and forwards them to the floating-point sized overload.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, pt As Point, sz As Size)
        AddAnnotation(Text, New PointF(pt.X, pt.Y), CType(sz, SizeF))
    End Sub

    ''' <summary>
    ''' Creates a sized text layer at the converted point and selects it. It does not centre, set
    ''' BaseLocation, raise ObjectAdded or add history, and it assumes SelectedList is not Nothing.
    ''' </summary>
    Public Sub AddAnnotation(Text As String, pt As PointF, sz As SizeF)
        If Not IsNothing(_Image) Then
            If Not IsNothing(CurrentAnnotator) Then CurrentAnnotator.Selected = False
            CurrentAnnotator = New Annotater(Text, New PointF(CSng(pt.X / ZoomFactor + _imageXY.X), CSng(pt.Y / ZoomFactor + _imageXY.Y)), sz)
            gAnnotates.Insert(0, CurrentAnnotator)
            For i As Integer = 0 To SelectedList.Count - 1
                SelectedList(i).CustomSelected = False
            Next
            SelectedList.Clear()
            AddToSelection(CurrentAnnotator)
            CurrentAnnotator.Selected = True
            RebuildCurrent()
        End If
    End Sub

    ''' <summary>
    ''' Creates an image layer at a view point and its converted image coordinates.
    ''' </summary>
    Public Sub AddAnnotation(_mImg As Image, pt As PointF, sz As SizeF, _title As String)
        If IsNothing(SelectedList) Then SelectedList = New List(Of Annotater)
        If Not IsNothing(_Image) Then
            If Not IsNothing(CurrentAnnotator) Then CurrentAnnotator.Selected = False
            CurrentAnnotator = New Annotater(_mImg, New PointF(CSng(pt.X / ZoomFactor + _imageXY.X), CSng(pt.Y / ZoomFactor + _imageXY.Y)), sz)
            CurrentAnnotator.Title = _title
            ' A title of "barcode" in any letter case makes the layer a Barcode; any other title
            ' gives a plain Image.
            If _title.ToLower() = "barcode" Then
                CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Barcode
            Else
                CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image
            End If
            gAnnotates.Insert(0, CurrentAnnotator)
            CurrentAnnotator.BaseLocation = pt
            Dim i As Integer
            For i = 0 To SelectedList.Count - 1
                SelectedList(i).CustomSelected = False
            Next
            SelectedList.Clear()
            AddToSelection(CurrentAnnotator)
            CurrentAnnotator.Selected = True
            AlignToBoundries(Alignments.MiddleCenter)
            ' Full background opacity is set after centring and before RebuildCurrent, so the
            ' rebuilt image is drawn fully opaque.
            CurrentAnnotator.BackOpacity = 100
            RebuildCurrent()
            RaiseEvent ObjectAdded(CurrentAnnotator)
            ResetAllHandlers(CurrentAnnotator)
        End If
    End Sub

End Class
