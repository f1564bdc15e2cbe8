Imports DevExpress.XtraTreeList
Imports DevExpress.XtraTreeList.Nodes

''' <summary>
''' The layer list: one row per canvas layer, in the order of BaseCanvas.gAnnotates (row i is
''' gAnnotates(i)). The columns are the type icon, the title, the visibility, lock and mask icons
''' and, in column 5, the check flag that adds a layer to the custom multi-selection. Its context
''' menu raises the layer actions for the designer that holds it.
''' </summary>
Public Class CanvasLayerManager

    Public Event SelectedIndexChanged As EventHandler
    Public Event CustomSelectionChanged()
    Public Event AddTextLayer As EventHandler
    Public Event AddImageLayer As EventHandler
    Public Event ChangeImage As EventHandler
    Public Event DuplicateLayer As EventHandler
    Public Event EditText As EventHandler
    Public Event DeleteLayer As EventHandler
    Public Event ApplyLayerMask As EventHandler

    Private Const CheckColumn As Integer = 5
    Private _BaseCanvas As CanvasBase = Nothing
    Private _GridColor As Color = Color.White
    Private _GridFontColor As Color = Color.Black
    Private _Loading As Boolean = False

#Region "Properties"

    ''' <summary>
    ''' The canvas whose layers are listed; the list follows its layer and selection events.
    ''' </summary>
    Public Property BaseCanvas() As CanvasBase
        Get
            Return _BaseCanvas
        End Get
        Set(ByVal value As CanvasBase)
            If _BaseCanvas IsNot Nothing Then
                RemoveHandler _BaseCanvas.RefreshLayerList, AddressOf RefreshList
                RemoveHandler _BaseCanvas.ObjectAdded, AddressOf Canvas_LayersChanged
                RemoveHandler _BaseCanvas.DeleteObject, AddressOf Canvas_LayersChanged
                RemoveHandler _BaseCanvas.Cleared, AddressOf ReloadList
                RemoveHandler _BaseCanvas.IsSelected, AddressOf Canvas_IsSelected
                RemoveHandler _BaseCanvas.NoneSelected, AddressOf Canvas_NoneSelected
            End If
            _BaseCanvas = value
            If _BaseCanvas IsNot Nothing Then
                AddHandler _BaseCanvas.RefreshLayerList, AddressOf RefreshList
                AddHandler _BaseCanvas.ObjectAdded, AddressOf Canvas_LayersChanged
                AddHandler _BaseCanvas.DeleteObject, AddressOf Canvas_LayersChanged
                AddHandler _BaseCanvas.Cleared, AddressOf ReloadList
                AddHandler _BaseCanvas.IsSelected, AddressOf Canvas_IsSelected
                AddHandler _BaseCanvas.NoneSelected, AddressOf Canvas_NoneSelected
            End If
            ReloadList()
        End Set
    End Property

    ''' <summary>The back colour of the list.</summary>
    Public Property GridColor() As Color
        Get
            Return _GridColor
        End Get
        Set(ByVal value As Color)
            _GridColor = value
            tlLayers.BackColor = value
        End Set
    End Property

    ''' <summary>The colour of the list's text; the row icons are tinted with it too.</summary>
    Public Property GridFontColor() As Color
        Get
            Return _GridFontColor
        End Get
        Set(ByVal value As Color)
            _GridFontColor = value
            tlLayers.ForeColor = value
            RefreshList()
        End Set
    End Property

    ''' <summary>
    ''' In the folder-icon view the template layers (base and cover) are kept: the menu offers no
    ''' rename, duplicate, mask or delete for them.
    ''' </summary>
    Public Property IsFolderIcon As Boolean = False

    ''' <summary>The row of the focused layer (its index in gAnnotates), or -1.</summary>
    Public Property SelectedIndex() As Integer
        Get
            If tlLayers.FocusedNode Is Nothing Then Return -1
            Return tlLayers.Nodes.IndexOf(tlLayers.FocusedNode)
        End Get
        Set(ByVal value As Integer)
            If value >= 0 AndAlso value < tlLayers.Nodes.Count Then
                tlLayers.FocusedNode = tlLayers.Nodes(value)
            Else
                tlLayers.FocusedNode = Nothing
            End If
        End Set
    End Property

#End Region

#Region "Methods"

    ''' <summary>Builds every row again from the canvas layers.</summary>
    Public Sub ReloadList()
        _Loading = True
        tlLayers.BeginUpdate()
        tlLayers.Nodes.Clear()
        If _BaseCanvas IsNot Nothing AndAlso _BaseCanvas.gAnnotates IsNot Nothing Then
            For Each ga As Annotater In _BaseCanvas.gAnnotates
                tlLayers.AppendNode(RowValues(ga), Nothing)
            Next
        End If
        tlLayers.EndUpdate()
        FocusCurrent()
        _Loading = False
    End Sub

    ''' <summary>
    ''' Refreshes the rows in place (titles, icons, check flags); a changed layer count reloads the
    ''' whole list.
    ''' </summary>
    Public Sub RefreshList()
        If _BaseCanvas Is Nothing OrElse _BaseCanvas.gAnnotates Is Nothing OrElse tlLayers.Nodes.Count <> _BaseCanvas.gAnnotates.Count Then
            ReloadList()
            Exit Sub
        End If
        _Loading = True
        tlLayers.BeginUpdate()
        For i As Integer = 0 To tlLayers.Nodes.Count - 1
            Dim values() As Object = RowValues(_BaseCanvas.gAnnotates(i))
            For c As Integer = 0 To values.Length - 1
                tlLayers.Nodes(i).SetValue(c, values(c))
            Next
        Next
        tlLayers.EndUpdate()
        FocusCurrent()
        _Loading = False
    End Sub

    ''' <summary>Gives the current layer a new title through frmChangeTitle.</summary>
    Public Sub RenameLayer()
        If _BaseCanvas Is Nothing OrElse _BaseCanvas.CurrentAnnotator Is Nothing Then Exit Sub
        Using frm As New frmChangeTitle
            frm.LayerName = _BaseCanvas.CurrentAnnotator.Title
            If frm.ShowDialog(Me) = DialogResult.OK Then
                _BaseCanvas.CurrentAnnotator.Title = frm.LayerName
                RefreshList()
            End If
        End Using
    End Sub

    ''' <summary>Checks every row and selects every layer on the canvas (the canvas then reports the selection).</summary>
    Public Sub SelectAllLayers()
        If _BaseCanvas Is Nothing OrElse tlLayers.Nodes.Count = 0 Then Exit Sub
        If SelectedIndex < 0 Then SelectedIndex = 0
        SetChecks(True)
        _BaseCanvas.LstLayers_CustomSelectionChanged(tlLayers)
        _BaseCanvas.CheckSelection()
    End Sub

    ''' <summary>Unchecks every row and clears the canvas selection.</summary>
    Public Sub ClearSelection()
        SetChecks(False)
        If _BaseCanvas Is Nothing Then Exit Sub
        _BaseCanvas.ClearCustomSelection()
        _BaseCanvas.UnselectCurrentAnotate()
        _BaseCanvas.AssembleBitmap(False)
    End Sub

    Private Sub SetChecks(ByVal value As Boolean)
        _Loading = True
        tlLayers.BeginUpdate()
        For Each n As TreeListNode In tlLayers.Nodes
            n.SetValue(CheckColumn, value)
        Next
        tlLayers.EndUpdate()
        _Loading = False
    End Sub

    ''' <summary>Icon, title, visibility, lock, mask and check flag of a layer's row.</summary>
    Private Function RowValues(ByVal ga As Annotater) As Object()
        Dim title As String = If(ga.Title, "").Replace(Chr(13), "").Replace(Chr(10), " ")
        If title = "" Then title = ga.GetLayerType()
        Return New Object() {RowImage(Function() ga.GetTypeImage(_GridFontColor)), title,
            RowImage(Function() ga.VisibilityImage(_GridFontColor)), RowImage(Function() ga.LockState(_GridFontColor)),
            RowImage(Function() ga.MaskStateImage(_GridFontColor)), ga.CustomSelected}
    End Function

    ''' <summary>A row icon, or Nothing when its picture can't be made.</summary>
    Private Shared Function RowImage(ByVal make As Func(Of Image)) As Image
        Try
            Return make()
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>Focuses the row of the canvas's current layer (none when there is no current layer).</summary>
    Private Sub FocusCurrent()
        Dim was As Boolean = _Loading
        _Loading = True
        If _BaseCanvas Is Nothing OrElse _BaseCanvas.CurrentAnnotator Is Nothing Then
            tlLayers.FocusedNode = Nothing
        Else
            SelectedIndex = _BaseCanvas.gAnnotates.IndexOf(_BaseCanvas.CurrentAnnotator)
        End If
        _Loading = was
    End Sub

    Private Function CurrentLayer() As Annotater
        If _BaseCanvas Is Nothing Then Return Nothing
        Return _BaseCanvas.CurrentAnnotator
    End Function

#End Region

#Region "Canvas events"

    Private Sub Canvas_LayersChanged(ByVal obj As Annotater)
        ReloadList()
    End Sub

    Private Sub Canvas_IsSelected(ByVal sender As Object)
        FocusCurrent()
    End Sub

    Private Sub Canvas_NoneSelected()
        RefreshList()
    End Sub

#End Region

#Region "List events"

    Private Sub tlLayers_FocusedNodeChanged(sender As Object, e As FocusedNodeChangedEventArgs) Handles tlLayers.FocusedNodeChanged
        If _Loading Then Exit Sub
        RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
    End Sub

    Private Sub tlLayers_CellValueChanged(sender As Object, e As CellValueChangedEventArgs) Handles tlLayers.CellValueChanged
        If _Loading Then Exit Sub
        If e.Column Is Nothing OrElse e.Column.AbsoluteIndex <> CheckColumn Then Exit Sub
        RaiseEvent CustomSelectionChanged()
        ' The designer's tools follow the new selection.
        If _BaseCanvas IsNot Nothing Then _BaseCanvas.CheckSelection()
    End Sub

    ''' <summary>
    ''' A click on the eye shows or hides the layer, on the lock locks or unlocks it, and on the
    ''' mask icon asks for the layer mask.
    ''' </summary>
    Private Sub tlLayers_RowCellClick(sender As Object, e As RowCellClickEventArgs) Handles tlLayers.RowCellClick
        If _BaseCanvas Is Nothing OrElse e.Node Is Nothing OrElse e.Column Is Nothing OrElse e.Button <> MouseButtons.Left Then Exit Sub
        Dim ga As Annotater = _BaseCanvas.gAnnotates(tlLayers.Nodes.IndexOf(e.Node))
        Select Case e.Column.AbsoluteIndex
            Case 2
                ga.SkipBuild = Not ga.SkipBuild
                ga._Redraw = True
                ga.BuildImage(False)
            Case 3
                ga.Locked = Not ga.Locked
            Case 4
                If ga Is CurrentLayer() Then RaiseEvent ApplyLayerMask(Me, EventArgs.Empty)
                Exit Sub
            Case Else
                Exit Sub
        End Select
        _BaseCanvas.Order(_BaseCanvas.CurrentAnnotator)
        _BaseCanvas.AssembleBitmap(False)
        RefreshList()
    End Sub

    Private Sub tlLayers_MouseUp(sender As Object, e As MouseEventArgs) Handles tlLayers.MouseUp
        If e.Button = MouseButtons.Right Then cmsLayers.Show(tlLayers, e.Location)
    End Sub

    ''' <summary>The menu offers what fits the current layer and the open project.</summary>
    Private Sub cmsLayers_Opening(sender As Object, e As ComponentModel.CancelEventArgs) Handles cmsLayers.Opening
        Dim isOpen As Boolean = _BaseCanvas IsNot Nothing AndAlso _BaseCanvas.IsProjectOpen
        Dim ga As Annotater = CurrentLayer()
        Dim editable As Boolean = ga IsNot Nothing AndAlso Not (IsFolderIcon AndAlso (ga.IsBaseLayer Or ga.IsCover))
        mnuAddText.Enabled = isOpen
        mnuAddImage.Enabled = isOpen
        mnuChangeImage.Enabled = ga IsNot Nothing AndAlso ga.AnnotaterType = Enums.ObjectModes.Image
        mnuEditText.Enabled = ga IsNot Nothing AndAlso ga.CanPasteText()
        mnuRename.Enabled = editable AndAlso ga.CanRename()
        mnuDuplicate.Enabled = editable
        mnuMask.Enabled = editable
        mnuDelete.Enabled = editable
    End Sub

    Private Sub mnuAddText_Click(sender As Object, e As EventArgs) Handles mnuAddText.Click
        RaiseEvent AddTextLayer(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuAddImage_Click(sender As Object, e As EventArgs) Handles mnuAddImage.Click
        RaiseEvent AddImageLayer(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuChangeImage_Click(sender As Object, e As EventArgs) Handles mnuChangeImage.Click
        RaiseEvent ChangeImage(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuEditText_Click(sender As Object, e As EventArgs) Handles mnuEditText.Click
        RaiseEvent EditText(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuRename_Click(sender As Object, e As EventArgs) Handles mnuRename.Click
        RenameLayer()
    End Sub

    Private Sub mnuDuplicate_Click(sender As Object, e As EventArgs) Handles mnuDuplicate.Click
        RaiseEvent DuplicateLayer(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuMask_Click(sender As Object, e As EventArgs) Handles mnuMask.Click
        RaiseEvent ApplyLayerMask(Me, EventArgs.Empty)
    End Sub

    Private Sub mnuDelete_Click(sender As Object, e As EventArgs) Handles mnuDelete.Click
        RaiseEvent DeleteLayer(Me, EventArgs.Empty)
    End Sub

#End Region

End Class
