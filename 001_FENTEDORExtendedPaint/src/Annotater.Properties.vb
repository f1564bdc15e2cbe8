' Holds the editable state of one canvas layer (an image or text annotation) behind properties,
' and keeps the drawn result in step with that state. Most setters follow one pattern: compare
' with the stored value and set _Redraw on a difference, store the value, raise AnnotaterChanged
' with ChangeProperties unless IsLoading or the canvas's MakingChange is set, then call
' BuildImage(False) if _Redraw is set and the layer is not loading. Colors and the font are
' XmlIgnore and are paired with S-prefixed serial properties, whose setters write the backing
' fields directly with no event or rebuild. Text alignment and direction live in the shared
' StringFormat sf, so RTL handling mirrors Near and Far. AutoSize recomputes Rect from the text
' whenever text, font or spacing changes.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Xml.Serialization
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.ImageTools.BackgroundOperations
Imports TheArtOfDev.HtmlRenderer.WinForms
Imports FENTEDOR.ColorsV2
Imports QRCoder
Imports Svg

Partial Public Class Annotater
    ''' <summary>
    ''' Builds an image layer centred on startPoint. _IsLoading is raised first so the property
    ''' assignments below neither raise AnnotaterChanged nor rebuild, leaving exactly one BuildImage
    ''' at the end.
    ''' </summary>
    Sub New(ByVal img As Image, ByVal startPoint As Point, ByVal StartSize As Size)
        _IsLoading = True

        ' Rect still has zero width here, so the Text setter takes its Rect.Width = 0 branch even
        ' for an empty string. Setting Title afterwards matters because the Text setter copies the
        ' text into Title, and Title ignores the empty value anyway.
        Text = ""
        Title = "Image"
        ' The untouched source is kept as bytes in BaseImage, while BackgroundImage holds a copy
        ' resized to the starting size.
        BaseImage = _I_ByteFromImage(img)
        BackgroundImage = ResizeImage(img, StartSize)
        _ID = NewID()
        ' Places the top-left corner so that startPoint is the centre; "/" is floating division,
        ' so odd sizes give half pixels. Example: point (100, 80) with size 40x20 gives X = 80, Y
        ' = 70.
        Rect = New RectangleF(startPoint.X - StartSize.Width / 2, startPoint.Y - StartSize.Height / 2, StartSize.Width, StartSize.Height)
        ' Both alignments are Center by default, so text is centred in the rectangle until
        ' SetTextAlignment or Alignments changes it.
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub






    ' Handdled Item

    ' Rating




    Public _MyMatrix As Drawing2D.Matrix

    <Browsable(False)>
    Public Property Rect As RectangleF
        Get
            Return _Rect
        End Get
        Set(value As RectangleF)
            ' Every assignment to Rect passes through here, including the ones in AutoSize, so the
            ' centre is refreshed after each size change unless a resize drag is in progress.
            _Rect = value
            If _IsResizing = Enums.eResizing.None Then SetCenter()
        End Set
    End Property

    ''' <summary>
    ''' Read by the Rect setter: while this is anything other than None, SetCenter is skipped.
    ''' </summary>
    <Browsable(False)>
    Public Property IsResizing As Enums.eResizing
        Get
            Return _IsResizing
        End Get
        Set(value As Enums.eResizing)
            _IsResizing = value
        End Set
    End Property

    ''' <summary>
    ''' Changing the type only raises the change event and does not rebuild; AutoSize reads it and
    ''' does nothing unless it is Text.
    ''' </summary>
    Public Property AnnotaterType As Enums.ObjectModes
        Get
            Return _AnnotaterType
        End Get
        Set(value As Enums.ObjectModes)
            _AnnotaterType = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
        End Set
    End Property

    <Category("Background Options")>
    Public Property Radius As Integer
        Get
            Return _Radius
        End Get
        Set(value As Integer)
            If Not _Radius = value Then _Redraw = True
            _Radius = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property BaseSize As SizeF
        Get
            Return _BaseSize
        End Get
        Set(value As SizeF)
            _BaseSize = value
        End Set
    End Property

    <Category("Transformation Options")>
    Public Property RotateAngle As Integer
        Get
            Return _RotateAngle
        End Get
        Set(value As Integer)
            ' Wraps the angle into 0..359 before comparing. Example: 370 becomes 10, and -30
            ' becomes 360 - 30 = 330; -390 also gives 330 because 390 Mod 360 is 30.
            If value > 359 Then
                value = value Mod 360
            ElseIf value < 0 Then
                value = 360 - (0 - value) Mod 360
            End If
            If Not _RotateAngle = value Then _Redraw = True
            _RotateAngle = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' Used to replay a rotation: the old angle is written to the backing field without
    ''' notification, so the setter then compares the new angle against it, sets _Redraw on a
    ''' difference and rebuilds. Clearing _IsLoading here means the event and rebuild run even if
    ''' the layer was still marked as loading.
    ''' </summary>
    Public Sub RotateHistory(ByVal _ang As Integer, ByVal _new As Integer)
        _RotateAngle = _ang
        _IsLoading = False
        RotateAngle = _new
    End Sub

    Public Property ID As String
        Get
            Return _ID
        End Get
        Set(value As String)
            _ID = value
        End Set
    End Property

    <Category("Object Options")>
    Public Property Title As String
        Get
            Return _Title
        End Get
        Set(value As String)
            ' An empty title is ignored and the old one kept, yet the change event is still
            ' raised.
            If value <> "" Then _Title = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property IsLoading As Boolean
        Get
            Return _IsLoading
        End Get
        Set(value As Boolean)
            _IsLoading = value
        End Set
    End Property

    Public Property Index As Integer
        Get
            Return _Index
        End Get
        Set(value As Integer)
            _Index = value
        End Set
    End Property

    <XmlIgnore>
    <Category("Border Options")>
    Public Property BorderColor As Color
        Get
            Return _BorderColor
        End Get
        Set(value As Color)
            ' Color equality compares the ARGB value and the name, so a named color and the same
            ' ARGB built with FromArgb still count as a change.
            If _BorderColor <> value Then _Redraw = True
            _BorderColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("BorderColor")>
    <Browsable(False)>
    Public Property SBorderColor As Structures.SerialColor
        Get
            Dim col As New Structures.SerialColor(_BorderColor)
            Return col
        End Get
        Set(value As Structures.SerialColor)
            ' A name that maps to a known color is restored by name; anything else is rebuilt from
            ' its ARGB channels.
            If Color.FromName(value.Name).IsKnownColor Then
                _BorderColor = Color.FromName(value.Name)
            Else
                _BorderColor = Color.FromArgb(value.A, value.R, value.G, value.B)
            End If
        End Set
    End Property

    Public Property BorderType As Enums.eBorderType
        Get
            Return _BorderType
        End Get
        Set(value As Enums.eBorderType)
            If Not _BorderType = value Then _Redraw = True
            _BorderType = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Border Options")>
    Public Property BorderWidth As Integer
        Get
            Return _BorderWidth
        End Get
        Set(value As Integer)
            ' Negative widths are clamped to 0.
            If value < 0 Then value = 0
            If Not _BorderWidth = value Then _Redraw = True
            _BorderWidth = value
            ' The width also decides the border type: any width above zero forces Rectangle and
            ' zero forces None, overwriting whatever BorderType held. This is written to the
            ' field, so BorderType's own setter, event and rebuild do not run.
            If _BorderWidth > 0 Then
                _BorderType = Enums.eBorderType.Rectangle
            Else
                _BorderType = Enums.eBorderType.None
            End If
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Border Options")>
    Public Property BorderLine As DashStyle
        Get
            Return _BorderLine
        End Get
        Set(value As DashStyle)
            If Not _BorderLine = value Then _Redraw = True
            _BorderLine = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' Unlike most visual values this one is XmlIgnore and has no serial partner, so it is not
    ''' written to XML.
    ''' </summary>
    <XmlIgnore>
    Public Property BorderOpacity As Integer
        Get
            Return _BorderOpacity
        End Get
        Set(value As Integer)
            If Not _BorderOpacity = value Then _Redraw = True
            _BorderOpacity = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlIgnore>
    <Category("Text Options")>
    Public Property Font As Font
        Get
            Return _font
        End Get
        Set(value As Font)
            ' Reference comparison: assigning a new Font object equal to the current one still
            ' sets _Redraw.
            If _font IsNot value Then _Redraw = True
            _font = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            ' Resizing runs before the rebuild, and runs even while loading, so the rectangle
            ' matches the new font before anything is drawn.
            AutoSize(0)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("Font")>
    <Browsable(False)>
    Public Property Sfont As Structures.SerialFont
        Get
            Dim fnt As New Structures.SerialFont(_font)
            Return fnt
        End Get
        Set(value As Structures.SerialFont)
            ' A fresh Font is built from the stored name, size and style; no event or rebuild
            ' follows.
            _font = New Font(value.fName, value.fSize, value.fStyle)
        End Set
    End Property

    <XmlIgnore>
    <Category("Text Options")>
    Public Property TextColor As Color
        Get
            Return _TextColor
        End Get
        Set(value As Color)
            If _TextColor <> value Then _Redraw = True
            _TextColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("TextColor")>
    <Browsable(False)>
    Public Property STextColor As Structures.SerialColor
        Get
            Dim col As New Structures.SerialColor(_TextColor)
            Return col
        End Get
        Set(value As Structures.SerialColor)
            If Color.FromName(value.Name).IsKnownColor Then
                _TextColor = Color.FromName(value.Name)
            Else
                _TextColor = Color.FromArgb(value.A, value.R, value.G, value.B)
            End If
        End Set
    End Property

    <XmlIgnore>
    <Category("Text Options")>
    Public Property TextOutlineColor As Color
        Get
            Return _TextOutlineColor
        End Get
        Set(value As Color)
            If _TextOutlineColor <> value Then _Redraw = True
            _TextOutlineColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("TextOutlineColor")>
    <Browsable(False)>
    Public Property STextOutlineColor As Structures.SerialColor
        Get
            Dim col As New Structures.SerialColor(_TextOutlineColor)
            Return col
        End Get
        Set(value As Structures.SerialColor)
            If Color.FromName(value.Name).IsKnownColor Then
                _TextOutlineColor = Color.FromName(value.Name)
            Else
                _TextOutlineColor = Color.FromArgb(value.A, value.R, value.G, value.B)
            End If
        End Set
    End Property

    <Category("Text Options")>
    Public Property TextType As Enums.eTextType
        Get
            Return _TextType
        End Get
        Set(value As Enums.eTextType)
            If Not _TextType = value Then _Redraw = True
            _TextType = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property TextCharSpacing As Integer
        Get
            Return _TextCharSpacing
        End Get
        Set(value As Integer)
            If Not _TextCharSpacing = value Then _Redraw = True
            _TextCharSpacing = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            ' Spacing widens each line, so the rectangle is re-measured before rebuilding.
            AutoSize(0)
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' Reads and writes sf.Alignment as stored, with no RTL mirroring; SetTextAlignment and
    ''' Alignment() are the mirrored pair.
    ''' </summary>
    Public Property Alignments As StringAlignment
        Get
            Return sf.Alignment
        End Get
        Set(value As StringAlignment)
            If Not sf.Alignment = value Then _Redraw = True
            sf.Alignment = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' Takes the alignment as the user sees it and stores it in sf for the current direction. Under
    ''' RTL, Near and Far are swapped and Center is kept. Example: RTL with Near requested stores
    ''' Far, and Alignment() then reports Near again.
    ''' </summary>
    Public Sub SetTextAlignment(ByVal alg As StringAlignment)
        If IsRTL() Then
            If alg = StringAlignment.Near Then
                alg = StringAlignment.Far
            ElseIf alg = StringAlignment.Far Then
                alg = StringAlignment.Near
            End If
        End If
        If Not sf.Alignment = alg Then _Redraw = True
        sf.Alignment = alg
        If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
            RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
        End If
        ' The rebuild here runs unconditionally, even when nothing changed or the layer is
        ' loading.
        BuildImage(False)
    End Sub

    Public Property RTL As Boolean
        Get
            Return IsRTL()
        End Get
        Set(value As Boolean)
            If Not IsRTL() = value Then _Redraw = True
            ' SetTextRTL already rebuilds when not loading, before the event below is raised.
            SetTextRTL(value, True)
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Text Options")>
    Public Property Text As String
        Get
            Return _Text
        End Get
        Set(value As String)
            If _Text <> value Then _Redraw = True
            ' The Rect.Width = 0 case lets an unchanged value still run AutoSize, so a layer that
            ' has never been sized gets its first rectangle.
            If _Text <> value OrElse Rect.Width = 0 Then
                _Text = value
                AutoSize(0)
                ' Title follows the text with CRLF line breaks turned into spaces; an empty text
                ' leaves the old Title because that setter ignores "".
                Title = _Text.Replace(vbCrLf, " ")
                If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                    RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
                End If
                If _Redraw AndAlso Not IsLoading Then BuildImage(False)
            End If
        End Set
    End Property

    Public Property RtfText As String
        Get
            Return _RtfText
        End Get
        Set(value As String)
            If _RtfText <> value Then _Redraw = True
            ' As with Text, an unchanged value still sizes a zero-width rectangle.
            If _RtfText <> value OrElse Rect.Width = 0 Then
                _RtfText = value
                AutoSize(0)
                If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                    RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
                End If
                If _Redraw AndAlso Not IsLoading Then BuildImage(False)
            End If
            ' The value is stored again after the branch, so it lands in _RtfText whichever path
            ' was taken.
            _RtfText = value
        End Set
    End Property

    ''' <summary>
    ''' Sizes Rect to the text, keeping Rect.X and Rect.Y; the Rect setter then recentres. It only
    ''' acts for Text layers with non-empty _Text and _AutoResize set. _mMax, when not 0, fixes the
    ''' width the text is laid out in.
    ''' </summary>
    Public Sub AutoSize(Optional ByVal _mMax As Integer = 0)
        If AnnotaterType = Enums.ObjectModes.Text Then
            If _Text <> "" Then
                If _AutoResize Then
                    ' Fitted text keeps the rectangle's height and scales its width by the text's
                    ' aspect ratio, with 25% extra. Example: text measuring 200x50 in a rectangle
                    ' 100 high gives 200 * 100 / 50 = 400, stored as 500; with _mMax = 300 the
                    ' width becomes 375.
                    If _TextType = Enums.eTextType.Fitted Then
                        Using g As Graphics = mduCodes.MainCanvas.CreateGraphics()
                            Dim textWidth As Single = g.MeasureString(_Text, Font).Width
                            Dim textHeight As Single = g.MeasureString(_Text, Font).Height
                            Dim newWidth As Single = textWidth * Rect.Height / textHeight
                            If _mMax <> 0 Then newWidth = _mMax
                            Rect = New RectangleF(Rect.X, Rect.Y, newWidth * 1.25, Rect.Height)
                        End Using
                    ElseIf _TextType = Enums.eTextType.HTML Then
                        ' The small bitmap only supplies a Graphics to measure with; its size does
                        ' not limit the result.
                        Dim bmp As New Bitmap(50, 50)
                        Dim maxWidth As Integer = 500
                        ' The wrap width is the current rectangle width, capped at the canvas
                        ' image width when there is an image; a zero-width rectangle falls back to
                        ' 500.
                        If Rect.Width > 0 Then
                            If mduCodes.MainCanvas.Image IsNot Nothing Then
                                maxWidth = CInt(Math.Min(Rect.Width, CSng(mduCodes.MainCanvas.Image.Width)))
                            Else
                                maxWidth = CInt(Rect.Width)
                            End If
                        Else
                            maxWidth = 500
                        End If
                        Dim gr As Graphics = Graphics.FromImage(bmp)
                        gr.TextRenderingHint = System.Drawing.Text.TextRenderingHint.AntiAliasGridFit
                        ' Rich text is drawn as the plain text of its RTF in the layer's font
                        ' (PaintText), so that is what is measured, wrapped at the layout width.
                        Dim htmlSize As SizeF = gr.MeasureString(RichText(), Font, maxWidth)
                        ' Margins are added on all sides and 40 more pixels of height go on top of
                        ' the measured block.
                        Rect = New RectangleF(Rect.X, Rect.Y, htmlSize.Width + TextMargin.Left + TextMargin.Right, htmlSize.Height + TextMargin.Top + TextMargin.Bottom + 40)
                    Else
                        Using bmp As New Bitmap(512, 512)
                            Using gr As Graphics = Graphics.FromImage(bmp)
                                Dim textWidth As Single = gr.MeasureString(_Text, Font).Width
                                ' The drawing puts TextCharSpacing between the letters of each line.
                                textWidth += _TextCharSpacing * Math.Max(0, _Text.Replace(vbCr, "").Split(ControlChars.Lf).Max(Function(l) l.Length) - 1)
                                Dim textHeight As Single = gr.MeasureString(Text, Font).Height
                                ' With a fixed width, the height is re-measured with wrapping at
                                ' that width, so long text grows downward.
                                If _mMax <> 0 Then
                                    textWidth = _mMax
                                    textHeight = gr.MeasureString(Text, Font, _mMax).Height
                                End If
                                ' Only the first sizing of an unsized rectangle caps the width at
                                ' 512; later resizes keep textWidth + 10 uncapped.
                                If Rect.Width = 0 Then
                                    Rect = New RectangleF(Rect.X, Rect.Y, Math.Min(textWidth + 10, 512), textHeight)
                                Else
                                    Rect = New RectangleF(Rect.X, Rect.Y, textWidth + 10, textHeight)
                                End If
                            End Using
                        End Using
                    End If
                End If
            End If
        End If
    End Sub

    <Category("Text Options")>
    Public Property TextMargin As Padding
        Get
            Return _TextMargin
        End Get
        Set(value As Padding)
            If _TextMargin <> value Then _Redraw = True
            _TextMargin = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Text Options")>
    Public Property TextOpacity As Integer
        Get
            Return _TextOpacity
        End Get
        Set(value As Integer)
            ' Opacity is kept in 0..100; out-of-range input is clamped before the comparison, so
            ' clamping to the current value does not mark a redraw.
            If value < 0 Then
                value = 0
            ElseIf value > 100 Then
                value = 100
            End If
            If Not _TextOpacity = value Then _Redraw = True
            _TextOpacity = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Text Options")>
    Public Property TextOutline As Single
        Get
            Return _TextOutline
        End Get
        Set(value As Single)
            If Not _TextOutline = value Then _Redraw = True
            _TextOutline = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Text Options")>
    Public Property TextOutlineOpacity As Integer
        Get
            Return _TextOutlineOpacity
        End Get
        Set(value As Integer)
            If value < 0 Then
                value = 0
            ElseIf value > 100 Then
                value = 100
            End If
            If Not _TextOutlineOpacity = value Then _Redraw = True
            _TextOutlineOpacity = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <Category("Text Options")>
    Public Property TextOutlineLineJoin As LineJoin
        Get
            Return _TextOutlineLineJoin
        End Get
        Set(value As LineJoin)
            If Not _TextOutlineLineJoin = value Then _Redraw = True
            _TextOutlineLineJoin = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' FormatFlags is replaced outright, so turning RTL on or off clears any other flags set on sf.
    ''' With _Refresh, _Redraw is forced on whether or not the direction changed.
    ''' </summary>
    Public Sub SetTextRTL(ByVal rtl As Boolean, Optional ByVal _Refresh As Boolean = True)
        If rtl Then
            sf.FormatFlags = StringFormatFlags.DirectionRightToLeft
        Else
            sf.FormatFlags = 0
        End If
        If _Refresh Then
            _Redraw = True
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End If
    End Sub

    ''' <summary>
    ''' Returns the alignment as the user sees it by undoing the Near/Far swap that SetTextAlignment
    ''' applies under RTL; Center passes through unchanged.
    ''' </summary>
    Public Function Alignment() As StringAlignment
        If IsRTL() Then
            If sf.Alignment = StringAlignment.Far Then
                Return StringAlignment.Near
            ElseIf sf.Alignment = StringAlignment.Near Then
                Return StringAlignment.Far
            Else
                Return sf.Alignment
            End If
        Else
            Return sf.Alignment
        End If
    End Function

    Public Function IsRTL() As Boolean
        Return sf.FormatFlags.HasFlag(StringFormatFlags.DirectionRightToLeft)
    End Function

    <XmlIgnore>
    <Category("Background Options")>
    Public Property BackColor As Color
        Get
            Return _BackColor
        End Get
        Set(value As Color)
            ' Only RGB is compared, so a change in alpha or name alone does not mark a redraw,
            ' although the value is still stored and the event still raised.
            If Not SameColors(_BackColor, value) Then _Redraw = True
            _BackColor = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlElement("BackColor")>
    <Browsable(False)>
    Public Property SBackColor As Structures.SerialColor
        Get
            Dim col As New Structures.SerialColor(_BackColor)
            Return col
        End Get
        Set(value As Structures.SerialColor)
            ' Same restore rule as the other serial colors: known names by name, otherwise from
            ' ARGB.
            If Color.FromName(value.Name).IsKnownColor Then
                _BackColor = Color.FromName(value.Name)
            Else
                _BackColor = Color.FromArgb(value.A, value.R, value.G, value.B)
            End If
        End Set
    End Property

    <Category("Background Options")>
    Public Property BackOpacity As Integer
        Get
            Return _backOpacity
        End Get
        Set(value As Integer)
            ' Clamped to 0..100 like the other opacity values.
            If value < 0 Then
                value = 0
            ElseIf value > 100 Then
                value = 100
            End If
            If Not _backOpacity = value Then _Redraw = True
            _backOpacity = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    ''' <summary>
    ''' Treats two colors as equal when their red, green and blue match, ignoring alpha. Example: a
    ''' color with alpha 128 and one with alpha 255 but the same RGB count as the same.
    ''' </summary>
    Private Function SameColors(ByVal _colorA As Color, ByVal _colorB As Color) As Boolean
        If _colorA.R = _colorB.R AndAlso _colorA.G = _colorB.G AndAlso _colorA.B = _colorB.B Then
            Return True
        Else
            Return False
        End If
    End Function

    Public Property BaseImage As Byte()
        Get
            Return _BaseImage
        End Get
        Set(value As Byte())
            ' Replacing the source bytes only notifies; it sets no _Redraw and does not rebuild.
            _BaseImage = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
        End Set
    End Property

    Public Property GrayScale As Boolean
        Get
            Return _GrayScale
        End Get
        Set(value As Boolean)
            If Not _GrayScale = value Then _Redraw = True
            _GrayScale = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    Public Property ImageOpacity As Single
        Get
            Return _ImageOpacity
        End Get
        Set(value As Single)
            ' No range check is applied here, unlike the integer opacity properties.
            If Not _ImageOpacity = value Then _Redraw = True
            _ImageOpacity = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

    <XmlIgnore>
    <Category("Background Options")>
    Public Property BackgroundImage As Bitmap
        Get
            Return _backgroundImage
        End Get
        Set(value As Bitmap)
            ' Reference comparison: assigning a different Bitmap object always marks a redraw,
            ' even if its pixels match.
            If _backgroundImage IsNot value Then _Redraw = True
            _backgroundImage = value
            If Not IsLoading AndAlso Not mduCodes.MainCanvas.MakingChange Then
                RaiseEvent AnnotaterChanged(Enums.ActionTypes.ChangeProperties, Nothing, Nothing)
            End If
            If _Redraw AndAlso Not IsLoading Then BuildImage(False)
        End Set
    End Property

End Class
