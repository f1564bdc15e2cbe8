' Finishes a mouse drag on the canvas, hit-tests the selection handles, and paints the composed
' image. On mouse up, a changed rotation goes into the layer's own history. A resize or move of
' CurrentAnnotator is applied as the same offset to every other layer in SelectedList and recorded
' with AddHistory, and layers masked by the current layer refresh their masks. SetPointsCurrent
' recomputes the selection frame in control coordinates, the eight handle polygons read by the
' IsMouseOver_ functions, and the frame bitmap that Canvas_Paint draws rotated about ptSelCenter.
' AssembleBitmap builds either a working buffer (_PreAnnotatedImage) while a layer is current, or
' a full composite of all layers (_annotatedImage), and Canvas_Paint draws whichever applies
' through SrcRect and DestRect.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Imports System.Runtime.CompilerServices
Imports System.Drawing.Imaging
Imports FENTEDOR.ImageTools
Imports FENTEDOR.BaseTools
Imports System.Windows.Forms
Imports FENTEDOR.Colors
Imports DevExpress.XtraEditors

Partial Public Class CanvasBase
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' Runs after the drag code has already changed CurrentAnnotator's Rect or angle. It turns that
    ''' change into history entries, spreads it to the rest of the selection, then rebuilds the
    ''' layer image, the composite and the handle positions, in that order.
    ''' </summary>
    Private Sub Canvas_MouseUp(sender As Object, e As MouseEventArgs) Handles Me.MouseUp
        IsMouseDown = False

        ' A rotation is recorded only for the layer being dragged, and only if its angle differs
        ' from oldRot as captured at drag start. Both branches reset oldRot and oldRec so the next
        ' drag starts from a clean state.
        If Not IsNothing(CurrentAnnotator) AndAlso MovingAnnoID = CurrentAnnotator.ID Then
            If CurrentAnnotator.RotateAngle <> oldRot Then
                CurrentAnnotator.IsLoading = False
                CurrentAnnotator.RotateHistory(oldRot, CurrentAnnotator.RotateAngle)
                oldRot = 0
                oldRec = Nothing
            Else
                oldRot = 0
                oldRec = Nothing
            End If
        End If
        MouseMoving = False
        MouseRotating = False
        If Not IsNothing(CurrentAnnotator) Then
            With CurrentAnnotator
                ' IsResizing is an eResizing value used as a Boolean here, so any nonzero value
                ' takes the resize path and the move path is skipped.
                If .IsResizing Then
                    Dim BatchItems As New List(Of BatchItemResize)

                    Dim BaseSize As SizeF = .BaseSize
                    Dim SizeAfter As SizeF = .Rect.Size

                    ' Offsets are the absolute change of the current layer since the drag began.
                    ' For example, BaseSize 100x50 and Rect 130x40 give offSetW 30 and offSetH
                    ' -10, and each other selected layer then grows by 30 and shrinks by 10 rather
                    ' than scaling in proportion.
                    Dim offSetW As Single = .Rect.Width - .BaseSize.Width
                    Dim offSetH As Single = .Rect.Height - .BaseSize.Height

                    Dim i As Integer

                    ._Redraw = True
                    If .SvgImage IsNot Nothing AndAlso .SvgImage <> "" Then
                    Else
                    End If
                    If SelectedList IsNot Nothing Then
                        For i = 0 To SelectedList.Count - 1
                            ' IsLoading is raised on every selected layer while its geometry is
                            ' edited. Other layers drop it at the end of their own iteration,
                            ' while the current layer keeps it until the shared cleanup after the
                            ' If.
                            SelectedList.Item(i).IsLoading = True
                            If SelectedList.Item(i) IsNot CurrentAnnotator Then
                                BaseSize = SelectedList.Item(i).Rect.Size
                                ' The case mirrors the handle being dragged. For left or top
                                ' handles, X or Y moves by the negative offset while the size
                                ' grows by the offset, so the opposite edge stays fixed: with
                                ' offSetW 30, Object_X drops by 30, width rises by 30 and the
                                ' right edge does not move. When KeepRatio is True, height is left
                                ' to the layer.
                                Select Case .IsResizing
                                    Case eResizing.Both
                                        SelectedList(i).ObjectWidth += offSetW
                                        If SelectedList(i).KeepRatio = False Then SelectedList(i).ObjectHeight += offSetH
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()
                                        SizeAfter = SelectedList.Item(i).Rect.Size

                                    Case eResizing.BothBL
                                        SelectedList(i).Object_X += offSetW * -1
                                        SelectedList(i).ObjectWidth += offSetW
                                        If SelectedList(i).KeepRatio = False Then SelectedList(i).ObjectHeight += offSetH
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()

                                    Case eResizing.BothTL
                                        SelectedList(i).Object_X += offSetW * -1
                                        SelectedList(i).Object_Y += offSetH * -1
                                        SelectedList(i).ObjectWidth += offSetW
                                        If SelectedList(i).KeepRatio = False Then SelectedList(i).ObjectHeight += offSetH
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()

                                    Case eResizing.Horz
                                        SelectedList(i).ObjectWidth += offSetW
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()

                                    Case eResizing.HorzL
                                        SelectedList(i).Object_X += offSetW * -1
                                        SelectedList(i).ObjectWidth += offSetW
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()

                                    Case eResizing.Vert
                                        SelectedList(i).ObjectHeight += offSetH
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()

                                    Case eResizing.VertT
                                        SelectedList(i).Object_Y += offSetH * -1
                                        SelectedList(i).ObjectHeight += offSetH
                                        If SelectedList(i).SvgImage IsNot Nothing AndAlso SelectedList(i).SvgImage <> "" Then SelectedList(i).RefreshSVG()
                                End Select

                                SelectedList.Item(i).IsLoading = False
                                ' The image is rebuilt only after IsLoading is cleared again, so
                                ' the rebuild sees the final width, height and position.
                                SelectedList.Item(i).BuildImage(True)
                            Else

                            End If
                            SizeAfter = SelectedList.Item(i).Rect.Size
                        Next
                    End If

                    AddHistory(ActionTypes.BatchChange_Resize, LayerProperties.None, BatchItems)

                ' Offsets are base minus current, so they are positive when the layer moved left
                ' or up, and subtracting them reproduces the same displacement. With BaseLocation
                ' (50,50) and Rect at (70,40), offsetX is -20 and offsetY is 10, so another layer
                ' at (10,10) ends at (30,0).
                ElseIf .BaseLocation <> .Rect.Location Then
                    ' Move the location of all selected layers and affect all Selected layers
                    Dim offsetX As Single = .BaseLocation.X - .Rect.Location.X
                    Dim offsetY As Single = .BaseLocation.Y - .Rect.Location.Y

                    Dim BatchItems As New List(Of BatchItemMove)
                    ' CompleteName holds the IDs already handled, starting with the current layer.
                    ' Any layer listed more than once in SelectedList is shifted only once, and
                    ' the current layer, which already moved during the drag, is not shifted
                    ' again.
                    BatchItems.Add(New BatchItemMove(CurrentAnnotator))
                    Dim CompleteName As New List(Of String)
                    CompleteName.Add(CurrentAnnotator.ID)
                    Dim BaseLocation As PointF
                    Dim LocationAfter As PointF

                    If SelectedList IsNot Nothing Then
                        For i As Integer = 0 To SelectedList.Count - 1
                            If SelectedList(i).ID <> CurrentAnnotator.ID AndAlso CompleteName.Contains(SelectedList(i).ID) = False Then
                                CompleteName.Add(SelectedList(i).ID)
                                BaseLocation = New PointF(SelectedList.Item(i).Object_X, SelectedList.Item(i).Object_Y)
                                SelectedList.Item(i).IsLoading = True
                                SelectedList(i).Object_X -= offsetX
                                SelectedList(i).Object_Y -= offsetY
                                SelectedList.Item(i).IsLoading = False
                                LocationAfter = New PointF(SelectedList.Item(i).Object_X, SelectedList.Item(i).Object_Y)
                            End If
                        Next
                    End If

                    AddHistory(ActionTypes.BatchChange_Move, LayerProperties.None, BatchItems)

                End If
                ' Shared cleanup for both the resize and move paths: the handle state is cleared,
                ' the layer rectangle is recomputed and its image rebuilt, listeners get
                ' CheckProperties, and the composite is reassembled.
                .IsResizing = eResizing.None
                .TranslateRect()
                ._Redraw = True
                .IsLoading = False
                .BuildImage(True)
                RaiseEvent CheckProperties(CurrentAnnotator)
                Order(CurrentAnnotator)
                AssembleBitmap()
            End With

        End If

        ' A second pass refreshes every layer whose MaskLayer is the current layer's ID, so masks
        ' follow the edited layer. Any exception is swallowed, which means a failure here leaves
        ' the handles and buffer as they were.
        Try
            If CurrentAnnotator IsNot Nothing Then
                Order(CurrentAnnotator)
                If CurrentAnnotator.IsUsedAsMask = True Then
                    For i As Integer = 0 To gAnnotates.Count - 1
                        If CurrentAnnotator.ID = gAnnotates.Item(i).MaskLayer Then
                            gAnnotates.Item(i).RefreshMask()
                            Order(gAnnotates.Item(i))
                        End If
                    Next
                End If
                Order(CurrentAnnotator)
                ' Forced assembly draws the current layer at full strength and includes _Post,
                ' whatever IsMouseDown holds.
                AssembleBitmap(True)
            End If
            ' The handle polygons and the frame bitmap are rebuilt from the layer's final Rect and
            ' angle.
            SetPointsCurrent()
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' The hit-test uses the polygon SetPointsCurrent last stored, already rotated with the layer,
    ''' so it matches the handle drawn on screen. The same pattern is used by every IsMouseOver_
    ''' function below.
    ''' </summary>
    Public Function IsMouseOver_Rotate(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsRotateRect)
            Return path.IsVisible(pt)
        End Using
    End Function

    Public Function IsMouseOver_Resize(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsResizeRect)
            Return path.IsVisible(pt)
        End Using
    End Function

    ''' <summary>
    ''' Unlike the rotate, bottom-right, edge-handle and top/bottom-middle tests, the top-left and
    ''' bottom-left tests return False on any exception instead of letting it propagate.
    ''' </summary>
    Public Function IsMouseOver_ResizeTL(pt As PointF) As Boolean
        Try
            Using path As New GraphicsPath()
                path.AddPolygon(ptsResizeRectTopLeft)
                Return path.IsVisible(pt)
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function IsMouseOver_ResizeBL(pt As PointF) As Boolean
        Try
            Using path As New GraphicsPath()
                path.AddPolygon(ptsResizeRectBottomLeft)
                Return path.IsVisible(pt)
            End Using
        Catch ex As Exception
            Return False
        End Try
    End Function

    Public Function IsMouseOver_ResizeHorz(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsResizeRectHorz)
            Return path.IsVisible(pt)
        End Using
    End Function

    Public Function IsMouseOver_ResizeHorzL(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsResizeRectHorzLeft)
            Return path.IsVisible(pt)
        End Using
    End Function

    Public Function IsMouseOver_ResizeVert(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsResizeRectVert)
            Return path.IsVisible(pt)
        End Using
    End Function

    Public Function IsMouseOver_ResizeVertT(pt As PointF) As Boolean
        Using path As New GraphicsPath()
            path.AddPolygon(ptsResizeRectVertTop)
            Return path.IsVisible(pt)
        End Using
    End Function

    Public Function GetDestRect() As RectangleF
        Return DestRect
    End Function

    ''' <summary>
    ''' DestRect is the whole client area. SrcRect is the part of the image shown, starting at
    ''' _imageXY and sized as the client size divided by zoom, then truncated. At 800x600 and zoom
    ''' 2, SrcRect covers 400x300 image pixels, and DrawImage stretches them onto the 800x600
    ''' DestRect.
    ''' </summary>
    Private Sub CalculateCanvasRectangle()
        DestRect = New RectangleF(0, 0, Me.DisplayRectangle.Width, Me.DisplayRectangle.Height)
        SrcRect = New RectangleF(_imageXY.X, _imageXY.Y, CInt(Me.DisplayRectangle.Width / _zoomFactor), CInt(Me.DisplayRectangle.Height / _zoomFactor))
    End Sub

    Private Sub Canvas_Paint(sender As Object, e As PaintEventArgs) Handles Me.Paint
        e.Graphics.SmoothingMode = SmoothingMode.AntiAlias
        e.Graphics.TextRenderingHint = TextRenderingHint.AntiAlias
        If Not IsNothing(_annotatedImage) Then
            CalculateCanvasRectangle()
            ' If either dimension equals 65535, zoom is reset, DestRect and the control size are
            ' set to the image size, and this paint returns without drawing anything.
            If DestRect.Width = 65535 OrElse DestRect.Height = 65535 Then
                ZoomFactor = 100
                DestRect = New RectangleF(0, 0, Me.Image.Width, Me.Image.Height)
                Me.Size = New Size(Me.Image.Width, Me.Image.Height)
                Exit Sub
            End If

            ' While a layer is current, the working buffer from AssembleBitmap is shown. If
            ' drawing it throws, the full composite is drawn instead.
            If _PreAnnotatedImage IsNot Nothing AndAlso CurrentAnnotator IsNot Nothing Then
                Try
                    e.Graphics.DrawImage(_PreAnnotatedImage, DestRect, SrcRect, GraphicsUnit.Pixel)
                Catch ex As ArgumentException
                    e.Graphics.DrawImage(_annotatedImage, DestRect, SrcRect, GraphicsUnit.Pixel)
                Catch ex As Exception
                    e.Graphics.DrawImage(_annotatedImage, DestRect, SrcRect, GraphicsUnit.Pixel)
                End Try
            Else
                e.Graphics.DrawImage(_annotatedImage, DestRect, SrcRect, GraphicsUnit.Pixel)
            End If

            If CurrentAnnotator IsNot Nothing Then
                With CurrentAnnotator
                    ' The frame bitmap is drawn at OuterRect under a rotation of -RotateAngle
                    ' about ptSelCenter. SetPointsCurrent applies the same matrix to the handle
                    ' polygons, so the drawn frame and its hit areas line up.
                    Using rotateMatrix As New Matrix()
                        rotateMatrix.RotateAt(-.RotateAngle, ptSelCenter)
                        e.Graphics.Transform = rotateMatrix
                        If SelectionRectImage IsNot Nothing Then
                            e.Graphics.DrawImage(SelectionRectImage, OuterRect.X, OuterRect.Y)
                            e.Graphics.ResetTransform()
                        End If
                    End Using
                End With
            End If
        End If
    End Sub

    ''' <summary>
    ''' Converts the layer's image-space Rect to control coordinates: subtract the scroll offset,
    ''' then multiply by zoom. With X 100, _imageXY.X 20 and zoom 2, the frame starts at 160, and
    ''' width 50 becomes (50+1)*2 = 102. Inflate then widens it by 6 on each side, giving X 154 and
    ''' width 114.
    ''' </summary>
    Public Sub SetSelectionRect()

        If CurrentAnnotator Is Nothing Then Exit Sub

        With CurrentAnnotator
            OuterRect = New RectangleF(.Rect.X * ZoomFactor - (_imageXY.X * ZoomFactor), CSng(.Rect.Y * ZoomFactor - (_imageXY.Y * ZoomFactor)), (.Rect.Width + 1) * _zoomFactor, (.Rect.Height + 1) * _zoomFactor)
            ' The pivot is refreshed only when no resize is in progress, so the rotation centre
            ' stays put while a handle is being dragged.
            If CurrentAnnotator.IsResizing = eResizing.None Then
                ptSelCenter = New PointF(OuterRect.X + OuterRect.Width / 2, OuterRect.Y + OuterRect.Height / 2)
            End If
            OuterRect.Inflate(6, 6)
        End With

    End Sub

    Public Sub SetPointsCurrent()
        If CurrentAnnotator Is Nothing Then Exit Sub
        Dim iAn = CurrentAnnotator
        SetSelectionRect()
        ' Each handle is an 8x8 square at a corner or edge midpoint of OuterRect, placed where the
        ' frame bitmap below draws it relative to its own origin. The rotate handle sits
        ' top-right, and the resize squares sit at the other three corners and the four edge
        ' midpoints.
        ptsRotateRect = Annotater.RectToPoints(New RectangleF(OuterRect.X + OuterRect.Width - 8, OuterRect.Y, 8, 8))
        ptsResizeRect = Annotater.RectToPoints(New RectangleF(OuterRect.X + OuterRect.Width - 8, OuterRect.Bottom - 8, 8, 8))

        ptsResizeRectTopLeft = Annotater.RectToPoints(New RectangleF(OuterRect.X, OuterRect.Y, 8, 8))
        ptsResizeRectBottomLeft = Annotater.RectToPoints(New RectangleF(OuterRect.X, OuterRect.Bottom - 8, 8, 8))

        ptsResizeRectHorz = Annotater.RectToPoints(New RectangleF(OuterRect.X + OuterRect.Width - 8, OuterRect.Bottom - OuterRect.Height / 2 - 4, 8, 8))
        ptsResizeRectHorzLeft = Annotater.RectToPoints(New RectangleF(OuterRect.X, OuterRect.Bottom - OuterRect.Height / 2 - 4, 8, 8))

        ptsResizeRectVert = Annotater.RectToPoints(New RectangleF(OuterRect.X + OuterRect.Width / 2 - 4, OuterRect.Bottom - 8, 8, 8))
        ptsResizeRectVertTop = Annotater.RectToPoints(New RectangleF(OuterRect.X + OuterRect.Width / 2 - 4, OuterRect.Y, 8, 8))

        Try
            Using transformMatrix = New Matrix()
                ' The handles are rotated with the same matrix Canvas_Paint uses for the frame, so
                ' the IsMouseOver_ tests follow a rotated layer.
                transformMatrix.RotateAt(-iAn.RotateAngle, ptSelCenter)
                transformMatrix.TransformPoints(ptsRotateRect)
                transformMatrix.TransformPoints(ptsResizeRect)

                transformMatrix.TransformPoints(ptsResizeRectTopLeft)
                transformMatrix.TransformPoints(ptsResizeRectBottomLeft)

                transformMatrix.TransformPoints(ptsResizeRectHorz)
                transformMatrix.TransformPoints(ptsResizeRectVert)

                transformMatrix.TransformPoints(ptsResizeRectHorzLeft)
                transformMatrix.TransformPoints(ptsResizeRectVertTop)
            End Using
        Catch ex As StackOverflowException
            '' An error occured
        Catch ex As Exception
            '' An error occured
        End Try

        ' The frame bitmap is rebuilt on every call, and the previous one is disposed first so
        ' repeated drags do not accumulate bitmaps.
        If Not IsNothing(SelectionRectImage) Then
            SelectionRectImage.Dispose()
            SelectionRectImage = Nothing
        End If

        ' The bitmap takes OuterRect's size converted to Integer. Its 6-pixel border band, drawn
        ' by DrawSelectionFrame, matches the Inflate(6, 6) in SetSelectionRect.
        SelectionRectImage = New Bitmap(CInt(OuterRect.Width), CInt(OuterRect.Height))
        Using g As Graphics = Graphics.FromImage(SelectionRectImage)
            g.SmoothingMode = SmoothingMode.AntiAlias

            ControlPaint.DrawSelectionFrame(g, True, New Rectangle(0, 0, SelectionRectImage.Width, SelectionRectImage.Height), New Rectangle(6, 6, SelectionRectImage.Width - 12, SelectionRectImage.Height - 12), Color.Transparent)

            ' The circle in the top-right corner is the rotate handle. The seven grey squares that
            ' follow sit at the positions of the seven resize polygons computed above.
            g.FillEllipse(New SolidBrush(Color.FromArgb(255, Color.White)), SelectionRectImage.Width - 8 - 2, 1, 9, 9)
            g.DrawEllipse(Pens.Black, SelectionRectImage.Width - 8 - 2, 1, 9, 9)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), SelectionRectImage.Width - 8, SelectionRectImage.Height - 8, 8, 8)
            g.DrawRectangle(Pens.White, SelectionRectImage.Width - 8, SelectionRectImage.Height - 8, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), 0, 0, 8, 8)
            g.DrawRectangle(Pens.White, 0, 0, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), 0, SelectionRectImage.Height - 8, 8, 8)
            g.DrawRectangle(Pens.White, 0, SelectionRectImage.Height - 8, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), SelectionRectImage.Width - 8, SelectionRectImage.Height \ 2 - 4, 8, 8)
            g.DrawRectangle(Pens.White, SelectionRectImage.Width - 8, SelectionRectImage.Height \ 2 - 4, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), 0, SelectionRectImage.Height \ 2 - 4, 8, 8)
            g.DrawRectangle(Pens.White, 0, SelectionRectImage.Height \ 2 - 4, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), SelectionRectImage.Width \ 2 - 4, SelectionRectImage.Height - 8, 8, 8)
            g.DrawRectangle(Pens.White, SelectionRectImage.Width \ 2 - 4, SelectionRectImage.Height - 8, 7, 7)

            g.FillRectangle(New SolidBrush(Color.FromArgb(150, Color.Gray)), SelectionRectImage.Width \ 2 - 4, 0, 8, 8)
            g.DrawRectangle(Pens.White, SelectionRectImage.Width \ 2 - 4, 0, 7, 7)
        End Using

    End Sub

    ''' <summary>
    ''' Returns without rebuilding or invalidating while _MakingChange is set, before
    ''' initialisation, or while PreventPaint is True. RepaintCounter is reset only once the first
    ''' two guards have passed.
    ''' </summary>
    Public Sub AssembleBitmap(Optional ByVal Forced As Boolean = False)

        If _MakingChange Then Exit Sub

        If IsInitialized = False Then Exit Sub

        mduCodes.RepaintCounter = 0

        If PreventPaint = True Then
            Exit Sub
        End If

        If gAnnotates Is Nothing Then gAnnotates = New List(Of Annotater)
        If IsNothing(_Image) = False Then

            ' Working-buffer path: a copy of _Image gets _Pre, then the current layer, then _Post.
            ' During a drag that is not forced, the layer is drawn at 70 instead of 100 and _Post
            ' is left out. The result replaces _PreAnnotatedImage, while _annotatedImage is not
            ' changed here.
            If CurrentAnnotator IsNot Nothing AndAlso SkipBuffer = False Then
                Try
                    Dim bmp As Bitmap = DirectCast(_Image.Clone(), Bitmap)
                    Using btiConv = Graphics.FromImage(bmp)
                        btiConv.InterpolationMode = Drawing2D.InterpolationMode.Low
                        btiConv.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed

                        If _Pre IsNot Nothing Then
                            btiConv.DrawImage(_Pre, 0, 0)
                        End If
                        If Forced = True OrElse Me.IsMouseDown = False Then
                            CurrentAnnotator.DrawIt(btiConv, 100)
                        Else
                            CurrentAnnotator.DrawIt(btiConv, 70)
                        End If
                        btiConv.ResetClip()

                        If Forced = True OrElse Me.IsMouseDown = False Then
                            If _Post IsNot Nothing Then
                                btiConv.DrawImage(_Post, 0, 0)
                            End If
                        End If
                    End Using

                    If _PreAnnotatedImage IsNot Nothing Then _PreAnnotatedImage.Dispose()
                    _PreAnnotatedImage = DirectCast(bmp.Clone(), Image)

                    bmp.Dispose()
                    bmp = Nothing
                Catch ex As Exception
                    Debug.WriteLine(ex.Message)
                End Try
            Else
1:
                ' Full-composite path: layers are drawn from the last index to the first, so
                ' gAnnotates(0) ends up on top. _PreAnnotatedImage is then discarded so that
                ' Canvas_Paint falls back to this composite.
                If _annotatedImage IsNot Nothing Then
                    _annotatedImage.Dispose()
                    _annotatedImage = Nothing
                End If
                _annotatedImage = CType(_Image.Clone(), Bitmap)

                Using driver = Graphics.FromImage(Me._annotatedImage)
                    driver.InterpolationMode = Drawing2D.InterpolationMode.Low
                    driver.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
                    For i As Integer = gAnnotates.Count - 1 To 0 Step -1
                        ' When ChangingHistory is set, the flag is cleared and the method returns
                        ' mid-loop. That skips both the disposal of _PreAnnotatedImage and the
                        ' Invalidate call.
                        If ChangingHistory Then
                            ChangingHistory = False
                            Exit Sub
                        End If
                        gAnnotates.Item(i).DrawIt(driver, 100)
                    Next
                End Using

                If _PreAnnotatedImage IsNot Nothing Then
                    _PreAnnotatedImage.Dispose()
                    _PreAnnotatedImage = Nothing
                End If
            End If
        End If
        Me.Invalidate()

    End Sub

    ''' <summary>
    ''' Builds a separate composite in the same back-to-front layer order without touching the
    ''' display buffers. It returns a new bitmap for the caller to own, or Nothing when no base
    ''' image is set.
    ''' </summary>
    Public Function GetFinalImage() As Image
        If gAnnotates Is Nothing Then gAnnotates = New List(Of Annotater)
        If IsNothing(_Image) = False Then
            Dim _annotatedfinalImage = CType(_Image.Clone(), Bitmap)

            Using driver = Graphics.FromImage(_annotatedfinalImage)
                For i As Integer = gAnnotates.Count - 1 To 0 Step -1
                    gAnnotates.Item(i).DrawIt(driver, 100)
                Next

            End Using

            Return _annotatedfinalImage
        Else
            Return Nothing
        End If
    End Function

    Private Sub CurrentAnnotator_IsSelected(sender As Object) Handles CurrentAnnotator.IsSelected
        SetPointsCurrent()
        RaiseEvent IsSelected(sender)
    End Sub

    ''' <summary>
    ''' Recomputes the handles and marks every selected layer Selected again before reassembling the
    ''' composite.
    ''' </summary>
    Private Sub CurrentAnnotator_NeedToReDraw(sender As Object) Handles CurrentAnnotator.NeedToReDraw
        SetPointsCurrent()
        If SelectedList IsNot Nothing Then
            For i As Integer = 0 To SelectedList.Count - 1
                SelectedList(i).Selected = True
            Next
        End If
        AssembleBitmap()
    End Sub

    Private Sub Canvas_Resize(sender As Object, e As EventArgs) Handles Me.Resize
        CalculateCanvasRectangle()
        setScrollBars()
        Invalidate()
    End Sub

    ''' <summary>
    ''' CanvasResize reports the image size scaled by zoom, so 1000x800 at zoom 1.5 gives 1500x1200.
    ''' Nothing is raised while the parent form is minimised or has no image, and settingScrollBars
    ''' is True only while the event is being raised.
    ''' </summary>
    Private Sub setScrollBars()
        If Not IsNothing(Me.ParentForm) Then
            If Me.ParentForm.WindowState <> FormWindowState.Minimized Then
                If _Image IsNot Nothing Then
                    settingScrollBars = True

                    RaiseEvent CanvasResize(CInt(_Image.Width * ZoomFactor), CInt(_Image.Height * ZoomFactor))

                    settingScrollBars = False
                End If
            End If
        End If
    End Sub

#Region "-"
    Private Sub MergeSelectedLayersToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MergeSelectedLayersToolStripMenuItem.Click
        JoinLayers()
    End Sub

    ''' <summary>
    ''' sender.tag is used as an index into gAnnotates. With Ctrl held and a current layer, the
    ''' clicked layer is added to the selection and the current layer stays. Otherwise the clicked
    ''' layer replaces the current one and the selection.
    ''' </summary>
    Public Sub SelectLayer(sender As Object, e As EventArgs)
        ' Both branches set MouseMoving, so the next mouse up runs the move handling for the newly
        ' selected layer.
        If My.Computer.Keyboard.CtrlKeyDown AndAlso CurrentAnnotator IsNot Nothing Then
            gAnnotates.Item(sender.tag).CustomSelected = True
            AddToSelection(gAnnotates.Item(sender.tag))
            MouseMoving = True
            AssembleBitmap()
        Else
            If CurrentAnnotator IsNot Nothing Then
                CurrentAnnotator.Selected = False
                UnselectCurrentAnotate()
                ' Ctrl with a current layer already took the first branch, so in practice this
                ' clears the selection before the clicked layer becomes the only one in it.
                If My.Computer.Keyboard.CtrlKeyDown = False Then SelectedList.Clear()
            End If
            CurrentAnnotator = gAnnotates.Item(sender.tag)
            AddToSelection(CurrentAnnotator)
            CurrentAnnotator.Selected = True
            MouseMoving = True
            AssembleBitmap()
        End If

    End Sub

#End Region

End Class
