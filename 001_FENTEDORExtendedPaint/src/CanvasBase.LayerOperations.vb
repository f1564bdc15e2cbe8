' Manages the canvas's layer list gAnnotates: it adds, duplicates, deletes, joins, converts and
' reorders layers, tracks the selection, zooms with Ctrl plus the mouse wheel and nudges layers
' with the arrow keys. Index 0 of gAnnotates is the front layer, since new layers and
' BringToFrontAnnotation insert there and SendToBackAnnotation appends at the end. Methods share
' CurrentAnnotator, SelectedList, the per-layer Selected and CustomSelected flags, and the cached
' bitmaps _Pre, _Post, _PreAnnotatedImage and _annotatedImage. Structural edits usually record
' AddHistory, often with GetLayers snapshots taken before and after the change, then call Order
' and AssembleBitmap to redraw.
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging
Imports System.Windows.Forms
Imports System.Runtime.InteropServices
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports DevExpress.XtraBars
Imports DevExpress.XtraLayout
Imports DevExpress.Skins
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraEditors.Repository

Partial Public Class CanvasBase
    Inherits System.Windows.Forms.UserControl


    ''' <summary>
    ''' Adds an image layer at control point pt; nothing is added while _Image is Nothing, although
    ''' SelectedList is still created first.
    ''' </summary>
    Public Sub AddAnnotation(_mImg As Image, pt As PointF, sz As SizeF)
        ' Created on first use so the clearing loop and the Clear call below have a list to work
        ' on.
        If IsNothing(SelectedList) Then
            SelectedList = New List(Of Annotater)
        End If


        If Not IsNothing(_Image) Then
            If Not IsNothing(CurrentAnnotator) Then
                CurrentAnnotator.Selected = False
            End If
            ' Maps pt from control pixels to image coordinates by undoing the zoom and adding the
            ' view offset, e.g. pt (200,100), ZoomFactor 2, _imageXY (10,0) gives (110,50);
            ' BaseLocation below keeps the unscaled pt.
            CurrentAnnotator = New Annotater(_mImg, New PointF(pt.X / ZoomFactor + _imageXY.X, pt.Y / ZoomFactor + _imageXY.Y), sz)
            CurrentAnnotator.AnnotaterType = ObjectModes.Image
            gAnnotates.Insert(0, CurrentAnnotator)
            CurrentAnnotator.BaseLocation = pt
            ' Drops the CustomSelected flag of every previously selected layer before the list is
            ' emptied, so the new layer becomes the only selection.
            For i = 0 To SelectedList.Count - 1
                SelectedList(i).CustomSelected = False
            Next
            SelectedList.Clear()
            AddToSelection(CurrentAnnotator)
            CurrentAnnotator.Selected = True
            AlignToBoundries(Alignments.MiddleCenter)
            CurrentAnnotator.BackOpacity = 100
            RebuildCurrent()
            RaiseEvent ObjectAdded(CurrentAnnotator)
            ' Leaves AnnotaterChanged connected to AddHistory for the new layer only.
            ResetAllHandlers(CurrentAnnotator)
        End If
    End Sub

    ''' <summary>
    ''' Copies the current layer, places it 50 pixels right and down, and makes it the sole
    ''' selection; CurrentAnnotator must be set, and base and cover layers are refused.
    ''' </summary>
    Public Sub DuplicateCurrentLayer()
        If CurrentAnnotator.IsBaseLayer Or CurrentAnnotator.IsCover Then
            MessageBox.Show("The template layers can't be duplicated.")
        Else
            Dim _tmpAnnotator As Annotater
            _tmpAnnotator = CurrentAnnotator.CopyLayer()
            SelectedList.Clear()
            UnselectCurrentAnotate()
            ' The copy stays distinct from the original in the layer list by its title suffix as
            ' well as by its offset position.
            _tmpAnnotator.Title &= " - Copy"
            gAnnotates.Insert(0, _tmpAnnotator)
            gAnnotates.Item(0).BuildImage(False)
            gAnnotates.Item(0).Object_X += 50
            gAnnotates.Item(0).Object_Y += 50
            gAnnotates.Item(0).BorderWidth = 0
            _tmpAnnotator.Selected = True
            CurrentAnnotator = _tmpAnnotator
            AddToSelection(CurrentAnnotator)
            ResetAllHandlers(CurrentAnnotator)
            gAnnotates.Item(0).BuildImage(True)
            ' The net size change is zero; the two assignments just run the ObjectWidth setter
            ' twice without altering the width.
            gAnnotates.Item(0).ObjectWidth += 1
            gAnnotates.Item(0).ObjectWidth += -1
            Order(Nothing)
            RebuildAll()
            Order(CurrentAnnotator)
            SetPointsCurrent()
            AssembleBitmap(False)
            ' History is recorded only after the copy is in the list and current, so the entry
            ' refers to the new layer.
            AddHistory(ActionTypes.AddedNewLayer, LayerProperties.Index, CurrentAnnotator)
            RaiseEvent ObjectAdded(_tmpAnnotator)

        End If
    End Sub

    ''' <summary>
    ''' Removes the current layer and every layer in SelectedList, releases their images, discards
    ''' the cached composite bitmaps and clears the selection.
    ''' </summary>
    Public Sub DeleteAnnotation()
        If Not IsNothing(CurrentAnnotator) Then
            gAnnotates.Remove(CurrentAnnotator)
            For Each ga In SelectedList
                Try
                    ' Image references are released between IsLoading = True and False; each layer
                    ' has its own Try so one failure does not stop the remaining layers from being
                    ' removed.
                    ga.IsLoading = True
                    ga.BaseImage = Nothing
                    ga.BackgroundImage = Nothing
                    ga.BuiltImage = Nothing
                    ga.IsLoading = False
                    gAnnotates.Remove(ga)
                Catch ex As Exception

                End Try
            Next
            ' Recorded after removal, with the removed current layer as the history subject.
            AddHistory(ActionTypes.DeleteSelectedLayer, LayerProperties.Index, CurrentAnnotator)
            RaiseEvent DeleteObject(CurrentAnnotator)
            ' The composite caches may still hold pixels of the removed layers, so they are
            ' disposed and set to Nothing.
            If Not _annotatedImage Is Nothing Then
                _annotatedImage.Dispose()
                _annotatedImage = Nothing
            End If
            If Not _PreAnnotatedImage Is Nothing Then
                _PreAnnotatedImage.Dispose()
                _PreAnnotatedImage = Nothing
            End If
            If Not _Pre Is Nothing Then
                _Pre.Dispose()
                _Pre = Nothing
            End If
            If Not _Post Is Nothing Then
                _Post.Dispose()
                _Post = Nothing
            End If
            UnselectCurrentAnotate()
        End If
    End Sub

    ''' <summary>
    ''' Removes every layer, base and cover layers included, with no confirmation, then records one
    ''' history entry with no layer attached.
    ''' </summary>
    Public Sub ClearAnnotations()
        gAnnotates.Clear()
        AddHistory(ActionTypes.DeleteSelectedLayers, LayerProperties.Index, Nothing)
        RebuildAll()
        RaiseEvent Cleared()
    End Sub

    Public Sub RefreshList()
        RaiseEvent RefreshLayerList()
    End Sub


    ''' <summary>
    ''' Detaches AddHistory from every layer's AnnotaterChanged and attaches it to ga alone; passing
    ''' Nothing leaves no layer connected.
    ''' </summary>
    Public Sub ResetAllHandlers(ByVal ga As Annotater)
        Try
            For i = 0 To gAnnotates.Count - 1
                Try
                    ' Removing a handler that was never attached is a no-op, so the loop can run
                    ' over all layers; removing first also stops ga from getting a second
                    ' subscription that would log each change twice.
                    RemoveHandler gAnnotates.Item(i).AnnotaterChanged, AddressOf AddHistory
                Catch ex As Exception

                End Try
            Next
            If ga IsNot Nothing Then
                AddHandler ga.AnnotaterChanged, AddressOf AddHistory
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Rebuilds the current layer, then every selected layer when more than one is selected.
    ''' </summary>
    Public Sub RebuildCurrent()
        If CurrentAnnotator IsNot Nothing Then
            CurrentAnnotator.BuildImage(False)
        End If
        RebuildCurrents()
    End Sub

    Public Sub RebuildCurrents()
        If SelectedList IsNot Nothing Then
            ' With a single selection nothing is rebuilt here, since RebuildCurrent has already
            ' rebuilt the current layer.
            If SelectedList.Count > 1 Then
                For i = 0 To SelectedList.Count - 1
                    SelectedList.Item(i).BuildImage(False)
                Next
            End If
        End If
    End Sub

    ''' <summary>
    ''' Discards the composite caches, queues a repaint and rebuilds every layer's image.
    ''' </summary>
    Public Sub RebuildAll()
        If _Pre IsNot Nothing Then
            _Pre.Dispose()
            _Pre = Nothing
        End If
        If _Post IsNot Nothing Then
            _Post.Dispose()
            _Post = Nothing
        End If
        If Not _PreAnnotatedImage Is Nothing Then
            _PreAnnotatedImage.Dispose()
            _PreAnnotatedImage = Nothing
        End If
        ' Invalidate only queues a paint message, so the layer rebuilds below finish before the
        ' control actually repaints.
        Me.Invalidate()
        For Each ga In gAnnotates
            ga.BuildImage(False)
        Next
    End Sub

    ''' <summary>
    ''' Flattens a non-image or SVG layer into a plain bitmap layer; an ordinary raster image layer
    ''' is left unchanged.
    ''' </summary>
    Public Sub ConvertLayer()
        If CurrentAnnotator IsNot Nothing Then
            If (CurrentAnnotator.AnnotaterType <> ObjectModes.Image) Or (CurrentAnnotator.AnnotaterType = ObjectModes.Image AndAlso CurrentAnnotator.IsSVG) Then
                ' The rendered image is cloned before the properties below are reset, so the
                ' bitmap keeps the layer's look before conversion.
                Dim _newimage As Image = CType(CurrentAnnotator.BuiltImage.Clone, Image)
                Dim _oldAnnotator As Annotater = CurrentAnnotator.CopyOldID
                With CurrentAnnotator
                    CurrentAnnotator.IsLoading = True
                    .BackgroundImage = CType(_newimage, Bitmap)
                    .SvgImage = ""
                    .SvgObject = New SvgColorExtractor
                    .ColorCol = ""
                    .AnnotaterType = ObjectModes.Image
                    .BackColor = Color.Transparent
                    .BorderLine = Drawing2D.DashStyle.Solid
                    .BorderWidth = 0
                    .BorderOpacity = 100
                    .BackOpacity = 100
                    .Radius = 0
                    .Text = ""
                    CurrentAnnotator.IsLoading = False
                End With
                ' UnselectCurrentAnotate sets CurrentAnnotator to Nothing, so the layer is kept in
                ' _tmp and restored as current and selected.
                Dim _tmp As Annotater = CurrentAnnotator
                UnselectCurrentAnotate()
                CurrentAnnotator = _tmp
                _tmp.Selected = True
                AssembleBitmap(False)
                RefreshList()
                AddHistory(ActionTypes.LayerConverted, LayerProperties.AnnotatorType, _tmp)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Opens the resize dialog filled with the current image size; only an OK result replaces Image
    ''' with the dialog's NewImage and redraws.
    ''' </summary>
    Public Sub ResizeImage()
        Dim _tmp As New frmResizeImage
        _tmp.Text = "Image Size"
        _tmp.Canvas = Me
        _tmp.txtHeight.Text = Me.Image.Height
        _tmp.txtWidth.Text = Me.Image.Width
        Dim _result As DialogResult = _tmp.ShowDialog
        If _result = DialogResult.OK Then
            Me.Image = CType(_tmp.NewImage, Bitmap)
            AssembleBitmap(False)
        End If
    End Sub

    ''' <summary>
    ''' Builds a front-to-back list of CopyOldID copies of every layer, used as before and after
    ''' snapshots for history entries.
    ''' </summary>
    Public Function GetLayers() As List(Of Annotater)
        Dim _layers As New List(Of Annotater)
        For i = 0 To gAnnotates.Count - 1
            _layers.Add(gAnnotates(i).CopyOldID)
        Next
        Return _layers
    End Function

    ''' <summary>
    ''' Merges all selected layers into one image layer the size of the canvas; with one layer or
    ''' none selected nothing happens.
    ''' </summary>
    Public Sub JoinLayers()
        If SelectedList.Count > 1 Then
            Dim _oldAnnotates As List(Of Annotater) = GetLayers()
            AddHistory(ActionTypes.JoinLayers, LayerProperties.None, _oldAnnotates)
            ' MakingChange stays True while layers are drawn, removed and replaced, and is reset
            ' before the final Order and redraw.
            MakingChange = True
            Dim _newOffset As New List(Of PointF)
            Dim _newLayerData As Bitmap = New Bitmap(Me.Image.Width, Me.Image.Height)
            Using g As Graphics = Graphics.FromImage(_newLayerData)
                g.CompositingQuality = CompositingQuality.HighQuality
                g.InterpolationMode = InterpolationMode.HighQualityBicubic
                g.CompositingMode = CompositingMode.SourceOver
                g.PixelOffsetMode = PixelOffsetMode.HighQuality
                g.SmoothingMode = SmoothingMode.HighQuality
                ' Walks from the back of the list to the front so front layers are painted over
                ' back layers with SourceOver; e.g. with indexes 2 and 0 selected, 2 is drawn
                ' first and 0 on top.
                For i = gAnnotates.Count - 1 To 0 Step -1
                    ' A layer counts as selected when either its Selected or its CustomSelected
                    ' flag is set.
                    If gAnnotates.Item(i).Selected = True Or gAnnotates.Item(i).CustomSelected = True Then
                        gAnnotates.Item(i).Selected = False
                        gAnnotates.Item(i).CustomSelected = False
                        gAnnotates.Item(i).BuildImage(False)
                        gAnnotates.Item(i).DrawIt(g, 100)
                        ' CustomSelected is set again after drawing so the layer is marked for
                        ' removal by the next loop.
                        gAnnotates.Item(i).CustomSelected = True
                    End If
                Next
            End Using
            ' Removing from the end backward keeps RemoveAt from shifting indexes the loop has not
            ' visited yet.
            For i = gAnnotates.Count - 1 To 0 Step -1
                If gAnnotates(i).CustomSelected Then
                    gAnnotates.RemoveAt(i)
                End If
            Next
            ' Removes the current layer and any SelectedList entries still in the list, and
            ' discards the composite caches.
            DeleteAnnotation()
            Dim _new As New Annotater
            With _new
                .AnnotaterType = ObjectModes.Image
                .BaseImage = Global.FENTEDOR.ImageTools.Convertor.ByteFromImage(_newLayerData)
                .BackgroundImage = _newLayerData
                .Title = "Joined Layer"
                .Object_X = 0
                .Object_Y = 0
                .ObjectHeight = Image.Height
                .ObjectWidth = Image.Width
                .Selected = True
            End With
            ' The joined layer starts at 0,0 with the full image size and goes in front of all
            ' remaining layers.
            gAnnotates.Insert(0, _new)
            UnselectCurrentAnotate()
            CurrentAnnotator = _new
            ' Self-assignment that runs the ObjectHeight setter again after the layer is current.
            CurrentAnnotator.ObjectHeight = CurrentAnnotator.ObjectHeight
            Dim _newAnnotates As List(Of Annotater) = GetLayers()
            MakingChange = False
            Order(Nothing)
            AssembleBitmap(False)
            ' Second history entry holding the state after the join, matching the before-snapshot
            ' recorded at the start.
            AddHistory(ActionTypes.JoinLayers, LayerProperties.None, GetLayers)
            RefreshList()
        End If
    End Sub

    ''' <summary>
    ''' Linear search returning the first layer whose ID matches, or Nothing when none matches or
    ''' the scan throws.
    ''' </summary>
    Public Function GetLayerByID(_LayerID As String) As Annotater
        Try
            For i = 0 To gAnnotates.Count - 1
                If gAnnotates.Item(i).ID = _LayerID Then
                    Return gAnnotates.Item(i)
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns the index of the first layer with a matching ID, and 0 when none matches or the scan
    ''' throws, so a miss and the front layer give the same value.
    ''' </summary>
    Public Function GetLayerIndexByID(_LayerID As String) As Integer
        Try
            For i = 0 To gAnnotates.Count - 1
                If gAnnotates.Item(i).ID = _LayerID Then
                    Return i
                End If
            Next
            Return 0
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' Returns the first layer flagged IsBaseLayer, or Nothing when there is none.
    ''' </summary>
    Public Function BaseLayer() As Annotater
        Try
            For i = 0 To gAnnotates.Count - 1
                If gAnnotates.Item(i).IsBaseLayer Then
                    Return gAnnotates.Item(i)
                End If
            Next
            Return Nothing
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Same scan as BaseLayer, reporting only whether a base layer exists.
    ''' </summary>
    Public Function HasBaseLayer() As Boolean
        Try
            For i = 0 To gAnnotates.Count - 1
                If gAnnotates.Item(i).IsBaseLayer Then
                    Return True
                End If
            Next
            Return False
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Saves the layer's built image as PNG. A cancelled dialog does nothing, and any error,
    ''' including one with no current layer, is reported in a message box.
    ''' </summary>
    Public Sub SaveLayerAsImage()
        Try
            Dim _sfd As New SaveFileDialog
            With _sfd
                .Filter = "Portable Network Graphic (*.png)|*.png"
                ' The layer title is offered as the default file name.
                .FileName = CurrentAnnotator.Title

                If _sfd.ShowDialog = Windows.Forms.DialogResult.OK Then
                    ' Saves BuiltImage, the rendered layer, not its source BaseImage.
                    CurrentAnnotator.BuiltImage.Save(.FileName, System.Drawing.Imaging.ImageFormat.Png)
                End If
            End With
        Catch ex As Exception
            MessageBox.Show("The layer could not be saved: " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Moves the current layer to the end of the list, the back of the drawing order, with history
    ''' snapshots taken before and after.
    ''' </summary>
    Public Sub SendToBackAnnotation()
        If Not IsNothing(CurrentAnnotator) Then
            AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.Index, GetLayers)
            Dim _order As Integer = gAnnotates.IndexOf(CurrentAnnotator)
            gAnnotates.Remove(CurrentAnnotator)
            ' Inserting at Count appends; unlike SendBackward there is no check for a layer that
            ' is already last, so the history pair is recorded even when nothing moves.
            gAnnotates.Insert(gAnnotates.Count, CurrentAnnotator)
            CurrentAnnotator = Nothing
            CurrentAnnotator = gAnnotates.Last
            CurrentAnnotator.Selected = True
            Order(CurrentAnnotator)
            Call AssembleBitmap(False)
            AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.Index, GetLayers)
            RaiseEvent CheckProperties(CurrentAnnotator)
            RaiseEvent RefreshLayerList()
        End If
    End Sub

    ''' <summary>
    ''' Moves the current layer one step toward the back, e.g. from index 2 to 3; a layer already
    ''' last is left alone and no history is written.
    ''' </summary>
    Public Sub SendBackward()
        If Not IsNothing(CurrentAnnotator) Then
            Dim _order As Integer = gAnnotates.IndexOf(CurrentAnnotator)
            If _order <> gAnnotates.Count - 1 Then
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                gAnnotates.Remove(CurrentAnnotator)
                ' After Remove the list is one shorter, so inserting at _order + 1 places the
                ' layer just behind its former back neighbour.
                gAnnotates.Insert(_order + 1, CurrentAnnotator)
                CurrentAnnotator = Nothing
                CurrentAnnotator = gAnnotates(_order + 1)
                CurrentAnnotator.Selected = True
                Order(CurrentAnnotator)
                Call AssembleBitmap(False)
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                RaiseEvent CheckProperties(CurrentAnnotator)
                RaiseEvent RefreshLayerList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the current layer to index 0, the front of the drawing order, recording history before
    ''' and after.
    ''' </summary>
    Public Sub BringToFrontAnnotation()
        If Not IsNothing(CurrentAnnotator) Then
            AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
            Dim _order As Integer = gAnnotates.IndexOf(CurrentAnnotator)
            gAnnotates.Remove(CurrentAnnotator)
            gAnnotates.Insert(0, CurrentAnnotator)
            CurrentAnnotator = Nothing
            CurrentAnnotator = gAnnotates.First
            CurrentAnnotator.Selected = True
            Order(CurrentAnnotator)
            Call AssembleBitmap(False)
            AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
            RaiseEvent CheckProperties(CurrentAnnotator)
            RaiseEvent RefreshLayerList()
        End If
    End Sub

    ''' <summary>
    ''' Moves the current layer one step toward the front, e.g. index 3 to 2; a layer already at
    ''' index 0 is not moved.
    ''' </summary>
    Public Sub BringForeward()
        If Not IsNothing(CurrentAnnotator) Then
            Dim _order As Integer = gAnnotates.IndexOf(CurrentAnnotator)
            If _order <> 0 Then
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                gAnnotates.Remove(CurrentAnnotator)
                gAnnotates.Insert(_order - 1, CurrentAnnotator)
                CurrentAnnotator = Nothing
                CurrentAnnotator = gAnnotates(_order - 1)
                CurrentAnnotator.Selected = True
                Order(CurrentAnnotator)
                Call AssembleBitmap(False)
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                RaiseEvent CheckProperties(CurrentAnnotator)
                RaiseEvent RefreshLayerList()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the current layer to index _mid, counted in the list after removal; a current layer at
    ''' index 0 is never moved, and the layer list event is not raised.
    ''' </summary>
    Public Sub BringForeward(_mid As Integer)
        If Not IsNothing(CurrentAnnotator) Then
            Dim _order As Integer = gAnnotates.IndexOf(CurrentAnnotator)
            If _order <> 0 Then
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                gAnnotates.Remove(CurrentAnnotator)
                gAnnotates.Insert(_mid, CurrentAnnotator)
                CurrentAnnotator = Nothing
                CurrentAnnotator = gAnnotates(_mid)
                CurrentAnnotator.Selected = True
                Order(CurrentAnnotator)
                Call AssembleBitmap(False)
                AddHistory(ActionTypes.ChangeDrawOrder, LayerProperties.None, GetLayers)
                RaiseEvent CheckProperties(CurrentAnnotator)
            End If
        End If
    End Sub

    ''' <summary>
    ''' When a cover layer exists and has a background image, makes it current and moves it to the
    ''' front.
    ''' </summary>
    Public Sub BringCoverFront()
        If HasCover() Then
            CurrentAnnotator = CoverLayer()
            If CurrentAnnotator IsNot Nothing Then
                If CurrentAnnotator.BackgroundImage IsNot Nothing Then
                    CurrentAnnotator.Selected = True
                    BringToFrontAnnotation()
                    Order(CurrentAnnotator)
                    AssembleBitmap(False)
                    RaiseEvent ObjectAdded(Nothing)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears the current layer, the selection list, every CustomSelected flag and the change
    ''' handlers, then redraws; it does nothing unless _AllowClearSelection is set and a current
    ''' layer exists.
    ''' </summary>
    Public Sub UnselectCurrentAnotate()
        If _AllowClearSelection Then
            If Not IsNothing(CurrentAnnotator) Then
                CurrentAnnotator.Selected = False
                CurrentAnnotator = Nothing
                ResetAllHandlers(Nothing)
                SelectedList.Clear()
                For i = 0 To gAnnotates.Count - 1
                    gAnnotates(i).CustomSelected = False
                Next
                AssembleBitmap(False)
                RaiseEvent NoneSelected()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Clears both selection flags on every layer and empties the selection list, but leaves
    ''' CurrentAnnotator as it is and does not redraw.
    ''' </summary>
    Public Sub ClearCustomSelection()
        For Each prt As Annotater In gAnnotates
            prt.Selected = False
            prt.CustomSelected = False
        Next
        _SelectedList.Clear()
    End Sub

    ''' <summary>
    ''' Ctrl plus the wheel changes the zoom in steps of 0.05 clamped to 0.01 to 2.5, e.g. 2.48
    ''' becomes 2.5 and not 2.53; the event is raised even when clamping leaves the value unchanged.
    ''' </summary>
    Private Sub Canvas_MouseWheel(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseWheel
        If My.Computer.Keyboard.CtrlKeyDown Then
            If e.Delta > 0 Then  ' Scroll Up
                ZoomFactor = Math.Min(2.5, ZoomFactor + 0.05)
                RaiseEvent ZoomFactorChanged(Me, New System.EventArgs)
            ElseIf e.Delta < 0 Then  ' Scroll Down
                ZoomFactor = Math.Max(0.01, ZoomFactor - 0.05)
                RaiseEvent ZoomFactorChanged(Me, New System.EventArgs)
            End If
        End If
    End Sub

    Private Sub Canvas_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then

            ' Delete goes through the menu handler so it behaves like the Delete menu command.
            If AllowDelete Then


                If Not IsNothing(CurrentAnnotator) Then
                    DeleteToolStripMenuItem_Click(Nothing, Nothing)
                End If
            End If
        ElseIf e.KeyCode = Keys.Right AndAlso (e.Modifiers = 0 OrElse e.Modifiers = Keys.Control) Then
            If Not IsNothing(CurrentAnnotator) Then
                Dim _modifier As Integer = 1
                If e.Modifiers = Keys.Control Then
                    _modifier = 5
                End If
                MakingChange = True
                CurrentAnnotator.Object_X += _modifier
                ' IDs already moved are collected so the current layer, or a layer listed more
                ' than once in SelectedList, moves only once.
                Dim _tmpUpdate As New List(Of String)
                _tmpUpdate.Add(CurrentAnnotator.ID)
                For i = 0 To Me.SelectedList.Count - 1
                    If CurrentAnnotator IsNot SelectedList(i) AndAlso (Not _tmpUpdate.Contains(SelectedList(i).ID)) Then
                        SelectedList(i).Object_X += _modifier
                        _tmpUpdate.Add(SelectedList(i).ID)
                    End If
                Next
                MakingChange = False
                ' One batch history entry covers the whole group move, recorded after MakingChange
                ' is cleared.
                AddHistory(ActionTypes.BatchChange_Move, LayerProperties.None, Nothing)
                Order(Nothing)
                Order(CurrentAnnotator)
                SetSelectionRect()
                AssembleBitmap(False)
                RaiseEvent CheckProperties(CurrentAnnotator)
            End If
        ElseIf e.KeyCode = Keys.Left AndAlso (e.Modifiers = 0 OrElse e.Modifiers = Keys.Control) Then
            If Not IsNothing(CurrentAnnotator) Then
                Dim _modifier As Integer = 1
                If e.Modifiers = Keys.Control Then
                    _modifier = 5
                End If
                MakingChange = True
                CurrentAnnotator.Object_X -= _modifier
                Dim _tmpUpdate As New List(Of String)
                _tmpUpdate.Add(CurrentAnnotator.ID)
                For i = 0 To Me.SelectedList.Count - 1
                    If CurrentAnnotator IsNot SelectedList(i) AndAlso (Not _tmpUpdate.Contains(SelectedList(i).ID)) Then
                        SelectedList(i).Object_X -= _modifier
                        _tmpUpdate.Add(SelectedList(i).ID)
                    End If
                Next
                MakingChange = False
                AddHistory(ActionTypes.BatchChange_Move, LayerProperties.None, Nothing)
                Order(Nothing)
                Order(CurrentAnnotator)
                SetSelectionRect()
                AssembleBitmap(False)
                RaiseEvent CheckProperties(CurrentAnnotator)
            End If
        ElseIf e.KeyCode = Keys.Up AndAlso (e.Modifiers = 0 OrElse e.Modifiers = Keys.Control) Then
            If Not IsNothing(CurrentAnnotator) Then
                Dim _modifier As Integer = 1
                If e.Modifiers = Keys.Control Then
                    _modifier = 5
                End If
                MakingChange = True
                ' Up subtracts from Y because screen Y grows downward.
                CurrentAnnotator.Object_Y -= _modifier
                Dim _tmpUpdate As New List(Of String)
                _tmpUpdate.Add(CurrentAnnotator.ID)
                For i = 0 To Me.SelectedList.Count - 1
                    If CurrentAnnotator IsNot SelectedList(i) AndAlso (Not _tmpUpdate.Contains(SelectedList(i).ID)) Then
                        SelectedList(i).Object_Y -= _modifier
                        _tmpUpdate.Add(SelectedList(i).ID)
                    End If
                Next
                MakingChange = False
                AddHistory(ActionTypes.BatchChange_Move, LayerProperties.None, Nothing)
                Order(Nothing)
                Order(CurrentAnnotator)
                SetSelectionRect()
                AssembleBitmap(False)
                RaiseEvent CheckProperties(CurrentAnnotator)
            End If
        ElseIf e.KeyCode = Keys.Down AndAlso (e.Modifiers = 0 OrElse e.Modifiers = Keys.Control) Then
            If Not IsNothing(CurrentAnnotator) Then
                Dim _modifier As Integer = 1
                If e.Modifiers = Keys.Control Then
                    _modifier = 5
                End If
                MakingChange = True
                ' Down adds to Y, the mirror of the Up case.
                CurrentAnnotator.Object_Y += _modifier
                Dim _tmpUpdate As New List(Of String)
                _tmpUpdate.Add(CurrentAnnotator.ID)
                For i = 0 To Me.SelectedList.Count - 1
                    If CurrentAnnotator IsNot SelectedList(i) AndAlso (Not _tmpUpdate.Contains(SelectedList(i).ID)) Then
                        SelectedList(i).Object_Y += _modifier
                        _tmpUpdate.Add(SelectedList(i).ID)
                    End If
                Next
                MakingChange = False
                AddHistory(ActionTypes.BatchChange_Move, LayerProperties.None, Nothing)
                Order(Nothing)
                Order(CurrentAnnotator)
                SetSelectionRect()
                AssembleBitmap(False)
                RaiseEvent CheckProperties(CurrentAnnotator)
            End If
        ElseIf e.KeyCode = Keys.Escape Then
            ' Escape clears the selection through the same handler as the Clear Selection menu
            ' command.
            ClearSelectionToolStripMenuItem_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Converts a mouse position to zoom-scaled pixels without the _imageXY offset used by
    ''' AddAnnotation; CInt rounds halves to even, so at zoom 2, X 101 gives 50 and Y 103 gives 52.
    ''' </summary>
    Public Function CursorLocation(e As MouseEventArgs) As PointF
        Dim _location As New PointF(CInt(e.X / ZoomFactor), CInt(e.Y / ZoomFactor))
        Return _location
    End Function
End Class
