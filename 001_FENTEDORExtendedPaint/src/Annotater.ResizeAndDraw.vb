' Resizes, repositions and renders an image annotation on the main canvas, including its drop
' shadow and its optional masking by another layer. Resize maps the pointer into the annotation's
' unrotated frame and reshapes Rect for the handle being dragged. TranslateRect then realigns Rect
' with the rotation centre. DrawIt picks a source image, applies masks and shadows and paints it
' rotated about ptCenter; PrepareShadowImage and FinalBuiltImage supply it with the shadow bitmap
' and full-canvas layer images. CropBitmap and NewTrim trim away fully transparent borders.
Imports Svg
Imports System.Drawing.Imaging
Imports System.Drawing.Drawing2D
Imports FENTEDOR.ImageTools
Imports FENTEDOR.Colors
Imports System.IO
Imports System.Xml.Serialization
Imports FENTEDOR.BaseTools
Imports DevExpress.XtraGrid.Columns


Partial Public Class Annotater


    ''' <summary>
    ''' Applies a handle drag to Rect. The result depends on which handle _IsResizing names and on
    ''' whether the aspect ratio is locked by _KeepRatio or a held Ctrl key. It always raises
    ''' SizeChanged, even for eResizing.None.
    ''' </summary>
    Public Sub Resize(pt As PointF)

        Dim points() As PointF = {pt}
        ' The annotation is drawn rotated by -RotateAngle about ptCenter, so rotating the pointer
        ' by +RotateAngle about the same point puts it in Rect's unrotated coordinates.
        Using mx As New Matrix
            If RotateAngle <> 0 Then
                mx.RotateAt(RotateAngle, Me.ptCenter)
                mx.TransformPoints(points)
            End If

        End Using
        ' Kept so that a drag which would collapse or invert the box can be undone at the end.
        Dim tmpRect As RectangleF = Me.Rect
        Select Case _IsResizing
            Case eResizing.Both

                ' Bottom-right handle: the top-left corner stays fixed, and the move is ignored
                ' unless the pointer is more than 1 unit right of the left edge and below the top
                ' edge.
                If points(0).X - Me.Rect.X > 1 AndAlso points(0).Y - Me.Rect.Y > 0 Then
                    If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                        Dim W As Single = Me.Rect.Width
                        Dim H As Single = Me.Rect.Height
                        Dim FW As Single = points(0).X - Me.Rect.X
                        Dim FH As Single = points(0).Y - Me.Rect.Y
                        ' With the ratio locked, the larger of the proposed width and height wins
                        ' and the other follows. Example: Rect (10,10,100,50) and pointer (130,50)
                        ' give FW 120 and FH 40, so the width is 120, the height is 120*50/100 =
                        ' 60, and the new Rect is (10,10,120,60).
                        If FW >= FH Then
                            Dim _FW As Single = points(0).X - Me.Rect.X
                            Dim _FH As Single = _FW * H / W
                            Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, points(0).X - Me.Rect.X, _FH)
                        Else
                            Dim _FH As Single = points(0).Y - Me.Rect.Y
                            Dim _FW As Single = _FH * W / H
                            Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, _FW, points(0).Y - Me.Rect.Y)
                        End If
                    Else

                        Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, points(0).X - Me.Rect.X, points(0).Y - Me.Rect.Y)

                    End If
                End If
            Case eResizing.BothBL
                ' Bottom-left handle: the top-right corner is the anchor, so the width grows as
                ' the pointer moves left of the left edge.
                If Me.Rect.Right - points(0).X > 1 AndAlso points(0).Y - Me.Rect.Y > 0 Then
                    If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                        Dim pt1 = New Point(Me.Rect.Right, Me.Rect.Top)
                        Dim W As Single = Me.Rect.Width
                        Dim H As Single = Me.Rect.Height
                        Dim FW As Single = Me.Rect.Width + (Me.Rect.X - points(0).X)
                        Dim FH As Single = points(0).Y - Me.Rect.Y
                        ' Example: Rect (100,0,50,40) and pointer (80,60) give FW 50+20 = 70 and
                        ' FH 60, so _FH = 70*40/50 = 56 and the new Rect is (80,0,70,56), still
                        ' ending at x = 150.
                        If FW >= FH Then
                            Dim _FW As Single = FW
                            Dim _FH As Single = _FW * H / W
                            Me.Rect = New RectangleF(Me.Rect.Right - _FW, Me.Rect.Y, _FW, _FH)
                        Else
                            Dim _FH As Single = FH
                            Dim _FW As Single = _FH * W / H
                            Me.Rect = New RectangleF(Me.Rect.Right - _FW, Me.Rect.Y, _FW, _FH)
                        End If
                    Else
                        ' Both branches give a width of Right minus pointer X, so the right edge
                        ' stays put while the top edge is kept.
                        If points(0).X < Me.Rect.X Then
                            Me.Rect = New RectangleF(points(0).X, Me.Rect.Y, Me.Rect.Width + (Me.Rect.X - points(0).X), points(0).Y - Me.Rect.Y)
                        Else
                            Me.Rect = New RectangleF(points(0).X, Me.Rect.Y, Me.Rect.Width - (points(0).X - Me.Rect.X), points(0).Y - Me.Rect.Y)
                        End If

                    End If
                End If
            Case eResizing.BothTL
                ' Top-left handle: the bottom-right corner is the anchor. Unlike the bottom
                ' handles, there is no pre-check here, so only the check after the Select stops an
                ' inverted box.
                If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                    ' The anchor is built as an integer Point, so it is rounded to whole pixels
                    ' before the new Rect is laid out from it.
                    Dim pt1 = New Point(Me.Rect.Right, Me.Rect.Bottom)
                    Dim W As Single = Me.Rect.Width
                    Dim H As Single = Me.Rect.Height
                    Dim FW As Single = Me.Rect.Width + (Me.Rect.X - points(0).X)
                    Dim FH As Single = Me.Rect.Height + (Me.Rect.Y - points(0).Y)
                    If FW >= FH Then
                        Dim _FW As Single = FW
                        Dim _FH As Single = _FW * H / W
                        Me.Rect = New RectangleF(pt1.X - _FW, pt1.Y - _FH, _FW, _FH)
                    Else
                        Dim _FH As Single = FH
                        Dim _FW As Single = _FH * W / H
                        Me.Rect = New RectangleF(pt1.X - _FW, pt1.Y - _FH, _FW, _FH)
                    End If
                Else
                    ' Every branch below yields (pointer X, pointer Y, Right - X, Bottom - Y),
                    ' which moves the top-left corner while the bottom-right stays fixed.
                    If points(0).X < Me.Rect.X Then
                        If points(0).Y < Me.Rect.Y Then
                            Me.Rect = New RectangleF(points(0).X, points(0).Y, Me.Rect.Width + (Me.Rect.X - points(0).X), Me.Rect.Height + (Me.Rect.Y - points(0).Y))
                        Else
                            Me.Rect = New RectangleF(points(0).X, points(0).Y, Me.Rect.Width + (Me.Rect.X - points(0).X), Me.Rect.Height - (points(0).Y - Me.Rect.Y))
                        End If
                    Else
                        If points(0).Y < Me.Rect.Y Then
                            Me.Rect = New RectangleF(points(0).X, points(0).Y, Me.Rect.Width + (Me.Rect.X - points(0).X), Me.Rect.Height + (Me.Rect.Y - points(0).Y))
                        Else
                            Me.Rect = New RectangleF(points(0).X, points(0).Y, Me.Rect.Width + (Me.Rect.X - points(0).X), Me.Rect.Height - (points(0).Y - Me.Rect.Y))
                        End If

                    End If

                End If

            Case eResizing.HorzL

                ' Left edge: the right edge stays fixed. With the ratio locked, the height is
                ' scaled by the new width over the old width, and the top stays where it was.
                If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                    Dim W As Single = Me.Rect.Width
                    Dim H As Single = Me.Rect.Height
                    Dim FW As Single = Me.Rect.Width - (points(0).X - Me.Rect.X)

                    Dim FH As Single = FW * H / W
                    Me.Rect = New RectangleF(points(0).X, Me.Rect.Y, Me.Rect.Width - (points(0).X - Me.Rect.X), FH)
                Else
                    Me.Rect = New RectangleF(points(0).X, Me.Rect.Y, Me.Rect.Width - (points(0).X - Me.Rect.X), Me.Rect.Height)
                End If

            Case eResizing.VertT


                ' Top edge: the bottom stays fixed, and with the ratio locked the width follows FH
                ' * W / H from the left edge.
                If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                    Dim W As Single = Me.Rect.Width
                    Dim H As Single = Me.Rect.Height
                    Dim FH As Single = Me.Rect.Height - (points(0).Y - Me.Rect.Y)
                    Dim FW As Single = FH * W / H
                    Me.Rect = New RectangleF(Me.Rect.X, points(0).Y, FW, FH)
                Else
                    Me.Rect = New RectangleF(Me.Rect.X, points(0).Y, Me.Rect.Width, Me.Rect.Height - (points(0).Y - Me.Rect.Y))

                End If
            Case eResizing.Horz
                ' Right edge: the same guard as the corner handle applies, so a pointer above the
                ' top edge is ignored even though only the width changes.
                If points(0).X - Me.Rect.X > 1 AndAlso points(0).Y - Me.Rect.Y > 0 Then
                    If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then
                        Dim W As Single = Me.Rect.Width
                        Dim H As Single = Me.Rect.Height
                        Dim FW As Single = points(0).X - Me.Rect.X
                        Dim FH As Single = FW * H / W
                        Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, points(0).X - Me.Rect.X, FH)

                    Else
                        Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, points(0).X - Me.Rect.X, Me.Rect.Height)
                    End If
                End If

            Case eResizing.Vert
                ' Bottom edge: it uses the same two-axis guard, and with the ratio locked the
                ' width is scaled from the left edge.
                If points(0).X - Me.Rect.X > 1 AndAlso points(0).Y - Me.Rect.Y > 0 Then


                    If _KeepRatio Or My.Computer.Keyboard.CtrlKeyDown Then

                        Dim W As Single = Me.Rect.Width
                        Dim H As Single = Me.Rect.Height
                        Dim FH As Single = points(0).Y - Me.Rect.Y
                        Dim FW As Single = FH * W / H
                        Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, FW, points(0).Y - Me.Rect.Y)

                    Else
                        Me.Rect = New RectangleF(Me.Rect.X, Me.Rect.Y, Me.Rect.Width, points(0).Y - Me.Rect.Y)


                    End If
                End If
            Case eResizing.None

        End Select
        ' A zero or negative size puts the earlier Rect back, so dragging a handle past the
        ' opposite edge stops the box instead of flipping it.
        If _Rect.Width <= 0 OrElse _Rect.Height <= 0 Then Me.Rect = tmpRect
        RaiseEvent SizeChanged(Me.Rect)
    End Sub
    ''' <summary>
    ''' After Rect has changed, its centre no longer matches ptCenter. This method finds where that
    ''' centre appears on screen, using the same -RotateAngle rotation about ptCenter that drawing
    ''' uses. It then shifts Rect by that offset, so the visible box stays in place. When
    ''' RotateAngle is 0 or the centres already coincide, the offset is zero.
    ''' </summary>
    Public Sub TranslateRect()
        Dim p = New PointF(Me.Rect.Left + Me.Rect.Width / 2, Me.Rect.Top + Me.Rect.Height / 2)
        Dim ptx() As PointF = {p}
        Using mx As New Matrix

            mx.RotateAt(-Me.RotateAngle, ptCenter)
            mx.TransformPoints(ptx)

        End Using
        Dim dl() As PointF = {New PointF(ptx(0).X - p.X, ptx(0).Y - p.Y)}
        ' The False argument is passed as it stands to RectXY; BaseLocation is then taken from the
        ' moved Rect.
        RectXY(_Rect.X + dl(0).X, _Rect.Y + dl(0).Y, False)

        BaseLocation = Me.Rect.Location

    End Sub

    ''' <summary>
    ''' Draws the built image stretched into Rect and rotated about ptCenter, clipped to maskPath
    ''' only while a mask is active. The transform is reset afterwards, but the clip stays on g.
    ''' </summary>
    Public Sub DrawItT(ByRef g As System.Drawing.Graphics, maskPath As System.Drawing.Drawing2D.GraphicsPath)
        If BuiltImage Is Nothing OrElse _skipBuild Then Exit Sub
        Using mx As New Matrix
            mx.RotateAt(-Me.RotateAngle, Me.ptCenter)
            g.Transform = mx
            If IsMaskActive Then
                g.SetClip(maskPath)
            Else
                g.ResetClip()
            End If
            g.DrawImage(_builtImage, Rect.X, Rect.Y, Rect.Width, Rect.Height)
            g.ResetTransform()
        End Using
    End Sub


    ''' <summary>
    ''' Rebuilds _shImage from ProxyImage in the shadow colour. The result is a bitmap
    ''' ObjectWidth+ShadowX wide and ObjectHeight+ShadowY high, rotated about its own centre and
    ''' then blurred by BlurAmount. DrawIt calls it on every unmasked draw with the shadow on.
    ''' </summary>
    Public Sub PrepareShadowImage()

        ' While loading, the previous shadow is left untouched.
        If _IsLoading Then Exit Sub
        If _shImage IsNot Nothing Then
            _shImage.Dispose()
            _shImage = Nothing
        End If
        _shImage = New Bitmap(CInt(ObjectWidth + ShadowX), CInt(ObjectHeight + ShadowY))


        Dim base As Image
        base = Overlay(ProxyImage, _ShadowColor)

        ' If Overlay returns nothing, _shImage stays the new empty bitmap, so a transparent shadow
        ' is drawn.
        If base Is Nothing Then Exit Sub
        Using g As Graphics = Graphics.FromImage(_shImage)
            g.DrawImage(base, New PointF(0, 0))

            base.Dispose()
            base = Nothing
        End Using

        Dim uncoloured As Bitmap = _shImage
        ' The old bitmap is kept until the recoloured copy exists, because doRecolorImage reads
        ' from it. For the alpha, ShadowOpacity 50 gives 127.5, which VB rounds to 128 when it
        ' converts to Integer.
        _shImage = doRecolorImage(_shImage, Color.Black, Color.FromArgb((Me.ShadowOpacity / 100) * 255, _ShadowColor))
        uncoloured.Dispose()


        Using TmpImage As New Bitmap(_shImage.Width, _shImage.Height)

            Dim cm As New ColorMatrix
            ' Matrix33 scales each pixel's alpha, so opacity is applied a second time here on top
            ' of the alpha passed to doRecolorImage.
            cm.Matrix33 = ShadowOpacity / 100


            Using ia As New ImageAttributes

                ia.SetColorMatrix(cm, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
                Dim gs As Graphics = Graphics.FromImage(TmpImage)

                If RotateAngle <> 0 Then
                    Dim matrix As New Matrix()

                    ' The rotation is about the bitmap's own centre and uses the same sign as the
                    ' object drawing, so the shadow leans the same way as the object.
                    matrix.RotateAt(-RotateAngle, New PointF(_shImage.Width / 2.0F,
                                             _shImage.Height / 2.0F))
                    gs.Transform = matrix
                    matrix.Dispose()
                End If

                gs.DrawImage(_shImage, New Rectangle(0, 0, _shImage.Width, _shImage.Height), 0, 0, _shImage.Width, _shImage.Height, GraphicsUnit.Pixel, ia)
                gs.Dispose()


                _shImage.Dispose()
                ' A clone is needed because TmpImage is disposed when its Using block ends.
                _shImage = TmpImage.Clone
            End Using
        End Using

        ext_ImageFilters.Filters(_shImage).GausianBlur(BlurAmount)
    End Sub

    ''' <summary>
    ''' Builds the shadow in a bitmap twice the object's size, drawing the overlaid image offset by
    ''' half its own width and height. The recolouring, opacity, rotation and blur steps are the
    ''' same as in PrepareShadowImage.
    ''' </summary>
    Public Sub PrepareShadowImageOld()

        If _IsLoading Then Exit Sub
        If _shImage IsNot Nothing Then
            _shImage.Dispose()
            _shImage = Nothing
        End If
        _shImage = New Bitmap(CInt(ObjectWidth * 2), CInt(ObjectHeight * 2))


        Dim base As Image
        base = Overlay(ProxyImage, _ShadowColor)

        If base Is Nothing Then Exit Sub
        Using g As Graphics = Graphics.FromImage(_shImage)
            g.DrawImage(base, New PointF(base.Width / 2, base.Height / 2))

            base.Dispose()
            base = Nothing
        End Using

        _shImage = doRecolorImage(_shImage, Color.Black, Color.FromArgb((Me.ShadowOpacity / 100) * 255, _ShadowColor))


        Using TmpImage As New Bitmap(_shImage.Width, _shImage.Height)

            Dim cm As New ColorMatrix
            cm.Matrix33 = ShadowOpacity / 100


            Using ia As New ImageAttributes

                ia.SetColorMatrix(cm, ColorMatrixFlag.Default, ColorAdjustType.Bitmap)
                Dim gs As Graphics = Graphics.FromImage(TmpImage)

                If RotateAngle <> 0 Then
                    Dim matrix As New Matrix()

                    matrix.RotateAt(-RotateAngle, New PointF(_shImage.Width / 2.0F,
                                             _shImage.Height / 2.0F))
                    gs.Transform = matrix
                End If

                gs.DrawImage(_shImage, New Rectangle(0, 0, _shImage.Width, _shImage.Height), 0, 0, _shImage.Width, _shImage.Height, GraphicsUnit.Pixel, ia)


                _shImage = TmpImage.Clone
            End Using
        End Using

        ext_ImageFilters.Filters(_shImage).GausianBlur(BlurAmount)
    End Sub

    ''' <summary>
    ''' Not serialised. It holds the last masked, shadowed image that DrawIt painted, and is Nothing
    ''' after an unmasked draw.
    ''' </summary>
    <XmlIgnore()>
    Public ReadOnly Property AppliedMask As Image

        Get
            Return _AppliedMask
        End Get

    End Property

''' <summary>
''' Re-encodes the image as PNG with the given Quality encoder parameter and returns a decoded copy.
''' A null input returns Nothing, and any failure shows an error box and also returns Nothing.
''' </summary>
Public Shared Function CompressImage(inputImage As Image, quality As Long) As Image
    Try

        ' Save the input image to a memory stream to perform compression
        If inputImage Is Nothing Then
            Return Nothing
        End If
                Using memoryStream As New MemoryStream()
                    ' Create an encoder parameter to set the compression quality
                    Dim encoderParam As New EncoderParameter(Encoder.Quality, quality)

                    ' Get the PNG codec info
                    Dim encoderInfo = GetEncoder(ImageFormat.Png)

                    ' Create an encoder parameters object
                    Dim encoderParams = New EncoderParameters(1)
                    encoderParams.Param(0) = encoderParam

                    inputImage.Save(memoryStream, encoderInfo, encoderParams)

                    ' Load the compressed image from the start of the memory stream, copied so it
                    ' outlives the stream
                    memoryStream.Position = 0
                    Using compressed As Image = Image.FromStream(memoryStream)
                        Return New Bitmap(compressed)
                    End Using
                End Using

    Catch ex As Exception
        MessageBox.Show("Error compressing image: " & ex.Message, "Error", MessageBoxButtons.OK, MessageBoxIcon.Error)
        Return Nothing ' Return Nothing to indicate failure
    End Try
End Function

Private Shared Function GetEncoder(format As ImageFormat) As ImageCodecInfo
    ' The codec is matched on the format's Guid. FirstOrDefault gives Nothing when no installed
    ' codec matches.
    Return ImageCodecInfo.GetImageDecoders().FirstOrDefault(Function(codec) codec.FormatID = format.Guid)
End Function
    ''' <summary>
    ''' Paints the annotation onto g in one of two ways. With an active mask and opt = 100, it draws
    ''' a full-canvas masked image at the origin. Otherwise it draws a shadow and then the image,
    ''' stretched into Rect and rotated about ptCenter. Exceptions are only written to the debug
    ''' output.
    ''' </summary>
    Public Sub DrawIt(ByRef g As System.Drawing.Graphics, Optional opt As Integer = 100)
        Try


            If BuiltImage Is Nothing OrElse _skipBuild Then Exit Sub

            ' The hit polygon in _MyRegion is rebuilt from ptsRect before any early exit, so it
            ' stays current even when nothing is painted.
            SetPoints()
            _MyRegion = New System.Drawing.Drawing2D.GraphicsPath()
            _MyRegion.AddPolygon(ptsRect)
            ' A layer that another annotation uses as an Xor mask is not painted itself; its image
            ' only takes part through that annotation's mask.
            If IsUsedAsMask AndAlso MaskStyle = CombineMode.Xor Then
                Exit Sub

            End If
            Using mx As New Matrix
                If IsMaskActive AndAlso opt = 100 Then
                    Dim msk As Image = Nothing
                    If Not SaveMode Then
                        ' In save mode the source is FinalBuiltImage(False), which is canvas-sized
                        ' with the layer already placed at Rect and rotated. That is why msk is
                        ' drawn at (0,0) with no transform below.
                        msk = ProxyImageFinal.Clone
                    Else
                        msk = FinalBuiltImage(False)
                    End If

                    ' Comparisons run left to right, so this reads as (MaskLayer = "") <> True,
                    ' meaning a mask layer ID is set.
                    If MaskLayer = "" <> True Then
                        If mduCodes.MainCanvas.GetLayerByID(MaskLayer) IsNot Nothing Then
                            Using MyMask As Image = mduCodes.MainCanvas.GetLayerByID(MaskLayer).FinalBuiltImage(False)
                                If MyMask IsNot Nothing Then
                                    Dim unmasked As Image = msk
                                    If MaskStyle = CombineMode.Replace Then
                                        msk = SetMask(msk, MyMask)
                                    ElseIf MaskStyle = CombineMode.Xor Then
                                        msk = SetMaskR(msk, MyMask)
                                    End If
                                    ' SetMask and SetMaskR may return a new image; the unmasked
                                    ' one is disposed only in that case, so an image still in use
                                    ' is never disposed.
                                    If msk IsNot unmasked Then unmasked.Dispose()
                                End If
                            End Using
                        End If

                    End If

                    ' The drop shadow is skipped while the mouse button is down on the canvas. The
                    ' alpha is _ShadowOpacity*255/100, so 40 gives 102.
                    If _IsShadowEnabled AndAlso mduCodes.MainCanvas.IsMouseDown = False Then

                        Using bd As New Bitmap(msk)

                            ext_ImageFilters.Filters(bd).DropShadow(Color.FromArgb(_ShadowOpacity * 255 / 100, _ShadowColor), New Point(_ShadowX, _ShadowY), _BlurAmount)
                            msk.Dispose()
                            ' bd is disposed at End Using, so a clone replaces msk.
                            msk = bd.Clone
                        End Using
                    End If

                    g.DrawImage(msk, 0, 0)

                    If _Mask IsNot Nothing Then
                        _Mask.Dispose()
                        _Mask = Nothing
                    End If
                    ' Keeps a copy for the AppliedMask property, in place of the last one; msk
                    ' itself is released next.
                    If _AppliedMask IsNot Nothing Then _AppliedMask.Dispose()
                    _AppliedMask = msk.Clone
                    msk.Dispose()
                    msk = Nothing


                Else


                    ' An unmasked draw has no masked result, so the previous AppliedMask is
                    ' released.
                    If _AppliedMask IsNot Nothing Then _AppliedMask.Dispose()
                    _AppliedMask = Nothing

                    If SaveMode Then
                        mBuiltImage = BuiltImage.Clone
                    Else

                        ' ProxyImage is used while a handle is being dragged and whenever opt is
                        ' not 100; BuiltImage is used otherwise and always in save mode.
                        If Not IsResizing = eResizing.None Then
                            mBuiltImage = ProxyImage.Clone
                        Else
                            If opt <> 100 Then
                                mBuiltImage = ProxyImage.Clone
                            Else
                                mBuiltImage = BuiltImage.Clone
                            End If
                        End If

                    End If
                    ' The shadow is rebuilt on each draw and drawn before the rotation is set,
                    ' because _shImage is already rotated. It is placed at Rect offset by ShadowX
                    ' and ShadowY, at its own pixel size.
                    If IsShadowEnabled AndAlso (mduCodes.MainCanvas.IsMouseDown = False OrElse mduCodes.MainCanvas.CurrentAnnotator Is Nothing) Then
                        PrepareShadowImage()

                        g.DrawImage(_shImage, New RectangleF(Rect.X + ShadowX, Rect.Y + ShadowY, _shImage.Width, _shImage.Height), New Rectangle(0, 0, Me._shImage.Width, Me._shImage.Height), GraphicsUnit.Pixel)

                    End If


                    mx.RotateAt(-Me.RotateAngle, Me.ptCenter)
                    g.Transform = mx

                    If Me.CustomSelected = True Then g.DrawRectangle(New Pen(Color.Red, 2), Me.Rect.X, Me.Rect.Y, Me.Rect.Width, Me.Rect.Height)
                    If opt <> 100 Then
                        ' The Single fields of Rect are converted to Integer here, so the image
                        ' lands on whole pixels, unlike the fractional Rect used when opt is 100.
                        g.DrawImage(mBuiltImage, New Rectangle(Rect.X, Rect.Y, Rect.Width, Rect.Height), New Rectangle(0, 0, mBuiltImage.Width, mBuiltImage.Height), GraphicsUnit.Pixel)
                    Else
                        g.DrawImage(mBuiltImage, Rect.X, Rect.Y, Rect.Width, Rect.Height)
                    End If
                    mBuiltImage.Dispose()
                    mBuiltImage = Nothing
                    g.ResetTransform()
                End If
            End Using
        Catch ex As Exception
            Debug.WriteLine(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Crops to the bounding box of pixels that are not exactly ARGB (0,0,0,0), using four scans:
    ''' first and last column, then first and last row. A pixel with alpha 0 but nonzero colour
    ''' still counts as content. Example: content in columns 3 to 7 gives a width of 7 - 3 + 1 = 5.
    ''' </summary>
    Public Function CropBitmap(ByVal original As Bitmap) As Bitmap
        Dim startX As Integer = -1
        Dim endX As Integer = -1
        Dim startY As Integer = -1
        Dim endY As Integer = -1

        ' Find the starting X coordinate
        For x As Integer = 0 To original.Width - 1
            For y As Integer = 0 To original.Height - 1
                Dim pixelColor As Color = original.GetPixel(x, y)
                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    startX = x
                    Exit For
                End If
            Next
            If startX <> -1 Then
                Exit For
            End If
        Next

        ' Find the ending X coordinate
        For x As Integer = original.Width - 1 To 0 Step -1
            For y As Integer = 0 To original.Height - 1
                Dim pixelColor As Color = original.GetPixel(x, y)
                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    endX = x
                    Exit For
                End If
            Next
            If endX <> -1 Then
                Exit For
            End If
        Next

        ' Find the starting Y coordinate
        For y As Integer = 0 To original.Height - 1
            For x As Integer = 0 To original.Width - 1
                Dim pixelColor As Color = original.GetPixel(x, y)
                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    startY = y
                    Exit For
                End If
            Next
            If startY <> -1 Then
                Exit For
            End If
        Next

        ' Find the ending Y coordinate
        For y As Integer = original.Height - 1 To 0 Step -1
            For x As Integer = original.Width - 1 To 0 Step -1
                Dim pixelColor As Color = original.GetPixel(x, y)
                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    endY = y
                    Exit For
                End If
            Next
            If endY <> -1 Then
                Exit For
            End If
        Next

        ' Create a new Bitmap with the cropped size
        Dim croppedBitmap As New Bitmap(endX - startX + 1, endY - startY + 1)

        ' Copy the cropped portion of the original Bitmap to the new Bitmap
        Using g As Graphics = Graphics.FromImage(croppedBitmap)
            g.DrawImage(original, New Rectangle(0, 0, croppedBitmap.Width, croppedBitmap.Height), New Rectangle(startX, startY, croppedBitmap.Width, croppedBitmap.Height), GraphicsUnit.Pixel)
        End Using

        Return croppedBitmap
    End Function

    ''' <summary>
    ''' Does the same trim as CropBitmap, but it records the coordinates of every non-empty pixel
    ''' and takes the min and max of each list. Example: content only at (2,5) and (6,9) gives a 5x5
    ''' bitmap copied from (2,5).
    ''' </summary>
    Public Function NewTrim(original As Bitmap) As Image

        Dim xList As New List(Of Integer)
        Dim yList As New List(Of Integer)

        For x As Integer = 0 To original.Width - 1
            For y As Integer = 0 To original.Height - 1
                Dim pixelColor As Color = original.GetPixel(x, y)

                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    xList.Add(x)
                    yList.Add(y)
                End If
            Next
        Next
        ' If no pixel is recorded, Max on an empty list throws. Sizing is end minus start plus one,
        ' as in CropBitmap.
        Dim LRegion = New Bitmap(xList.Max - xList.Min + 1, yList.Max - yList.Min + 1)
        Using g As Graphics = Graphics.FromImage(LRegion)
            g.DrawImage(original,
                New Rectangle(0, 0, LRegion.Width, LRegion.Height),
                New Rectangle(xList.Min, yList.Min, LRegion.Width, LRegion.Height),
                GraphicsUnit.Pixel)
        End Using
        Return LRegion
    End Function


    ''' <summary>
    ''' Returns True if any annotation on the canvas has an active mask whose MaskLayer is this ID;
    ''' this one counts too if it names itself.
    ''' </summary>
    Public Function IsUsedAsMask() As Boolean
        For ii As Integer = 0 To mduCodes.MainCanvas.gAnnotates.Count - 1
            If mduCodes.MainCanvas.gAnnotates(ii).IsMaskActive Then
                If mduCodes.MainCanvas.gAnnotates(ii).MaskLayer = Me.ID Then Return True
            End If
        Next
        Return False
    End Function


    ''' <summary>
    ''' Renders BuiltImage on its own transparent bitmap, with a red border if the annotation is
    ''' selected. It returns Nothing when the canvas has no image or when anything throws.
    ''' </summary>
    Public Function FinalBuiltImage(Optional ByVal withmargin As Boolean = False) As Image
        Dim bmp As Bitmap
        Dim gr As Graphics
        Dim mgn As Integer
        Try

            If mduCodes.MainCanvas.Image Is Nothing Then Return Nothing
            If withmargin Then
                ' The margin is twice the larger shadow offset on each side. Example: ShadowX 5
                ' and ShadowY 8 give mgn 16, so the bitmap is ObjectWidth+32 by ObjectHeight+32,
                ' with the image drawn at (16,16).
                mgn = Math.Max(ShadowX, ShadowY) * 2
                bmp = New Bitmap(CInt(ObjectWidth) + mgn * 2, CInt(ObjectHeight) + mgn * 2)
                gr = Graphics.FromImage(bmp)
                gr.SmoothingMode = SmoothingMode.HighSpeed
                Using mx As New Matrix
                    ' The rotation here still turns about ptCenter in canvas coordinates, even
                    ' though the image is drawn at the margin offset.
                    mx.RotateAt(-Me.RotateAngle, Me.ptCenter)
                    gr.Transform = mx

                    If Me.CustomSelected = True Then gr.DrawRectangle(New Pen(Color.Red, 2), mgn, mgn, Me.ObjectWidth, Me.ObjectHeight)
                    gr.DrawImage(Me.BuiltImage, mgn, mgn, Me.ObjectWidth, Me.ObjectHeight)

                    gr.ResetTransform()

                End Using
                gr.Dispose()
                Return bmp


            Else
                ' This bitmap has the canvas image's size, with the layer drawn at Rect and
                ' rotated as on screen. DrawIt relies on this when it paints masks and save-mode
                ' images at (0,0).
                bmp = New Bitmap(mduCodes.MainCanvas.Image.Width, mduCodes.MainCanvas.Image.Height)
                gr = Graphics.FromImage(bmp)
                gr.SmoothingMode = SmoothingMode.HighSpeed
                Using mx As New Matrix
                    mx.RotateAt(-Me.RotateAngle, Me.ptCenter)
                    gr.Transform = mx

                    If Me.CustomSelected = True Then gr.DrawRectangle(New Pen(Color.Red, 2), Me.Rect.X, Me.Rect.Y, Me.Rect.Width, Me.Rect.Height)
                    gr.DrawImage(Me.BuiltImage, Me.Rect.X, Me.Rect.Y, Me.Rect.Width, Me.Rect.Height)

                    gr.ResetTransform()

                End Using
                gr.Dispose()

                Return bmp
            End If
        Catch ex As Exception
            Return Nothing
        End Try

    End Function
End Class
