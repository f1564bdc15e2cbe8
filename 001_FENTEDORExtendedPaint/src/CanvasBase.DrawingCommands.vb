' Turns the points or path collected while drawing into a new Polyline, Curve or Path layer, and
' keeps two composite buffers built around the selected layer up to date. ConfirmDrawing builds an
' Annotater from the collected input, with bounds from AdjustCurve or AdjustPath, and inserts it
' at index 0 of gAnnotates. It then selects and rebuilds the layer and calls Order,
' AssembleBitmap, RefreshList and AddHistory before raising ObjectAdded. ConfirmAndCloseDrawing
' closes the input first and then goes through ConfirmDrawing. Order splits the layer stack into
' _Pre and _Post around a given layer, and the remaining members report which commands are
' available and drive the layer and context menus.
Imports FENTEDOR.Colors
Imports DevExpress.XtraEditors
Imports System.IO
Imports System.Xml.Serialization
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ImageTools
Imports DevExpress.Utils
Imports System.ComponentModel
Partial Public Class CanvasBase
    Inherits UserControl

    ''' <summary>
    ''' The branch depends on CanvasDrawMode: Polyline and Curve read Points, and Path reads gPath.
    ''' Any other mode skips straight to the closing steps, which reset the cursor, rebuild the
    ''' buffers and raise PolylineConfirmed and DrawModeChanged(False).
    ''' </summary>
    Public Sub ConfirmDrawing()
        If CanvasDrawMode = DrawModes.Polyline Then
            Dim xPts As New List(Of Integer)
            Dim yPts As New List(Of Integer)
            For i = 0 To Points.Count - 1
                xPts.Add(Points.Item(i).X)
                yPts.Add(Points.Item(i).Y)
            Next
            ' Min and Max throw on an empty sequence, so this branch needs at least one point in
            ' Points.
            Dim sx As Integer = xPts.Min()
            Dim sy As Integer = yPts.Min()
            ' The layer is 10 pixels larger than the point span in each direction, and the points
            ' are shifted to sit 5 pixels in from its corner. For example, points (20,30) and
            ' (60,80) give sx 20 and sy 30, a 50 by 60 layer at (15,25), and local points (5,5)
            ' and (45,55).
            Dim Cx As Integer = xPts.Max() - xPts.Min() + 10
            Dim Cy As Integer = yPts.Max() - yPts.Min() + 10
            Dim nPoints As New List(Of PointF)
            For np = 0 To Points.Count - 1
                nPoints.Add(New PointF(Points(np).X - sx + 5, Points(np).Y - sy + 5))
            Next
            Dim AP As New Annotater()
            With AP
                .IsLoading = True
                .AnnotaterType = Enums.ObjectModes.PolyLine
                .PolyLine.AddRange(nPoints)
                .BorderLine = Drawing2D.DashStyle.Solid
                .BorderWidth = 1
                .BorderColor = _BaseDrawColor
                .ShapeFillColor = _BaseFillColor
                .ObjectWidth = Cx
                .ObjectHeight = Cy
                .Title = "Polyline"
                .Object_X = sx - 5
                .Object_Y = sy - 5
                .IsLoading = False
            End With

            ' Index 0 is the top of the stack, because Order draws from the last index down to 0,
            ' so the new layer is painted over every existing one.
            gAnnotates.Insert(0, AP)
            ' The old current layer is unselected before the new one is made current, added to
            ' SelectedList and flagged Selected.
            UnselectCurrentAnotate()
            CurrentAnnotator = gAnnotates(0)
            AddToSelection(CurrentAnnotator)
            gAnnotates(0).Selected = True
            RebuildCurrent()
            ' Width grows by one pixel after RebuildCurrent, so the final layer is one pixel wider
            ' than Cx; the Curve and Path branches repeat this step.
            CurrentAnnotator.ObjectWidth += 1
            ' Order runs only after the layer is selected and resized, so the stack is split
            ' around it in its final size.
            Order(CurrentAnnotator)
            AssembleBitmap(False)
            ' Clearing Points ends the stroke, so the next drawing starts from no points.
            Points.Clear()
            Selectable = True
            RefreshList()
            ' History receives the new layer itself here, while the Curve and Path branches pass
            ' its CopyOldID.
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.None, gAnnotates(0))

            RaiseEvent ObjectAdded(CurrentAnnotator)

        ElseIf CanvasDrawMode = DrawModes.Curve Then
            ' AdjustCurve gives bounds 50 pixels beyond the point span on every side, and
            ' subtracting the corner puts the points 50 pixels inside the layer. For example, x
            ' values from 100 to 300 give cX 50, cW 300 and local x from 50 to 250.
            Dim aBounds As RectangleF = AdjustCurve(Points)
            Dim cX As Integer = aBounds.X
            Dim cY As Integer = aBounds.Y
            Dim cW As Integer = aBounds.Width
            Dim cH As Integer = aBounds.Height
            Dim nPoints As New List(Of PointF)
            For np = 0 To Points.Count - 1
                nPoints.Add(New PointF(Points(np).X - cX, Points(np).Y - cY))
            Next

            Dim Acv As New Annotater()
            With Acv
                .IsLoading = True
                .AnnotaterType = Enums.ObjectModes.Curve
                .PolyLine.AddRange(nPoints)
                .BorderLine = Drawing2D.DashStyle.Solid
                .BorderWidth = 1
                ' The curve outline uses a fixed gray, while the Polyline and Path layers take
                ' _BaseDrawColor.
                .BorderColor = Color.Gray
                .ShapeFillColor = _BaseFillColor
                .ObjectWidth = cW
                .ObjectHeight = cH
                .Title = "Curve"
                .Object_X = cX
                .Object_Y = cY
                .SetScale()
                .IsLoading = False
            End With
            gAnnotates.Insert(0, Acv)
            UnselectCurrentAnotate()
            CurrentAnnotator = gAnnotates(0)
            AddToSelection(CurrentAnnotator)
            gAnnotates(0).Selected = True
            RebuildCurrent()
            CurrentAnnotator.ObjectWidth += 1
            Order(CurrentAnnotator)
            AssembleBitmap(False)
            Points.Clear()
            Selectable = True
            RefreshList()
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.None, _
                               gAnnotates(0).CopyOldID)
            RaiseEvent ObjectAdded(CurrentAnnotator)
        ElseIf CanvasDrawMode = DrawModes.Path Then
            Dim sx As Integer = 0
            Dim sy As Integer = 0
            Dim cx As Integer = Image.Width
            Dim cy As Integer = Image.Height
            Dim bmp As Bitmap = New Bitmap(cx, cy)
            bmp.Dispose()

            Dim ap As Annotater = New Annotater

            ' The bounds carry a 5 pixel margin and are 15 pixels wider and taller than the path.
            ' Object_X then subtracts another 5, so the layer starts 10 pixels before the leftmost
            ' path point.
            ' The stroke was recorded in control pixels; the layer is placed in image pixels.
            gPath.Transform(New Drawing2D.Matrix(1 / ZoomFactor, 0, 0, 1 / ZoomFactor, 0, 0))
            Dim bounds As RectangleF = AdjustPath(gPath)

            With ap
                .IsLoading = True
                .AnnotaterType = Enums.ObjectModes.Path
                .gPath = gPath.Clone
                .BorderLine = Drawing2D.DashStyle.Solid
                .BorderWidth = 1
                .BorderColor = _BaseDrawColor
                .ShapeFillColor = _BaseFillColor
                .ObjectWidth = bounds.Width
                .ObjectHeight = bounds.Height
                .Title = "Path"
                .Object_X = bounds.X - 5
                .Object_Y = bounds.Y - 5
                .SetScale()

                .IsLoading = False
            End With
            ' A fresh GraphicsPath replaces the recorded one so the next stroke starts empty; the
            ' layer keeps its own clone made above.
            gPath = New Drawing2D.GraphicsPath
            gAnnotates.Insert(0, ap)
            UnselectCurrentAnotate()
            CurrentAnnotator = gAnnotates(0)
            AddToSelection(CurrentAnnotator)
            gAnnotates(0).Selected = True
            RebuildCurrent()
            CurrentAnnotator.ObjectWidth += 1
            Order(CurrentAnnotator)
            AssembleBitmap(False)
            Points.Clear()
            Selectable = True
            RefreshList()
            AddHistory(Enums.ActionTypes.AddedNewLayer, Enums.LayerProperties.None, _
                        gAnnotates(0).CopyOldID)
            RaiseEvent ObjectAdded(CurrentAnnotator)

        End If
        ' These closing steps run for every mode, including modes with no branch above, and Order
        ' runs again with the same CurrentAnnotator.
        Me.Cursor = Cursors.Arrow
        Order(CurrentAnnotator)
        RaiseEvent PolylineConfirmed()
        RaiseEvent DrawModeChanged(False)
    End Sub

    ''' <summary>
    ''' Simulates a single left-button release at (5,5) in control coordinates by calling the
    ''' MouseUp handler directly.
    ''' </summary>
    Public Sub DoClick()
        Canvas_MouseUp(Me, New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0))
    End Sub

    ''' <summary>
    ''' Returns the bounding box of the points widened by 50 on each side, so width and height equal
    ''' the span plus 100. Min on an empty list throws, so at least one point is required.
    ''' </summary>
    Private Function AdjustCurve(ByRef _pts As List(Of PointF)) As RectangleF
        Dim _xPts As List(Of Single) = New List(Of Single)
        Dim _yPts As List(Of Single) = New List(Of Single)
        For Each pPt As PointF In _pts
            _xPts.Add(pPt.X)
            _yPts.Add(pPt.Y)
        Next
        For Each pPt As PointF In _pts
            pPt.X = pPt.X - _xPts.Min
            pPt.Y = pPt.Y - _yPts.Min
        Next
        Return New RectangleF(_xPts.Min - 50, _yPts.Min - 50, _xPts.Max - _xPts.Min + 100, _yPts.Max - _yPts.Min + 100)
    End Function

    ''' <summary>
    ''' Reads the points through PathData; an empty path yields no points, and Min then throws.
    ''' </summary>
    Private Function AdjustPath(ByRef gPath As Drawing2D.GraphicsPath) As RectangleF
        Dim _xPts As List(Of Single) = New List(Of Single)
        Dim _yPts As List(Of Single) = New List(Of Single)
        Dim orig = gPath.PathData.Points
        For Each pPt As PointF In orig
            _xPts.Add(pPt.X)
            _yPts.Add(pPt.Y)
        Next
        For Each pPt In gPath.PathData.Points
            pPt.X = pPt.X - _xPts.Min()
            pPt.Y = pPt.Y - _yPts.Min()
        Next
        Return New RectangleF(_xPts.Min - 5, _yPts.Min - 5, _xPts.Max - _xPts.Min + 15, _yPts.Max - _yPts.Min + 15)
    End Function

    ''' <summary>
    ''' For Bezier, Curve and Polyline, the first point is appended to both _TPoints and _Points so
    ''' the shape ends where it began, and then ConfirmDrawing builds the layer.
    ''' </summary>
    Public Sub ConfirmAndCloseDrawing()
        ' Closing needs at least 3 points. Path mode is checked separately because it closes the
        ' GraphicsPath and does not use _Points.
        If _Points.Count >= 3 AndAlso Not CanvasDrawMode = DrawModes.Path Then
            ' Arc has no closing action here, and None with three or more points discards the
            ' collected points and path without building a layer.
            If CanvasDrawMode = DrawModes.Arc Then
            ElseIf CanvasDrawMode = DrawModes.Bezier Then
                ' ConfirmDrawing has no Bezier branch, so after closing only its shared closing
                ' steps run.
                _TPoints.Add(_TPoints.First())
                _Points.Add(_Points.First())
                ConfirmDrawing()
            ElseIf CanvasDrawMode = DrawModes.Curve Then
                _TPoints.Add(_TPoints.First())
                _Points.Add(_Points.First())
                ConfirmDrawing()
            ElseIf CanvasDrawMode = DrawModes.None Then
                _TPoints = New List(Of PointF)
                _Points = New List(Of PointF)
                gPath = New Drawing2D.GraphicsPath
            ElseIf CanvasDrawMode = DrawModes.Polyline Then
                _TPoints.Add(_TPoints.First())
                _Points.Add(_Points.First())
                ConfirmDrawing()
            End If
        ElseIf CanvasDrawMode = DrawModes.Path Then
            ' The closing segment joins the last path point back to the first. If this or
            ' ConfirmDrawing throws, for example when nothing was recorded, the drawing is
            ' cancelled instead.
            Try
                gPath.AddLine(gPath.PathPoints.Last, gPath.PathPoints.First)
                ConfirmDrawing()
            Catch ex As Exception
                CancelDrawing()
            End Try
        Else
            ' Reached when any mode other than Path has fewer than 3 points, Arc included.
            MsgBox("To close a polyline, at least 3 points are needed.")
        End If
    End Sub
    ''' <summary>
    ''' Removes the last entry from both lists together. The guard checks only _Points, so _TPoints
    ''' must hold at least as many entries or RemoveAt(-1) throws.
    ''' </summary>
    Public Sub RemoveLastPoint()
        If _Points.Count > 0 Then
            _TPoints.RemoveAt(_TPoints.Count - 1)
            _Points.RemoveAt(_Points.Count - 1)
        End If
    End Sub

    ''' <summary>
    ''' Builds two buffers around obj. _Pre starts as a copy of _Image and receives every layer
    ''' except obj, while _Post receives only the layers above obj. With layers C, B and A at
    ''' indices 2, 1 and 0 and obj B, C goes to _Pre and A goes to both, giving _Pre as image+C+A
    ''' and _Post as A.
    ''' </summary>
    Sub Order(obj As Object) Handles Me.IsSelected
        ' Also runs on the IsSelected event, and does nothing before initialization or while
        ' SkipBuffer is set.
        If Not IsInitialized Then Exit Sub
        If SkipBuffer Then Exit Sub
        If gAnnotates Is Nothing Then gAnnotates = New List(Of Annotater)
        ' While _Image is Nothing nothing is rebuilt, so the previous buffers stay as they were.
        If Not IsNothing(_Image) Then
            ' The old buffers are disposed before replacement so their bitmaps are released on
            ' each rebuild.
            If _Pre IsNot Nothing Then
                _Pre.Dispose()
                _Pre = Nothing
            End If
            If _Post IsNot Nothing Then
                _Post.Dispose()
                _Post = Nothing
            End If
            _Pre = _Image.Clone
            ' A new Bitmap starts fully transparent, so _Post holds only what the loop draws on
            ' it.
            _Post = New Bitmap(_Pre.Width, _Pre.Height)
            Dim pIsBase As Boolean = False
            Dim Gx As Graphics = Graphics.FromImage(_Pre)
            Dim Gy As Graphics = Graphics.FromImage(_Post)
            Gx.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
            Gy.SmoothingMode = Drawing2D.SmoothingMode.HighSpeed
            For i = gAnnotates.Count - 1 To 0 Step -1
                If gAnnotates(i) Is obj Then
                    pIsBase = True
                ElseIf Not gAnnotates(i) Is obj Then
                    ' Layers below obj, or every layer when obj is Nothing or not in the list, go
                    ' to _Pre only, and _Post then stays empty.
                    If Not pIsBase Then
                        If gAnnotates(i).IsMaskActive Then
                            ' A masked layer's mask is refreshed only here, below obj, and only
                            ' when obj has its ID or is its MaskLayer; masked layers above obj
                            ' reuse their last AppliedMask.
                            If obj IsNot Nothing AndAlso (obj.Id = gAnnotates(i).ID Or obj.ID = gAnnotates(i).MaskLayer) Then gAnnotates(i).RefreshMask()
                            ' Masked layers are drawn from their AppliedMask bitmap at the origin
                            ' instead of through DrawIt, and are skipped while that bitmap is
                            ' Nothing.
                            If gAnnotates(i).AppliedMask IsNot Nothing Then Gx.DrawImage(gAnnotates(i).AppliedMask, 0, 0)
                        Else
                            gAnnotates(i).DrawIt(Gx, 100)
                        End If
                    Else
                        If gAnnotates(i).IsMaskActive Then
                            If gAnnotates(i).AppliedMask IsNot Nothing Then
                                Gy.DrawImage(gAnnotates(i).AppliedMask, 0, 0)
                                Gx.DrawImage(gAnnotates(i).AppliedMask, 0, 0)
                            End If
                        Else
                            gAnnotates(i).DrawIt(Gx, 100)
                            gAnnotates(i).DrawIt(Gy, 100)
                        End If
                    End If
                End If
            Next
            ' Only the Graphics objects are disposed; _Pre and _Post stay alive as fields until
            ' the next rebuild.
            Gx.Dispose()
            Gy.Dispose()
        End If
    End Sub

    Public Sub CheckProp(_obj As Annotater)
        RaiseEvent CheckProperties(_obj)
    End Sub
    ''' <summary>
    ''' Raising IsSelected with CurrentAnnotator also runs Order, which handles that event.
    ''' </summary>
    Public Sub CheckSelection()
        RaiseEvent IsSelected(CurrentAnnotator)
    End Sub
    Public Function CanUndo() As Boolean
        Return NewHistoryController.HasUndo
    End Function
    Public Function CanRedo() As Boolean
        Return NewHistoryController.HasRedo
    End Function
    ''' <summary>
    ''' The checks below gate commands on the selection. Duplicate, align and arrange need a current
    ''' layer and exactly one selected layer. Align to layer, align sizes and adjust spaces need a
    ''' current layer and more than one selected. Merge needs only more than one selected.
    ''' </summary>
    Public Function CanClearSelection() As Boolean
        If SelectedList.Count >= 1 Then Return True

        Return False
    End Function
    Public Function CanDuplicate() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count = 1 Then Return True

        Return False
    End Function
    ''' <summary>
    ''' Only an image on the clipboard enables pasting; other clipboard formats do not.
    ''' </summary>
    Public Function CanPasteFromClipboard() As Boolean
        If Clipboard.ContainsImage Then Return True
        Return False
    End Function
    Public Function CanSaveLayer() As Boolean
        If CurrentAnnotator IsNot Nothing Then Return True
        Return False
    End Function
    Public Function CanRename() As Boolean
        ' Renaming needs a current layer and also that layer's own CanRename.
        If CurrentAnnotator IsNot Nothing Then Return CurrentAnnotator.CanRename
        Return False
    End Function
    Public Function CanMerge() As Boolean
        If SelectedList.Count > 1 Then Return True
        Return False
    End Function
    Public Function CanDelete() As Boolean
        ' Delete needs both a non-empty selection and a current layer.
        If SelectedList.Count >= 1 AndAlso CurrentAnnotator IsNot Nothing Then Return True
        Return False
    End Function
    Public Function CanAlign() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count = 1 Then Return True
        Return False
    End Function
    Public Function CanArrange() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count = 1 Then Return True
        Return False
    End Function
    Public Function CanAlignToLayer() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count > 1 Then Return True
        Return False
    End Function
    Public Function CanAlignSizes() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count > 1 Then Return True
        Return False
    End Function
    Public Function CanAdjustSpaces() As Boolean
        If CurrentAnnotator IsNot Nothing AndAlso SelectedList.Count > 1 Then Return True
        Return False
    End Function
    Public Function CanRasterize() As Boolean
        If CurrentAnnotator IsNot Nothing Then Return True
        Return False
    End Function
    ''' <summary>
    ''' Stores this canvas in the shared mduCodes.MainCanvas on load, so the canvas loaded last is
    ''' the one kept there.
    ''' </summary>
    Private Sub CanvasBase_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        mduCodes.MainCanvas = Me
    End Sub
    ''' <summary>
    ''' A layer serving as mask for another cannot receive a mask itself. Otherwise the modal
    ''' frmMask runs with this canvas as its Canvas. After it closes, the buffers, the layer list
    ''' and the composite bitmap are rebuilt before the form is disposed.
    ''' </summary>
    Private Sub ApplyMaskToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ApplyMaskToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            If CurrentAnnotator.IsUsedAsMask = True Then
                MessageBoxMdu.ShowMessage(Me.FindForm, "Mask", "This layer is used as mask for another layer.", MessageBoxButtons.OK)
            Else
                Dim nMask As New frmMask
                nMask.Canvas = Me
                nMask.ShowDialog()
                Order(CurrentAnnotator)
                RefreshList()
                AssembleBitmap(False)
                nMask.Dispose()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Keeps SelectedList free of duplicates.
    ''' </summary>
    Public Sub AddToSelection(ga As Annotater)
        If SelectedList.Contains(ga) = False Then
            SelectedList.Add(ga)
        End If
    End Sub
    ''' <summary>
    ''' Each role handler sets LayerMode and clears both IsBaseLayer and IsMerge, except the base
    ''' and merge handlers. Those set mode None and turn on only their own flag, so a layer carries
    ''' one role at a time.
    ''' </summary>
    Private Sub NoneToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles NoneToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.None
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub Title1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Title1ToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.Title_1
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub Title2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Title2ToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.Title_2
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub

    Private Sub Image1ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Image1ToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.Image_1
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub Image2ToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles Image2ToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.Image_2
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub BaseLayerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BaseLayerToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.None
            CurrentAnnotator.IsBaseLayer = True
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub MergeLayerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MergeLayerToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.None
            CurrentAnnotator.IsMerge = True
            CurrentAnnotator.IsBaseLayer = False
        End If
    End Sub
    Private Sub SetAsRatingProgressToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetAsRatingProgressToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.Proress
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    Private Sub SetAsStatusLogoBorderToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SetAsStatusLogoBorderToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.LayerMode = Enums.LayerModes.LogoBorder
            CurrentAnnotator.IsBaseLayer = False
            CurrentAnnotator.IsMerge = False
        End If
    End Sub
    ''' <summary>
    ''' Resizes the current layer to the size of its source. An SVG layer with a non-empty SvgImage
    ''' and both sides above 2 is rendered using the smaller side, for example 200 for a 300 by 200
    ''' layer, and takes the rendered size. Every other layer takes the size of the image decoded
    ''' from BaseImage.
    ''' </summary>
    Public Sub RestoreOriginalSize()
        If CurrentAnnotator IsNot Nothing Then
            If CurrentAnnotator.SvgImage IsNot Nothing Then
                If CurrentAnnotator.SvgImage <> "" AndAlso CurrentAnnotator.ObjectHeight > 2 AndAlso CurrentAnnotator.ObjectWidth > 2 Then
                    Dim iNew As Image = ImageTools.Convertor.ImageFromSvg(CurrentAnnotator.SvgImage, Math.Min(CurrentAnnotator.ObjectWidth, CurrentAnnotator.ObjectHeight))
                    ' KeepRatio is switched off for the two assignments and then set to True,
                    ' whatever it was before.
                    CurrentAnnotator.KeepRatio = False
                    CurrentAnnotator.ObjectHeight = iNew.Height
                    CurrentAnnotator.ObjectWidth = iNew.Width
                    CurrentAnnotator.KeepRatio = True
                    iNew.Dispose()
                    iNew = Nothing
                Else
                    Dim iNew As Image = ImageTools.Convertor.ImageFromByte(CurrentAnnotator.BaseImage)
                    CurrentAnnotator.KeepRatio = False
                    CurrentAnnotator.ObjectHeight = iNew.Height
                    CurrentAnnotator.ObjectWidth = iNew.Width
                    CurrentAnnotator.KeepRatio = True
                    iNew.Dispose()
                    iNew = Nothing
                End If
            Else
                Dim iNew As Image = ImageTools.Convertor.ImageFromByte(CurrentAnnotator.BaseImage)
                CurrentAnnotator.KeepRatio = False
                CurrentAnnotator.ObjectHeight = iNew.Height
                CurrentAnnotator.ObjectWidth = iNew.Width
                CurrentAnnotator.KeepRatio = True
                iNew.Dispose()
                iNew = Nothing
            End If
        End If
    End Sub
    ''' <summary>
    ''' Returns the first match from index 0, which is the top of the stack, or Nothing when no
    ''' layer has that mode.
    ''' </summary>
    Public Function GetLayerByType(type As Enums.LayerModes) As Annotater
        For i = 0 To gAnnotates.Count - 1
            If gAnnotates(i).LayerMode = type Then Return gAnnotates(i)
        Next
        Return Nothing
    End Function
    Private Sub ResetOriginalSizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ResetOriginalSizeToolStripMenuItem.Click
        RestoreOriginalSize()
    End Sub

    ''' <summary>
    ''' Applies the custom renderer and the host form's colors to the menu and to each item,
    ''' silently skipping items that reject the colors. It also updates the shared
    ''' mduCodes.GlobalForeColor.
    ''' </summary>
    Private Sub cmsPolyline_Opening(sender As Object, e As CancelEventArgs) Handles cmsPolyline.Opening
        cmsPolyline.Renderer = New MyRenderer
        mduCodes.GlobalForeColor = Me.FindForm.ForeColor
        cmsPolyline.BackColor = Me.FindForm.BackColor
        cmsPolyline.ForeColor = Me.FindForm.ForeColor
        For Each tsi In cmsPolyline.Items
            Try
                tsi.BackColor = Me.FindForm.BackColor
                tsi.ForeColor = Me.FindForm.ForeColor
            Catch ex As Exception

            End Try
        Next
    End Sub

    ''' <summary>
    ''' Image roles and the status / logo role are offered only for non-SVG image layers, and
    ''' rasterizing only for all other layers. The type check below therefore replaces the state set
    ''' from CanRasterize. With no current layer, the items keep their previous state.
    ''' </summary>
    Private Sub mnuLayerMode_DropDownOpening(sender As Object, e As EventArgs) Handles mnuLayerMode.DropDownOpening
        mduCodes.GlobalForeColor = Me.FindForm.ForeColor
        mnuLayerMode.DropDown.BackColor = Me.FindForm.BackColor
        mnuLayerMode.DropDown.ForeColor = Me.FindForm.ForeColor
        If CurrentAnnotator IsNot Nothing Then
            RasterizeLayerToolStripMenuItem.Enabled = CanRasterize()
            If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image AndAlso CurrentAnnotator.IsSVG = False Then
                Image1ToolStripMenuItem.Enabled = True
                Image2ToolStripMenuItem.Enabled = True
                MergeLayerToolStripMenuItem.Enabled = True
                Image1ToolStripMenuItem.Text = "Set as Image"
                Image2ToolStripMenuItem.Text = "Set as Image 2"
                MergeLayerToolStripMenuItem.Text = "Set as Status / Logo Layer (*)"
            Else
                Image1ToolStripMenuItem.Enabled = False
                Image2ToolStripMenuItem.Enabled = False
                MergeLayerToolStripMenuItem.Enabled = False
                Image1ToolStripMenuItem.Text = "Set as Image (Need to rasterize)"
                Image2ToolStripMenuItem.Text = "Set as Image 2 (Need to rasterize)"
                MergeLayerToolStripMenuItem.Text = "Set as Status / Logo Layer (*) (Need to rasterize)"
            End If
            If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image AndAlso CurrentAnnotator.IsSVG = False Then
                RasterizeLayerToolStripMenuItem.Enabled = False
            Else
                RasterizeLayerToolStripMenuItem.Enabled = True
            End If
        End If
    End Sub

    ''' <summary>
    ''' ConvertLayer runs only when a current layer exists.
    ''' </summary>
    Private Sub RasterizeLayerToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles RasterizeLayerToolStripMenuItem.Click
        If CurrentAnnotator IsNot Nothing AndAlso CanRasterize() Then
            ConvertLayer()
        End If
    End Sub

    ''' <summary>
    ''' Colors the drop-down and each of its items from the host form, as the alignment menu below
    ''' does too.
    ''' </summary>
    Private Sub OrderToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles OrderToolStripMenuItem.DropDownOpening
        OrderToolStripMenuItem.DropDown.BackColor = Me.FindForm.BackColor
        OrderToolStripMenuItem.DropDown.ForeColor = Me.FindForm.ForeColor
        For i = 0 To OrderToolStripMenuItem.DropDownItems.Count - 1
            OrderToolStripMenuItem.DropDownItems.Item(i).ForeColor = Me.FindForm.ForeColor
        Next
    End Sub

    Private Sub AlignSelectionToolStripMenuItem_DropDownOpening(sender As Object, e As EventArgs) Handles AlignSelectionToolStripMenuItem.DropDownOpening
        AlignSelectionToolStripMenuItem.DropDown.BackColor = Me.FindForm.BackColor
        AlignSelectionToolStripMenuItem.DropDown.ForeColor = Me.FindForm.ForeColor
        For i = 0 To AlignSelectionToolStripMenuItem.DropDownItems.Count - 1
            AlignSelectionToolStripMenuItem.DropDownItems.Item(i).ForeColor = Me.FindForm.ForeColor
        Next
    End Sub
End Class
