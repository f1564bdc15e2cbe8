' Turns mouse input on the canvas into selecting, moving, rotating and resizing annotation layers,
' and, while Selectable is False, into capturing points for a shape with a live preview.
' Mouse-down decides what a gesture will do by setting MouseMoving, MouseRotating or the current
' layer's IsResizing, and records MovingOffset, BaseLocation or BaseSize as the reference for it.
' Mouse-move reads those flags, applies the change and calls AssembleBitmap to recompose the
' picture. In drawing mode, mouse-down appends points to _TPoints and _Points, mouse-move copies
' them plus the cursor into _tp, and OnPaint draws _tp. CurrentAnnotator is the primary layer and
' SelectedList holds the group, whose other members carry CustomSelected instead of Selected.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO
Partial Public Class CanvasBase
    Inherits UserControl

#Region "Fields"

#Region "7/18/2023"
#End Region

#Region "7/19/2023"

#End Region

#Region "11/28/2023"

#End Region


#Region "3/26/2024"

#End Region
#Region "5/3/2024"

#End Region

#Region "7/14/2024"

#End Region

#Region "8/8/2024"

#End Region

#Region "11/4/2024"

#End Region

#End Region

#Region "Properties"

#Region "7/19/2023"

#End Region

#Region "10/20/2024"

    ''' <summary>
    ''' Makes ga current and selected and records its angle, rect and ID in _SelectedAngle, _SelectedRect and _SelectedID. If ga is
    ''' outside SelectedList, the list becomes just ga. If ga is already in it, ga's CustomSelected
    ''' is toggled and the other members are marked CustomSelected, not Selected. Does nothing for
    ''' Nothing.
    ''' </summary>
    Public Sub SetMovingOffset(ga As Annotater)


        If ga IsNot Nothing Then
            CurrentAnnotator = ga
            CurrentAnnotator.Selected = True
            ResetAllHandlers(CurrentAnnotator)
            _SelectedAngle = CurrentAnnotator.RotateAngle
            _SelectedRect = CurrentAnnotator.Rect

            _SelectedID = CurrentAnnotator.ID
            ' BaseLocation is reset to the layer's present top-left so that a later drag or group
            ' move measures from where the layer is now.
            CurrentAnnotator.BaseLocation = _SelectedRect.Location

            If SelectedList.Contains(ga) = False Then

                SelectedList.Clear()

                AddToSelection(ga)

                ga.CustomSelected = False
            Else
                ' Clicking a layer that is already in the group toggles its CustomSelected flag
                ' and rebuilds its image. Every other member is set to CustomSelected and loses
                ' Selected, so only the clicked layer can remain the primary one.
                For n As Integer = 0 To SelectedList.Count - 1

                    If SelectedList(n) Is ga And ga.CustomSelected = True Then
                        SelectedList(n).Selected = False
                        SelectedList(n).CustomSelected = False
                        ga.BuildImage()

                        AssembleBitmap()
                    ElseIf SelectedList(n) Is ga And ga.CustomSelected = False Then
                        SelectedList(n).CustomSelected = True
                        SelectedList(n).BuildImage()

                        AssembleBitmap()
                    Else
                        SelectedList(n).CustomSelected = True
                        SelectedList(n).Selected = False

                    End If
                Next

            End If

            ' Unlike the mouse-down path, MovingOffset here holds the layer's own top-left corner,
            ' not the distance from the cursor to that corner.
            MovingOffset.X = ga.Rect.X
            MovingOffset.Y = ga.Rect.Y
        End If
    End Sub
    ''' <summary>
    ''' Decides what a press will do, in this order: capture a drawing point, start dragging the
    ''' current layer, start rotating or resizing it from a handle, pick or toggle a layer under the
    ''' cursor, or clear the selection on empty space. Each branch that settles the gesture leaves
    ''' early with Exit Sub, so the later checks run only when the earlier ones did not match.
    ''' </summary>
    Private Sub Canvas_MouseDown(sender As Object, e As MouseEventArgs) Handles Me.MouseDown
        IsMouseDown = True
        Dim P As Point = e.Location
        ' In drawing mode the press only records a point or opens a menu, and selection logic is
        ' skipped entirely.
        If _Selectable = False Then
            ContextMenuStrip = Nothing
            ' _TPoints is emptied only when _Points is empty, that is, on the first click of a new
            ' shape, so the points of the previous preview do not carry over into it.
            If _Points.Count = 0 Then
                _TPoints.Clear()
            End If

            If e.Button = Windows.Forms.MouseButtons.Left Then

                ' _TPoints keeps the raw control coordinates because OnPaint draws the preview
                ' without zoom. _Points receives whatever CursorLocation derives from the event.
                _TPoints.Add(CType(e.Location, PointF))

                _Points.Add(CursorLocation(e))

            Else

                ' Any button other than left opens the polyline menu at the click point and adds
                ' no point.
                cmsPolyline.Show(Me, e.Location)

            End If
            Exit Sub
        End If
        If ShowMenu Then
            Me.ContextMenuStrip = cmsMenu
        Else
            Me.ContextMenuStrip = Nothing

        End If

        If SelectedList Is Nothing Then
            SelectedList = New List(Of Annotater)

        End If
        ' l is the click in canvas units after undoing zoom, and ml adds the _imageXY offset for
        ' hit-testing layers. For example, e.X = 300 at ZoomFactor 1.5 gives l.X = 200, and with
        ' _imageXY.X = 20, ml.X = 220.
        Dim l As New PointF(e.X / ZoomFactor, e.Y / ZoomFactor)
        Dim ml As New PointF((l.X + _imageXY.X), (l.Y + _imageXY.Y))
        ' Snapshots the current layer's angle, rect and ID before the press changes anything.
        ' Without a current layer, the snapshot becomes 0, Nothing and an empty ID.
        If CurrentAnnotator IsNot Nothing Then
            _SelectedAngle = CurrentAnnotator.RotateAngle
            _SelectedRect = CurrentAnnotator.Rect

            _SelectedID = CurrentAnnotator.ID
        Else
            _SelectedAngle = 0
            _SelectedRect = Nothing

            _SelectedID = ""
        End If

        If Not IsNothing(CurrentAnnotator) Then
            ' A plain press on the current layer starts a drag. MovingOffset is the cursor's
            ' distance from the layer's top-left, and mouse-move places the layer at l minus that
            ' offset, so the grab point stays under the cursor. For example, Rect.X = 50 and l.X =
            ' 80 give an offset of 30, and moving to l.X = 120 puts the layer at X = 90.
            If CurrentAnnotator.IsMouseOver_Object(ml) = True And My.Computer.Keyboard.ShiftKeyDown = False And My.Computer.Keyboard.CtrlKeyDown = False And My.Computer.Keyboard.AltKeyDown = False Then
                MouseMoving = True
                ' The drag starts from where the layer is now, even after a nudge or a typed X/Y.
                CurrentAnnotator.BaseLocation = CurrentAnnotator.Rect.Location

                MovingOffset.X = l.X - CurrentAnnotator.Rect.X
                MovingOffset.Y = l.Y - CurrentAnnotator.Rect.Y
                CurrentAnnotator.Selected = True

                Exit Sub
            ElseIf CurrentAnnotator.IsMouseOver_Object(ml) = True And My.Computer.Keyboard.ShiftKeyDown = True Then
                MouseMoving = True
                CurrentAnnotator.BaseLocation = New Point(CInt(CurrentAnnotator.Object_X), CInt(CurrentAnnotator.Rect.Y))
                MovingOffset.X = l.X - CurrentAnnotator.Rect.X
                MovingOffset.Y = l.Y - CurrentAnnotator.Rect.Y
                CurrentAnnotator.Selected = True
            Else

                ' Handles are tested with the unscaled e.Location, whereas layer bodies are tested
                ' with ml. Rotation is checked first, then the corner handles, then the edge
                ' handles.
                If IsMouseOver_Rotate(e.Location) Then
                    MouseRotating = True
                    ' MovingAnnoID and oldRot keep the layer and its angle from before the
                    ' rotation starts.
                    MovingAnnoID = CurrentAnnotator.ID : oldRot = CurrentAnnotator.RotateAngle
                    CurrentAnnotator.IsLoading = True
                    Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Rot)
                    Exit Sub
                ElseIf IsMouseOver_Resize(e.Location) Then
                    CurrentAnnotator.IsResizing = eResizing.Both

                    ' BaseSize stores the size at the start of the resize, so that Resize in
                    ' mouse-move has a fixed reference for the whole drag.
                    CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                    Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Both)
                    Exit Sub
                ElseIf IsMouseOver_ResizeTL(e.Location) Then
                    CurrentAnnotator.IsResizing = eResizing.BothTL

                    CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                    Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.BothTL)
                    Exit Sub
                ElseIf IsMouseOver_ResizeBL(e.Location) Then
                    CurrentAnnotator.IsResizing = eResizing.BothBL

                    CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                    Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.BothBL)
                    Exit Sub
                Else
                    ' The horizontal edge handles are checked before the vertical ones. If no
                    ' horizontal handle matches, the vertical checks still run.
                    If IsMouseOver_ResizeHorz(e.Location) Then
                        CurrentAnnotator.IsResizing = eResizing.Horz

                        CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                        Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Horz)
                        Exit Sub
                    ElseIf IsMouseOver_ResizeHorzL(e.Location) Then
                        CurrentAnnotator.IsResizing = eResizing.HorzL

                        CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                        Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Horz)
                        Exit Sub
                    End If
                    If IsMouseOver_ResizeVert(e.Location) Then
                        CurrentAnnotator.IsResizing = eResizing.Vert

                        CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                        Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Vert)
                        Exit Sub
                    ElseIf IsMouseOver_ResizeVertT(e.Location) Then
                        CurrentAnnotator.IsResizing = eResizing.VertT

                        CurrentAnnotator.BaseSize = New SizeF(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight)
                        Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Vert)
                        Exit Sub
                    End If
                End If
            End If
        End If

        ' IsMouseOver records whether any layer lies under the cursor. If none does, the press
        ' falls through to clearing the selection at the end.
        Dim IsMouseOver As Boolean = False
        If gAnnotates Is Nothing Then Exit Sub

        If My.Computer.Keyboard.ShiftKeyDown = False Then

            For Each gc As Annotater In gAnnotates
                If gc.IsMouseOver_Object(ml) Then

                    IsMouseOver = True

                    ' With Alt held, the press cycles through stacked layers under the cursor. It
                    ' scans the hit layers in list order and switches to the first unlocked hit
                    ' that comes after the one currently Selected. For example, with A, B and C
                    ' overlapping and B selected, C becomes current. If the selected layer is the
                    ' last hit, nothing changes.
                    If My.Computer.Keyboard.AltKeyDown Then
                        Dim isactive As Boolean = False
                        For Each ac As Annotater In gAnnotates
                            If ac.IsMouseOver_Object(ml) Then
                                If Not ac.Locked Then
                                    If isactive Then
                                        CurrentAnnotator.Selected = False
                                        CurrentAnnotator = ac
                                        If Not SelectedList.Contains(ac) Then
                                            SelectedList.Clear()
                                            AddToSelection(ac)
                                        End If
                                        CurrentAnnotator.Selected = True
                                        ResetAllHandlers(CurrentAnnotator)
                                        MouseMoving = True

                                        MovingOffset.X = l.X - ac.Rect.X
                                        MovingOffset.Y = l.Y - ac.Rect.Y
                                        Exit For
                                    Else
                                        If ac.Selected Then
                                            isactive = True
                                        End If

                                    End If
                                End If

                            End If

                        Next
                        ' Only the first hit layer starts the Alt cycle, which then covers every
                        ' hit itself, so the outer scan stops here.
                        Exit For
                    Else
                        ' Before switching layers, a click outside the group clears every layer's
                        ' flags and empties SelectedList. A click inside the group instead marks
                        ' each member CustomSelected and raises IsSelected once for each member.
                        ' In both cases the event carries the layer that was current before the
                        ' click.
                        If Not IsNothing(CurrentAnnotator) Then
                            CurrentAnnotator.Selected = False
                            If Not SelectedList.Contains(gc) Then
                                For n As Integer = 0 To gAnnotates.Count - 1
                                    gAnnotates(n).Selected = False
                                    gAnnotates(n).CustomSelected = False
                                Next

                                SelectedList.Clear()


                                RaiseEvent IsSelected(CurrentAnnotator)
                            Else
                                For n As Integer = 0 To gAnnotates.Count - 1


                                    If _SelectedList.Contains(gAnnotates(n)) Then
                                        gAnnotates(n).Selected = False
                                        gAnnotates(n).CustomSelected = True
                                        RaiseEvent IsSelected(CurrentAnnotator)
                                    End If
                                Next


                            End If

                        End If
                        ' Locked layers under the cursor are skipped, and the scan moves on to the
                        ' next hit, so a locked layer on top does not block an unlocked one
                        ' beneath it.
                        If Not gc.Locked Then
                            CurrentAnnotator = gc
                            CurrentAnnotator.Selected = True
                            ResetAllHandlers(CurrentAnnotator)
                            _SelectedAngle = CurrentAnnotator.RotateAngle
                            _SelectedRect = CurrentAnnotator.Rect

                            _SelectedID = CurrentAnnotator.ID
                            CurrentAnnotator.BaseLocation = _SelectedRect.Location

                            ' This block matches the body of SetMovingOffset, but here
                            ' MovingOffset is made relative to the cursor and IsSelected is
                            ' raised.
                            If SelectedList.Contains(gc) = False Then

                                SelectedList.Clear()

                                AddToSelection(gc)

                                gc.CustomSelected = False

                                RaiseEvent IsSelected(CurrentAnnotator)
                            Else
                                For n As Integer = 0 To SelectedList.Count - 1

                                    If SelectedList(n) Is gc And gc.CustomSelected = True Then
                                        SelectedList(n).Selected = False
                                        SelectedList(n).CustomSelected = False
                                        gc.BuildImage()

                                        AssembleBitmap()
                                    ElseIf SelectedList(n) Is gc And gc.CustomSelected = False Then
                                        SelectedList(n).CustomSelected = True
                                        SelectedList(n).BuildImage()

                                        AssembleBitmap()
                                    Else
                                        SelectedList(n).CustomSelected = True
                                        SelectedList(n).Selected = False

                                    End If
                                Next
                            End If


                            ' The clicked layer becomes draggable at once, with the same
                            ' cursor-relative offset as the plain drag above.
                            MouseMoving = True

                            MovingOffset.X = l.X - gc.Rect.X
                            MovingOffset.Y = l.Y - gc.Rect.Y

                            Exit For
                        End If
                    End If
                Else
                    ' Every layer that the scan passes without a hit loses Selected, but only
                    ' while a current layer exists. The moving and rotating flags and the current
                    ' layer's resize mode are also reset.
                    MouseMoving = False
                    MouseRotating = False
                    If Not IsNothing(CurrentAnnotator) Then
                        CurrentAnnotator.IsResizing = eResizing.None
                        gc.Selected = False
                    End If


                End If

            Next
        Else
            ' With Shift held and no handle matched, the first unlocked layer under the cursor is
            ' toggled in or out of the group.
            For Each gc As Annotater In gAnnotates
                If gc.IsMouseOver_Object(ml) Then
                    Dim isactive As Boolean = False

                    If Not gc.Locked Then
                        If isactive Then
                            CurrentAnnotator.Selected = False
                            CurrentAnnotator = gc
                            CurrentAnnotator.Selected = True

                            MouseMoving = True
                            ResetAllHandlers(CurrentAnnotator)
                            MovingOffset.X = l.X - gc.Rect.X
                            MovingOffset.Y = l.Y - gc.Rect.Y
                            Exit For
                        Else
                            If gc.Selected Then
                                isactive = True
                            End If
                        End If

                        ' With a current layer, Shift-clicking toggles the hit layer's membership.
                        ' Removing it clears both flags and redraws it. Adding it marks it
                        ' CustomSelected while the current layer stays primary.
                        If CurrentAnnotator IsNot Nothing Then

                            If SelectedList.Contains(gc) Then
                                SelectedList.Remove(gc)
                                gc.Selected = False
                                gc.CustomSelected = False
                                gc.BuildImage()

                                AssembleBitmap()
                            Else
                                AddToSelection(gc)
                                gc.CustomSelected = True


                            End If


                            RaiseEvent IsSelected(CurrentAnnotator)

                            Exit Sub

                        End If
                        ' With no current layer, the first unlocked hit becomes current and joins
                        ' the group.
                        If gc.Locked = False Then
                            If Not SelectedList.Contains(gc) Then
                                AddToSelection(gc)
                            End If

                            CurrentAnnotator = gc
                            CurrentAnnotator.Selected = True
                            ResetAllHandlers(CurrentAnnotator)
                            AssembleBitmap()
                            RaiseEvent IsSelected(CurrentAnnotator)
                            Exit Sub
                        End If
                    End If


                End If
            Next

        End If
        ' The Shift branch never sets IsMouseOver, so a Shift-press that found no unlocked layer
        ' also ends here and clears the selection.
        If IsMouseOver = False Then
            ' The press is converted to the parent's client coordinates and acts only when it
            ' falls inside the parent's visible area. It is also ignored while _Left marks the
            ' pointer as outside the control.
            If Parent.ClientRectangle.Contains(Parent.PointToClient(PointToScreen(e.Location))) Then
                If Not _Left Then
                    UnselectCurrentAnotate()
                    If SelectedList Is Nothing Then
                        SelectedList = New List(Of Annotater)

                    End If

                    For Each a As Annotater In gAnnotates
                        a.Selected = False
                        a.CustomSelected = False
                    Next
                    SelectedList.Clear()
                    ' PanStart is recorded in zoom-adjusted canvas units for a pan that starts on
                    ' empty space.
                    PanStart = New Point(l.X, l.Y)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Syncs group membership from a layer tree. Node n is taken to be gAnnotates(n), so both must
    ''' have the same order and count, and column 5 holds the group checkbox.
    ''' </summary>
    Public Sub LstLayers_CustomSelectionChanged(dgvLayers As DevExpress.XtraTreeList.TreeList)

        For n As Integer = 0 To dgvLayers.Nodes.Count - 1

            ' Checked layers join the group as CustomSelected. Their BaseLocation is reset to
            ' their current position so a group move starts from there, and _Redraw with
            ' BuildImage(True) makes them rebuild with the new marking.
            If CBool(dgvLayers.Nodes.Item(n).GetValue(5)) Then
                gAnnotates(n).Selected = False
                gAnnotates(n).CustomSelected = True
                AddToSelection(gAnnotates(n))

                gAnnotates(n).BaseLocation = gAnnotates(n).Rect.Location
                gAnnotates(n)._Redraw = True
                gAnnotates(n).BuildImage(True)
            Else
                ' Unchecked layers lose CustomSelected and are removed from SelectedList, then
                ' redrawn.
                gAnnotates(n).CustomSelected = False
                SelectedList.Remove(gAnnotates(n))

                gAnnotates(n)._Redraw = True
                gAnnotates(n).BuildImage(True)
            End If


        Next
        ' If there is no current layer, the focused node becomes current. Any failure in that
        ' lookup, such as an index out of range, is swallowed, so the sync still completes.
        Try

            If CurrentAnnotator Is Nothing Then
                If dgvLayers.FocusedNode IsNot Nothing Then
                    CurrentAnnotator = gAnnotates(dgvLayers.Nodes.IndexOf(dgvLayers.FocusedNode))
                End If
            End If
        Catch ex As Exception

        End Try
        ' Order runs on the current layer, which may still be Nothing, before the picture is
        ' recomposed.
        Order(CurrentAnnotator)
        AssembleBitmap()
    End Sub
    ''' <summary>
    ''' _Left is set here and cleared on enter. Mouse-down reads it to decide whether a press on
    ''' empty space clears the selection.
    ''' </summary>
    Protected Overrides Sub OnMouseLeave(ByVal e As EventArgs)
        _Left = True
        MyBase.OnMouseLeave(e)

    End Sub
    Protected Overrides Sub OnMouseEnter(ByVal e As EventArgs)
        _Left = False

        MyBase.OnMouseEnter(e)
    End Sub
    ''' <summary>
    ''' Paints the rubber-band preview of the shape being drawn. It draws _tp, which mouse-move
    ''' rebuilds, with a 2-pixel black pen, and any exception during painting is swallowed.
    ''' </summary>
    Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)

        Try
            MyBase.OnPaint(e)
            If Selectable = False Then


                Select Case CanvasDrawMode
                    Case DrawModes.Curve
                        ' Curves, polylines and Béziers need at least two points, so the preview
                        ' is skipped before the second point exists.
                        If _tp.Count < 2 Then Exit Sub
                        Using pn As New Pen(Color.Black, 2)
                            e.Graphics.DrawCurve(pn, _tp.ToArray())
                        End Using
                        Exit Select
                    Case DrawModes.Arc

                        ' The Arc mode draws no preview.
                        Exit Select
                    Case DrawModes.Bezier
                        ' GDI+ DrawBeziers accepts only 3n+1 points (4, 7, 10 and so on) and
                        ' throws otherwise. The catch drops the last point and retries once. For
                        ' example, 5 points become 4 and draw, while 6 points become 5, still
                        ' fail, and show nothing.
                        Try


                            If _tp.Count < 2 Then Exit Sub
                            Using pn As New Pen(Color.Black, 2)
                                e.Graphics.DrawBeziers(pn, _tp.ToArray())
                            End Using
                        Catch ex As Exception
                            Try
                                _tp.RemoveAt(_tp.Count - 1)
                                Using pn As New Pen(Color.Black, 2)
                                    e.Graphics.DrawBeziers(pn, _tp.ToArray())
                                End Using

                            Catch

                            End Try

                        End Try
                    Case DrawModes.Polyline
                        If _tp.Count < 2 Then Exit Sub
                        Using pn As New Pen(Color.Black, 2)
                            e.Graphics.DrawLines(pn, _tp.ToArray())
                        End Using
                        Exit Select
                    Case DrawModes.Path
                        Using pn As New Pen(Color.Black, 2)
                            ' The Path mode draws gPath, which grows during a left-button drag in
                            ' mouse-move.
                            e.Graphics.DrawPath(pn, gPath)
                        End Using
                        Exit Select
                End Select
            Else
                ' Outside drawing mode, _tp is cleared so that an old preview cannot reappear
                ' after returning to drawing.
                _tp.Clear()
            End If
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Reports the cursor position, then either rebuilds the drawing preview or carries on the
    ''' gesture that mouse-down armed. Without a button pressed, it updates the hover cursor
    ''' instead.
    ''' </summary>
    Private Sub Canvas_MouseMove(sender As Object, e As MouseEventArgs) Handles Me.MouseMove
        Try
            ' CInt rounds halves to even, so e.X = 5 at zoom 2 reports 2, and e.X = 7 reports 4.
            Dim lx As Integer = CInt(e.X / ZoomFactor)
            Dim ly As Integer = CInt(e.Y / ZoomFactor)
            RaiseEvent CursorPosition(lx, ly)
            If Selectable = False Then
                Cursor = Cursors.Cross
                ' Invalidate makes OnPaint redraw the preview with the _tp built just below.
                Invalidate()
                Select Case CanvasDrawMode
                    Case DrawModes.Curve

                        ' _tp is rebuilt on each move as the committed points plus the live cursor
                        ' point, which gives a rubber-band segment to the pointer.
                        _tp = New List(Of PointF)
                        _tp.AddRange(_TPoints)
                        _tp.Add(CType(e.Location, PointF))

                        Exit Select
                    Case DrawModes.Arc

                        Exit Select
                    Case DrawModes.Bezier


                        _tp = New List(Of PointF)
                        Try

                            _tp.AddRange(_TPoints)

                            ' In Bézier mode, the cursor point is not added when it equals a
                            ' committed point, which keeps a duplicate out of the point count.
                            If Not _tp.Contains(CType(e.Location, PointF)) Then
                                _tp.Add(CType(e.Location, PointF))
                            End If
                        Catch ex As Exception
                            Try

                                _tp.RemoveAt(_tp.Count - 1)
                            Catch

                            End Try
                        End Try


                    Case DrawModes.Polyline
                        _tp = New List(Of PointF)
                        _tp.AddRange(_TPoints)
                        _tp.Add(CType(e.Location, PointF))

                        Exit Select
                    Case DrawModes.Path
                        If e.Button = Windows.Forms.MouseButtons.Left Then
                            ' A left drag in Path mode adds a zero-length segment at the cursor,
                            ' so gPath collects the traced positions.
                            gPath.AddLine(e.X, e.Y, e.X, e.Y)
                        End If
                        Exit Select
                End Select
            Else
                If CurrentAnnotator Is Nothing Then Exit Sub
                If CurrentAnnotator.IsCover Or CurrentAnnotator.IsBaseLayer Then

                End If

                ' In selection mode, leftover drawing points are discarded.
                _TPoints.Clear()
                Dim l As New PointF(e.X / ZoomFactor, e.Y / ZoomFactor)


                Dim ml As New PointF(l.X + _imageXY.X, l.Y + _imageXY.Y)
                If e.Button = Windows.Forms.MouseButtons.Left Then

                    If MouseMoving Then
                        Dim isshift As Boolean = My.Computer.Keyboard.ShiftKeyDown
                        ' RectXY gets the new top-left l minus MovingOffset and the Shift state.
                        ' Only when it returns True are the selection rectangle and the picture
                        ' refreshed.
                        If CurrentAnnotator.RectXY(l.X - MovingOffset.X, l.Y - MovingOffset.Y, isshift) Then

                            SetSelectionRect()
                            AssembleBitmap()
                        End If


                    ElseIf MouseRotating Then

                        ' Rotation follows the cursor in image coordinates (ml). SetPointsCurrent
                        ' refreshes the handle positions before recomposing, and the rotation
                        ' cursor is set again on each move.
                        CurrentAnnotator.SetRotatingAngle(ml)
                        SetPointsCurrent()
                        AssembleBitmap()

                        If CurrentAnnotator IsNot Nothing Then
                            Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Rot)
                        End If
                    ElseIf Not IsNothing(CurrentAnnotator) Then
                        If CurrentAnnotator.IsResizing <> eResizing.None Then

                            ' Resize works against the BaseSize recorded at mouse-down. Listeners
                            ' receive the new width and height on every move.
                            CurrentAnnotator.Resize(ml)
                            SetPointsCurrent()
                            AssembleBitmap()

                            RaiseEvent AnnotatorResizeing(CurrentAnnotator.Rect.Width, CurrentAnnotator.Rect.Height)
                        Else
                            ' A left drag with no gesture armed only keeps PanStart at the cursor.
                            PanStart = New Point(l.X, l.Y)

                        End If
                    Else
                        PanStart = New Point(l.X, l.Y)

                    End If
                Else
                    ' With no button held, the cursor shows which handle is under the pointer, in
                    ' the same priority order as mouse-down. The MouseOver flags note that a
                    ' special cursor is showing, so the default can be restored when the pointer
                    ' leaves.
                    If Not IsNothing(CurrentAnnotator) Then
                        If IsMouseOver_Rotate(e.Location) Then
                            If MouseOverRotate = False Then

                                MouseOverRotate = True
                            End If
                            Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Rot)
                        ElseIf IsMouseOver_Resize(e.Location) Then
                            If MouseOverResize = False Then

                                MouseOverResize = True
                            End If
                            Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Both)
                        ElseIf IsMouseOver_ResizeTL(e.Location) Then
                            If MouseOverResizeTL = False Then

                                MouseOverResizeTL = True
                            End If
                            Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.BothTL)
                        ElseIf IsMouseOver_ResizeBL(e.Location) Then
                            If MouseOverResizeBL = False Then

                                MouseOverResizeBL = True
                            End If
                            Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.BothBL)
                        Else
                            If IsMouseOver_ResizeHorz(e.Location) Then
                                If MouseOverResizeH = False Then

                                    MouseOverResizeH = True
                                End If
                                Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Horz)
                            ElseIf IsMouseOver_ResizeHorzL(e.Location) Then
                                If MouseOverResizeHL = False Then

                                    MouseOverResizeHL = True
                                End If
                                Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Horz)

                            End If
                            If IsMouseOver_ResizeVert(e.Location) Then
                                If MouseOverResize = False Then

                                    MouseOverResize = True
                                End If
                                Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Vert)
                            ElseIf IsMouseOver_ResizeVertT(e.Location) Then
                                If MouseOverResizeT = False Then

                                    MouseOverResizeT = True
                                End If
                                Cursor.Current = CurrentAnnotator.MakeCursor(eCursorType.Vert)
                            Else
                                ' Over the layer body, SizeAll is set only on entry, tracked by
                                ' MouseOverObject, rather than on every move.
                                If CurrentAnnotator.IsMouseOver_Object(ml) Then
                                    If MouseOverObject = False Then
                                        Me.Cursor = Cursors.SizeAll
                                        MouseOverObject = True
                                    End If

                                Else
                                    ' Leaving every handle and the body restores the default
                                    ' cursor once and clears the flags that triggered it.
                                    If MouseOverResizeH Or MouseOverObject Or MouseOverRotate Or MouseOverResize Or MouseOverResizeBL Or MouseOverResizeTL Then
                                        Me.Cursor = Cursors.Default
                                        MouseOverObject = False
                                        MouseOverRotate = False
                                        MouseOverResize = False
                                        MouseOverResizeH = False

                                    End If
                                End If
                            End If
                        End If
                    End If
                End If
            End If
        Catch ex As Exception

        End Try
    End Sub

#End Region

#End Region

#Region "Constructors"

#End Region

End Class
