' Extends the Annotater partial class with image-adjustment properties, rotation geometry, custom
' drag cursors and mask compositing. Most setters follow one sequence: flag _Redraw when the value
' changes, store it, raise AnnotaterChanged unless loading or the main canvas is mid-change, then
' rebuild through BuildImage(False). The geometry helpers share ptCenter, RotateAngle and
' RotateCornerAngle. SetRect must run SetCenter before SetPoints, and SetRotatingAngle measures
' against the corner angle that SetCenter stored. RefreshMask takes another layer's built image
' from the main canvas and leaves the combined, optionally shadowed result in _AppliedMask.
Imports System.Drawing.Drawing2D
Imports FENTEDOR.ColorPicker.Constants
Imports DevExpress.XtraPrinting.BarCode
Imports System.Runtime.InteropServices
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.ImageTools.ExtendedFilters
Imports DevExpress.XtraEditors.Filtering.Templates
Imports System.Windows.Forms
Imports System.Drawing.Text
Imports FENTEDOR.BaseTools
Imports FENTEDOR.Colors

Partial Public Class Annotater



    Public Property BarcodeOpacity() As Integer
        Get
            Return _BarcodeOpcity
        End Get
        Set(ByVal Value As Integer)
            ' VB reads this as (_BarcodeOpcity = Value) = False, so _Redraw is set only when the
            ' new value differs. Nothing in these setters clears it, so once set it stays set.
            If _BarcodeOpcity = Value = False Then _Redraw = True
            _BarcodeOpcity = Value
            ' The empty Then branch does the skipping. No change event is raised while loading or
            ' while the main canvas is applying a change itself, so a batch edit does not raise
            ' one event per property.
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            ' The rebuild also waits for loading to finish, so deserializing many properties does
            ' not rebuild the image once for each property.
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)

        End Set
    End Property

    ''' <summary>
    ''' Same flag, store, notify and rebuild sequence as BarcodeOpacity, applied to the barcode
    ''' background's opacity.
    ''' </summary>
    Public Property BarcodeBackOpacity() As Integer
        Get
            Return _BarcodeBackOpacity
        End Get
        Set(ByVal Value As Integer)
            If _BarcodeBackOpacity = Value = False Then _Redraw = True
            _BarcodeBackOpacity = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)

        End Set
    End Property
    ''' <summary>
    ''' XmlIgnore keeps the Color out of XML serialization. SBarcodeBackColor carries this value
    ''' instead, under the element name BarcodeBackColor.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property BarcodeBackColor() As System.Drawing.Color
        Get
            Return _BarcodeBackColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            If _BarcodeBackColor = Value = False Then _Redraw = True
            _BarcodeBackColor = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property
    ''' <summary>
    ''' Serialization surrogate for BarcodeBackColor. Its setter writes the field directly, so
    ''' loading raises no AnnotaterChanged, sets no _Redraw and triggers no rebuild.
    ''' </summary>
    <Xml.Serialization.XmlElementAttribute("BarcodeBackColor")>
    <System.ComponentModel.Browsable(False)>
    Public Property SBarcodeBackColor() As Structures.SerialColor
        Get
            Return New Structures.SerialColor(_BarcodeBackColor)

        End Get
        Set(ByVal Value As Structures.SerialColor)
            If Value.Name <> Nothing Then
                ' Known colours round-trip by name, and any other name is rebuilt from the stored
                ' ARGB components. With no name at all, the colour becomes Transparent.
                If Drawing.Color.FromName(Value.Name).IsKnownColor Then
                    _BarcodeBackColor = Drawing.Color.FromName(Value.Name)
                Else
                    _BarcodeBackColor = Drawing.Color.FromArgb(Value.A, Value.R, Value.G, Value.B)
                End If
            Else
                _BarcodeBackColor = Color.Transparent
            End If
        End Set
    End Property

    ''' <summary>
    ''' Unlike the other setters here, this one flags _Redraw and raises the change event but does
    ''' not call BuildImage itself.
    ''' </summary>
    Public Property TransparentBackColor() As Boolean
        Get
            Return _TransparentBackColor
        End Get
        Set(ByVal Value As Boolean)
            If _TransparentBackColor = Value = False Then _Redraw = True
            _TransparentBackColor = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If

        End Set
    End Property

    ''' <summary>
    ''' The blur, oil painting, static and colour settings below all follow the BarcodeOpacity
    ''' sequence. Their values are stored as given, with no range check in these setters.
    ''' </summary>
    Public Property GausianBlur() As Integer
        Get
            Return _GausianBlur
        End Get
        Set(ByVal Value As Integer)
            If _GausianBlur = Value = False Then _Redraw = True
            _GausianBlur = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)

        End Set
    End Property

    Public Property OilPainting() As Integer
        Get
            Return _OilPainting
        End Get
        Set(ByVal Value As Integer)
            If _OilPainting = Value = False Then _Redraw = True
            _OilPainting = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)

        End Set
    End Property

    ''' <summary>
    ''' Exposed as StaticStyle but backed by the _Static field.
    ''' </summary>
    Public Property StaticStyle() As Integer
        Get
            Return _Static
        End Get
        Set(ByVal Value As Integer)
            If _Static = Value = False Then _Redraw = True
            _Static = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property

    Public Property Brightness() As Integer
        Get
            Return _Brightness
        End Get
        Set(ByVal Value As Integer)
            If _Brightness = Value = False Then _Redraw = True
            _Brightness = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property

    Public Property Hue() As Integer
        Get
            Return _Hue
        End Get
        Set(ByVal Value As Integer)
            If _Hue = Value = False Then _Redraw = True
            _Hue = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property

    Public Property Saturation() As Integer
        Get
            Return _Saturation
        End Get
        Set(ByVal Value As Integer)
            If _Saturation = Value = False Then _Redraw = True
            _Saturation = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property

    Public Property Luminence() As Integer
        Get
            Return _Luminence
        End Get
        Set(ByVal Value As Integer)
            If _Luminence = Value = False Then _Redraw = True
            _Luminence = Value
            If Me.IsLoading OrElse mduCodes.MainCanvas.MakingChange Then
            Else
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Me.IsLoading = False Then BuildImage(False)
        End Set
    End Property


    ''' <summary>
    ''' Turns a bitmap into a native cursor handle kept in curPtr, which is destroyed on the next
    ''' call so only one handle made here is alive at a time.
    ''' </summary>
    Private Function CreateCursor(ByVal bmp As Bitmap) As Cursor
        Try
            If curPtr <> IntPtr.Zero Then
                DestroyIcon(curPtr)
            End If
            Dim tmp As New IconInfo()
            ' The hotspot is the centre of the 30 by 30 bitmap that MakeCursor draws, so the
            ' pointer position sits in the middle of the arrows.
            tmp.xHotspot = 15
            tmp.yHotspot = 15
            ' fIcon False makes CreateIconIndirect build a cursor, which uses the hotspot, rather
            ' than an icon.
            tmp.fIcon = False
            ' GetHbitmap creates a new GDI bitmap on each call. Both are deleted below once
            ' CreateIconIndirect has made its own copies.
            tmp.hbmMask = bmp.GetHbitmap()
            tmp.hbmColor = bmp.GetHbitmap()
            Dim iconPtr = Marshal.AllocHGlobal(Marshal.SizeOf(tmp))
            Marshal.StructureToPtr(tmp, iconPtr, True)
            curPtr = CreateIconIndirect(iconPtr)
            If iconPtr <> IntPtr.Zero Then
                Marshal.FreeHGlobal(iconPtr)
            End If
            iconPtr = Nothing
            If tmp.hbmMask <> IntPtr.Zero Then
                DeleteObject(tmp.hbmMask)
            End If
            If tmp.hbmColor <> IntPtr.Zero Then
                DeleteObject(tmp.hbmColor)
            End If
            tmp = Nothing
            Return New Cursor(curPtr)
        Catch ex As Exception
            Return Cursors.Default
        End Try
    End Function

    ''' <summary>
    ''' Draws a 30 by 30 resize or rotate cursor for the requested handle type and converts it
    ''' through CreateCursor.
    ''' </summary>
    Public Function MakeCursor(ByVal CurType As Enums.eCursorType) As Windows.Forms.Cursor
        Using tCurs As New Bitmap(30, 30)
            Using mtCurs As New Matrix
                Using sf As New StringFormat
                    sf.Alignment = StringAlignment.Center
                    sf.LineAlignment = StringAlignment.Center
                    ' Rotating by the negative RotateAngle about the bitmap centre turns the
                    ' arrows to match the object's rotation. SetPoints uses the same sign for the
                    ' outline.
                    mtCurs.RotateAt(-1 * RotateAngle, New PointF(15, 15))
                    Using tCursGraphic As Graphics = Graphics.FromImage(tCurs)
                        tCursGraphic.SmoothingMode = SmoothingMode.AntiAlias
                        tCursGraphic.TextRenderingHint = TextRenderingHint.AntiAlias
                        tCursGraphic.Transform = mtCurs

                        ' Each arrow is drawn twice: a 5-wide white stroke first, then a 4-wide
                        ' blue stroke one pixel shorter at each end. This leaves a white rim
                        ' around the blue arrow.
                        Using pCurs As New Pen(Color.White, 5)
                            pCurs.StartCap = Drawing2D.LineCap.ArrowAnchor
                            pCurs.EndCap = Drawing2D.LineCap.ArrowAnchor
                            Select Case CurType
                                Case Enums.eCursorType.Horz
                                    'Horiz White
                                    tCursGraphic.DrawLine(pCurs, 4, 15, 26, 15)
                                    'Horiz Blue
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 4
                                    tCursGraphic.DrawLine(pCurs, 5, 15, 25, 15)
                                Case Enums.eCursorType.Vert
                                    'VERT WHITE
                                    tCursGraphic.DrawLine(pCurs, 15, 4, 15, 26)
                                    'VERT BLUE
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 4
                                    tCursGraphic.DrawLine(pCurs, 15, 5, 15, 25)
                                Case Enums.eCursorType.Both
                                    'Both White
                                    tCursGraphic.DrawLine(pCurs, 7, 7, 26, 26)
                                    'Both Blue
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 4
                                    tCursGraphic.DrawLine(pCurs, 8, 8, 25, 25)
                                ' BothTL draws the same top-left to bottom-right diagonal as Both.
                                ' BothBL uses the opposite diagonal.
                                Case Enums.eCursorType.BothTL
                                    'Both White
                                    tCursGraphic.DrawLine(pCurs, 7, 7, 26, 26)
                                    'Both Blue
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 4
                                    tCursGraphic.DrawLine(pCurs, 8, 8, 25, 25)
                                Case Enums.eCursorType.BothBL
                                    'Both White
                                    tCursGraphic.DrawLine(pCurs, 7, 26, 26, 7)
                                    'Both Blue
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 4
                                    tCursGraphic.DrawLine(pCurs, 8, 25, 25, 8)
                                ' The white arc spans 210 degrees from 205. The blue arc starts 5
                                ' degrees later and is 10 degrees shorter, so white shows at both
                                ' ends.
                                Case Enums.eCursorType.Rot
                                    pCurs.Width = 4
                                    tCursGraphic.DrawArc(pCurs, 3, 3, 23, 23, 205, 210)
                                    pCurs.Color = Color.Blue
                                    pCurs.Width = 3
                                    tCursGraphic.DrawArc(pCurs, 3, 3, 23, 23, 210, 200)

                                    ' The transform is reset so the angle text stays upright
                                    ' whatever the rotation. The white copy, one pixel down and
                                    ' right of the black one, acts as a shadow.
                                    tCursGraphic.ResetTransform()
                                    Using fCurs As New Font("Tahoma", 6, FontStyle.Bold)
                                        tCursGraphic.DrawString(RotateAngle.ToString, fCurs, Brushes.White, New RectangleF(2, 2, 28, 28), sf)
                                        tCursGraphic.DrawString(RotateAngle.ToString, fCurs, Brushes.Black, New RectangleF(1, 1, 28, 28), sf)
                                    End Using
                            End Select
                        End Using
                    End Using
                End Using
                ' A clone is passed to CreateCursor. An unmatched CurType still yields a cursor,
                ' made from the blank, fully transparent bitmap.
                Using bmpCurs As Bitmap = CType(tCurs.Clone, Bitmap)
                    Return CreateCursor(bmpCurs)
                End Using
            End Using
        End Using

    End Function

    ''' <summary>
    ''' Fills ptsRect with Rect's corners, ordered as RectToPoints gives them, then rotates them
    ''' about ptCenter. This relies on ptCenter already matching Rect. If the transform throws,
    ''' ptsRect keeps the unrotated corners.
    ''' </summary>
    Private Sub SetPoints()
        ptsRect = RectToPoints(Rect)
        Try
            Using mRot As New Matrix
                mRot.RotateAt(-1 * RotateAngle, ptCenter)
                mRot.TransformPoints(ptsRect)
            End Using
        Catch ex As StackOverflowException
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Returns the direction from Origin to XYPoint in whole degrees; 57.2957... is 180/π. Atan2
    ''' already yields -π to π, so the Mod leaves it unchanged. Because screen Y grows downward, a
    ''' point at (10,10) from the origin gives +45.
    ''' </summary>
    Private Shared Function getAngle(Origin As PointF, XYPoint As PointF) As Integer
        Try
            Dim tAng As Double = System.Math.Atan2(CDbl(XYPoint.Y - Origin.Y), CDbl(XYPoint.X - Origin.X))
            Return System.Math.Round(57.29577951308232 * (tAng Mod (2 * Math.PI)))
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Example: Rect 0,0,100,50 gives centre (50,25). The top-right corner (100,0) lies at
    ''' atan2(-25,50), about -26.57 degrees, which is stored as RotateCornerAngle -27.
    ''' </summary>
    Private Sub SetCenter()
        Try
            ptCenter = New PointF((_Rect.Left) + (_Rect.Width / 2), (_Rect.Top) + (_Rect.Height / 2))
            RotateCornerAngle = getAngle(ptCenter, New PointF(Rect.Right, Rect.Top))
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Order matters: SetPoints rotates about ptCenter, so the centre must be recomputed first.
    ''' </summary>
    Public Sub SetRect()
        SetCenter()
        SetPoints()
    End Sub

    ''' <summary>
    ''' Corners come back clockwise on screen: top-left, top-right, bottom-right, bottom-left.
    ''' </summary>
    Public Shared Function RectToPoints(ByVal rect As RectangleF) As PointF()
        Dim a As PointF = rect.Location
        Dim b As New PointF(rect.Right, rect.Top)
        Dim c As New PointF(rect.Right, rect.Bottom)
        Dim d As New PointF(rect.Left, rect.Bottom)

        Return New PointF() {a, b, c, d}
    End Function

    ''' <summary>
    ''' Measures the pointer's angle relative to the top-right corner, so a pointer exactly on that
    ''' corner gives 0. Example: corner angle -27 and a pointer straight above the centre at -90
    ''' gives -(-90 + 27) = 63.
    ''' </summary>
    Public Sub SetRotatingAngle(ByVal pt As PointF)
        RotateAngle = -1 * (getAngle(ptCenter, pt) - RotateCornerAngle)
    End Sub

    ''' <summary>
    ''' Moves the rectangle to X,Y and returns whether the position changed, for the caller's undo
    ''' handling. With Shift held, the move is locked to the axis of greater travel from
    ''' _BaseLocation.
    ''' </summary>
    Public Function RectXY(ByVal X As Single, ByVal Y As Single, Optional ByVal Shift As Boolean = False) As Boolean
        Dim dx, dy As Integer
        Dim AddToUndo As Boolean
        AddToUndo = False
        If Shift Then
            dx = System.Math.Abs(_BaseLocation.X - X)
            dy = System.Math.Abs(_BaseLocation.Y - Y)
            ' Example: _BaseLocation (10,10) and pointer (40,15) give dx 30 and dy 5, so only X
            ' changes and Y stays at Object_Y. If both distances are 0, Rect is not touched.
            If dx > dy AndAlso Not dx = 0 Then
                Rect = New RectangleF(X, Object_Y, _Rect.Width, _Rect.Height)
            ElseIf Not dy = 0 Then
                Rect = New RectangleF(Object_X, Y, _Rect.Width, _Rect.Height)
            End If
        Else
            ' Only the unconstrained move reports a change. The Shift branch always returns False.
            If _Rect.Y = Y = False Then AddToUndo = True
            If _Rect.X = X = False Then AddToUndo = True
            Rect = New RectangleF(X, Y, _Rect.Width, _Rect.Height)
        End If
        Return AddToUndo
    End Function

    ''' <summary>
    ''' Resizes while keeping the current top-left corner. It assigns through the Rect property
    ''' rather than the field, so that setter's work also runs here.
    ''' </summary>
    Public Sub RectWH(ByVal rWidth As Single, ByVal rHeight As Single)
        Rect = New RectangleF(_Rect.X, _Rect.Y, rWidth, rHeight)
    End Sub

    ''' <summary>
    ''' Combines this object's built image with the mask layer's image, adds any drop shadow, and
    ''' stores a copy in _AppliedMask. It returns False at once when no mask layer is set.
    ''' </summary>
    Public Function RefreshMask() As Boolean
        Dim _MaskBMP As Image = Nothing
        Dim _ToMaskBMP As Image = Nothing
        Dim isMasked As Boolean = False

        If _MaskLayer = "" Then
            Return False
        End If

        ' This image is fetched outside both Try blocks, so an exception here reaches the caller
        ' instead of the Debug output.
        _ToMaskBMP = FinalBuiltImage(False)
        Try
            Try

                If mduCodes.MainCanvas.GetLayerByID(MaskLayer) IsNot Nothing Then
                    ' The mask layer is rebuilt first, so the image taken from it reflects that
                    ' layer's current settings.
                    mduCodes.MainCanvas.GetLayerByID(MaskLayer).BuildImage(True)
                    _MaskBMP = mduCodes.MainCanvas.GetLayerByID(MaskLayer).FinalBuiltImage(False)
                End If

                If _MaskBMP IsNot Nothing Then
                    isMasked = True
                    Dim _unmasked As Image = _ToMaskBMP
                    ' Only Replace and Xor apply a mask. Any other MaskStyle leaves the image as
                    ' it was, yet still sets isMasked. In Xor mode the mask layer is also given
                    ' SkipBuild.
                    If MaskStyle = Drawing2D.CombineMode.Replace Then
                        _ToMaskBMP = SetMask(_ToMaskBMP, _MaskBMP)
                    ElseIf MaskStyle = Drawing2D.CombineMode.Xor Then
                        _ToMaskBMP = SetMaskR(_ToMaskBMP, _MaskBMP)
                        mduCodes.MainCanvas.GetLayerByID(MaskLayer).SkipBuild = True
                    End If
                    ' The unmasked image is disposed only when the mask call returned a different
                    ' object, so a returned original is not disposed while still in use.
                    If _ToMaskBMP IsNot _unmasked Then _unmasked.Dispose()
                End If


                ' The shadow is applied even when no mask image was found. Opacity is a percentage
                ' turned into alpha: 50 gives 127.5, which CInt rounds to 128.
                If _IsShadowEnabled Then
                    Dim temp As New Bitmap(_ToMaskBMP)
                    Call ext_ImageFilters.Filters(temp).DropShadow(
                            Color.FromArgb(CInt(_ShadowOpacity * 255 / 100), _ShadowColor),
                            New Point(_ShadowX, _ShadowY),
                            _BlurAmount)
                    _ToMaskBMP.Dispose()
                    _ToMaskBMP = temp.Clone

                    temp.Dispose()
                    temp = Nothing
                End If

                If _MaskBMP IsNot Nothing Then
                    _MaskBMP.Dispose()
                    _MaskBMP = Nothing
                End If

                If _ToMaskBMP IsNot Nothing Then
                    ' A copy goes to _AppliedMask, in place of the last one, so the working bitmap
                    ' can be disposed here.
                    If _AppliedMask IsNot Nothing Then _AppliedMask.Dispose()
                    _AppliedMask = _ToMaskBMP.Clone
                    _ToMaskBMP.Dispose()
                    _ToMaskBMP = Nothing
                End If

            Catch ex As Exception
                Debug.WriteLine(ex.Message)
            End Try
        Finally
            ' Runs on success and on failure. After a normal pass both locals are already Nothing,
            ' so this only frees images left behind when an exception cut the Try short.
            If _ToMaskBMP IsNot Nothing Then
                _ToMaskBMP.Dispose()
                _ToMaskBMP = Nothing
            End If
            If _MaskBMP IsNot Nothing Then
                _MaskBMP.Dispose()
                _MaskBMP = Nothing
            End If

        End Try ' ALWAYS called


        ' True means a mask image was found, even if a later step threw and _AppliedMask kept its
        ' previous content.
        Return isMasked
    End Function


    ''' <summary>
    ''' Builds a new rounded-rectangle path whose corner arcs have width and height Radius. Example:
    ''' BaseRect 0,0,100,50 with Radius 20 places the arc boxes at (0,0), (80,0), (80,30) and
    ''' (0,30). CloseFigure then joins them with straight edges.
    ''' </summary>
    Public Function GetPath(BaseRect As RectangleF) As GraphicsPath
        Dim _GPath As New GraphicsPath
        Dim rRect As New RectangleF
        With _GPath
            rRect = New RectangleF(BaseRect.Location, New SizeF(Radius * 1, Radius * 1))
            .AddArc(rRect, 180, 90)
            rRect.X = BaseRect.Right - (Radius * 1)
            .AddArc(rRect, 270, 90)
            rRect.Y = BaseRect.Bottom - (Radius * 1)
            .AddArc(rRect, 0, 90)
            rRect.X = BaseRect.Left
            .AddArc(rRect, 90, 90)
            .CloseFigure()
        End With
        Return _GPath
    End Function

    ''' <summary>
    ''' Appends a rounded rectangle to the caller's path and returns that same path. The radius is
    ''' raised to at least 2 in the field itself, so the change lasts beyond this call.
    ''' </summary>
    Public Function DrawArc(re As Rectangle, pa As GraphicsPath) As GraphicsPath
        If _Radius < 2 Then _Radius = 2
        Dim led As Integer = _Radius
        Dim ret As Integer = _Radius
        Dim rel As Integer = _Radius
        Dim rer As Integer = _Radius

        ' Top Left Corner    


        pa.AddArc(re.X, re.Y, led, led, 180, 90)

        ' Top Right Corner    
        pa.AddArc(re.Right - ret, re.Y, ret, ret, 270, 90)

        ' Bottom Right Corner    
        pa.AddArc(re.Right - rer, re.Bottom - rer, rer, rer, 0, 90)

        ' Bottom Left Corner    
        pa.AddArc(re.X, re.Bottom - rel, rel, rel, 90, 90)

        pa.CloseFigure()
        Return pa
    End Function

    ''' <summary>
    ''' RectangleF overload of the same shape. Corner sizes are still whole numbers because the
    ''' radius is copied into Integers.
    ''' </summary>
    Public Function DrawArc(re As RectangleF, pa As GraphicsPath) As GraphicsPath
        If _Radius < 2 Then _Radius = 2
        Dim led As Integer = _Radius
        Dim ret As Integer = _Radius
        Dim rel As Integer = _Radius
        Dim rer As Integer = _Radius

        ' Top Left Corner            
        pa.AddArc(re.X, re.Y, led, led, 180, 90)

        ' Top Right Corner            
        pa.AddArc(re.Right - ret, re.Y, ret, ret, 270, 90)

        ' Bottom Right Corner            
        pa.AddArc(re.Right - rer, re.Bottom - rer, rer, rer, 0, 90)

        ' Bottom Left Corner            
        pa.AddArc(re.X, re.Bottom - rel, rel, rel, 90, 90)

        pa.CloseFigure()
        Return pa
    End Function
    ''' <summary>
    ''' X of the object's top-left point after rotation about ptCenter by the same negative angle
    ''' SetPoints uses. DeltaY returns the Y of the same rotated point.
    ''' </summary>
    Public Function DeltaX() As Single
        Dim _DeltaX As Single
        Dim rotPoint As PointF
        rotPoint = VectorExtentions.Rotate(New PointF(Object_X, Object_Y), -1 * Me.RotateAngle, ptCenter)
        _DeltaX = rotPoint.X
        Return _DeltaX
    End Function

    Public Function DeltaY() As Single
        Dim _DeltaY As Single
        Dim rotPoint As PointF

        rotPoint = VectorExtentions.Rotate(New PointF(Object_X, Object_Y), -1 * Me.RotateAngle, ptCenter)

        _DeltaY = rotPoint.Y
        Return _DeltaY
    End Function

    ''' <summary>
    ''' Order is top-left, top-right, bottom-left, bottom-right, which is not the clockwise order of
    ''' RectToPoints. With no rotation, the points are returned without calling Rotate.
    ''' </summary>
    Public Function Corners() As List(Of PointF)
        Dim lst As New List(Of PointF)
        If _RotateAngle <> 0 Then
            With lst

                lst.Add(VectorExtentions.Rotate(New PointF(Object_X, Object_Y), -1 * Me.RotateAngle, ptCenter))
                lst.Add(VectorExtentions.Rotate(New PointF(Object_X + Me.ObjectWidth, Object_Y), -1 * Me.RotateAngle, ptCenter))
                lst.Add(VectorExtentions.Rotate(New PointF(Object_X, Object_Y + Me.ObjectHeight), -1 * Me.RotateAngle, ptCenter))
                lst.Add(VectorExtentions.Rotate(New PointF(Object_X + Me.ObjectWidth, Object_Y + Me.ObjectHeight), -1 * Me.RotateAngle, ptCenter))
            End With
        Else
            With lst

                lst.Add(New PointF(Object_X, Object_Y))
                lst.Add(New PointF(Object_X + Me.ObjectWidth, Object_Y))
                lst.Add(New PointF(Object_X, Object_Y + Me.ObjectHeight))
                lst.Add(New PointF(Object_X + Me.ObjectWidth, Object_Y + Me.ObjectHeight))
            End With
        End If

        Return lst
    End Function

    ''' <summary>
    ''' Width of the axis-aligned box around the rotated corners. Example: a 100 by 50 object turned
    ''' 90 degrees gives NewWidth 50 and NewHeight 100.
    ''' </summary>
    Function NewWidth() As Single
        Dim Xs(3) As Single
        Xs(0) = (Corners()(0).X)
        Xs(1) = (Corners()(1).X)
        Xs(2) = (Corners()(2).X)
        Xs(3) = (Corners()(3).X)
        Return Xs.Max - Xs.Min
    End Function

    Function NewHeight() As Single
        Dim Ys(3) As Single
        Ys(0) = (Corners()(0).Y)
        Ys(1) = (Corners()(1).Y)
        Ys(2) = (Corners()(2).Y)
        Ys(3) = (Corners()(3).Y)
        Return Ys.Max - Ys.Min
    End Function
    ''' <summary>
    ''' Left edge of that bounding box; MaxX, MinY and MaxY give the other edges the same way. Each
    ''' of these calls Corners four times, redoing every rotation on each call.
    ''' </summary>
    Function MinX() As Single
        Dim Xs(3) As Single
        Xs(0) = (Corners()(0).X)
        Xs(1) = (Corners()(1).X)
        Xs(2) = (Corners()(2).X)
        Xs(3) = (Corners()(3).X)
        Return Xs.Min
    End Function
    Function MaxX() As Single
        Dim Xs(3) As Single
        Xs(0) = (Corners()(0).X)
        Xs(1) = (Corners()(1).X)
        Xs(2) = (Corners()(2).X)
        Xs(3) = (Corners()(3).X)
        Return Xs.Max
    End Function
    Function MinY() As Single
        Dim Ys(3) As Single
        Ys(0) = (Corners()(0).Y)
        Ys(1) = (Corners()(1).Y)
        Ys(2) = (Corners()(2).Y)
        Ys(3) = (Corners()(3).Y)
        Return Ys.Min
    End Function
    Function MaxY() As Single
        Dim Ys(3) As Single
        Ys(0) = (Corners()(0).Y)
        Ys(1) = (Corners()(1).Y)
        Ys(2) = (Corners()(2).Y)
        Ys(3) = (Corners()(3).Y)
        Return Ys.Max
    End Function

    ''' <summary>
    ''' Progress callback for long image operations. DoEvents lets pending UI messages run, and any
    ''' handler that changes StopTransformation is seen in the value returned. PercentDone is not
    ''' read.
    ''' </summary>
    Public Shared Function CallBack(ByVal PercentDone As Double) As Boolean

        Application.DoEvents()
        Return StopTransformation

    End Function

End Class
