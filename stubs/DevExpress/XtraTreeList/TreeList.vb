' Stand-in for the DevExpress WinForms control suite, which can't be had here: the tree list (a flat list of nodes in columns, a DataGridView underneath).
Imports System.Collections.ObjectModel
Imports System.ComponentModel
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes

Namespace DevExpress.XtraTreeList

    Public Class TreeListOptionsView
        Public Property ShowIndicator As Boolean = True
        ''' <summary>
        ''' This stub never reads ShowRoot, since it draws no tree lines and has no child rows;
        ''' DevExpress draws lines and expand buttons for root nodes when it is True.
        ''' </summary>
        Public Property ShowRoot As Boolean = True
        Public Property ShowVertLines As Boolean = True
        Public Property ShowColumns As Boolean = True
    End Class

    Public Class TreeListOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    Public Class TreeListOptionsMenu
        ''' <summary>
        ''' This flag is not read here, so no column header menu appears; DevExpress shows a context
        ''' menu on column headers when it is True.
        ''' </summary>
        Public Property EnableColumnMenu As Boolean = True
    End Class

    Public Class RowCellClickEventArgs
        Inherits MouseEventArgs
        Public Sub New(e As MouseEventArgs, node As TreeListNode, column As TreeListColumn)
            MyBase.New(e.Button, e.Clicks, e.X, e.Y, e.Delta)
            Me.Node = node
            Me.Column = column
        End Sub
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Column As TreeListColumn
    End Class

    ''' <summary>
    ''' These arguments hold only the new node; DevExpress's arguments also give the previously
    ''' focused node as OldNode.
    ''' </summary>
    Public Class FocusedNodeChangedEventArgs
        Inherits EventArgs
        Public Sub New(node As TreeListNode)
            Me.Node = node
        End Sub
        Public ReadOnly Property Node As TreeListNode
    End Class

    Public Class CellValueChangedEventArgs
        Inherits EventArgs
        Public Sub New(node As TreeListNode, column As TreeListColumn, value As Object)
            Me.Node = node
            Me.Column = column
            Me.Value = value
        End Sub
        Public ReadOnly Property Node As TreeListNode
        Public ReadOnly Property Column As TreeListColumn
        Public ReadOnly Property Value As Object
    End Class

    Public Delegate Sub RowCellClickEventHandler(sender As Object, e As RowCellClickEventArgs)
    Public Delegate Sub FocusedNodeChangedEventHandler(sender As Object, e As FocusedNodeChangedEventArgs)
    Public Delegate Sub CellValueChangedEventHandler(sender As Object, e As CellValueChangedEventArgs)

    ''' <summary>
    ''' Top-level nodes shown as rows, their values in the visible columns (an Image value shows as a
    ''' picture, a Boolean as a check box the user can tick when the column may be edited).
    ''' </summary>
    Public Class TreeList
        Inherits Control
        Implements ISupportInitialize

        Private ReadOnly _grid As DataGridView
        Private _focused As TreeListNode
        Private _filling As Boolean
        Private _updateCount As Integer

        Public Event RowCellClick As RowCellClickEventHandler
        Public Event FocusedNodeChanged As FocusedNodeChangedEventHandler
        Public Event CellValueChanged As CellValueChangedEventHandler

        Public Sub New()
            Columns = New Utils.ItemList(Of TreeListColumn)(Sub(c) c.TreeList = Me)
            AddHandler Columns.Changed, Sub() RefreshRows()
            Nodes = New TreeListNodes(Me)
            _grid = New DataGridView With {
                .Dock = DockStyle.Fill, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                .AllowUserToResizeRows = False, .MultiSelect = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.FixedSingle}
            Controls.Add(_grid)
            AddHandler _grid.KeyDown, Sub(s, e) OnKeyDown(e)
            AddHandler _grid.KeyUp, Sub(s, e) OnKeyUp(e)
            AddHandler _grid.Click, Sub(s, e) OnClick(e)
            AddHandler _grid.DoubleClick, Sub(s, e) OnDoubleClick(e)
            AddHandler _grid.MouseDown, Sub(s, e) OnMouseDown(e)
            AddHandler _grid.MouseUp, Sub(s, e) OnMouseUp(e)
            AddHandler _grid.CurrentCellChanged,
                Sub()
                    If _filling Then Return
                    If _grid.ContainsFocus AndAlso _grid.CurrentCell IsNot Nothing Then
                        FocusedNode = Nodes(_grid.CurrentCell.RowIndex)
                    ElseIf _grid.IsHandleCreated Then
                        ' The grid moved its current cell by itself (when shown): put back the focused node.
                        _grid.BeginInvoke(New Action(AddressOf ShowFocus))
                    End If
                End Sub
            AddHandler _grid.CellMouseClick,
                Sub(s, e)
                    If e.RowIndex < 0 Then Return
                    FocusedNode = Nodes(e.RowIndex)
                    Dim column = If(e.ColumnIndex < 0, Nothing, TryCast(_grid.Columns(e.ColumnIndex).Tag, TreeListColumn))
                    RaiseEvent RowCellClick(Me, New RowCellClickEventArgs(e, Nodes(e.RowIndex), column))
                End Sub
            ' A check box takes its new value at once (not only when the cell is left).
            AddHandler _grid.CellContentClick,
                Sub(s, e)
                    If e.RowIndex < 0 OrElse e.ColumnIndex < 0 OrElse Not TypeOf _grid.Columns(e.ColumnIndex) Is DataGridViewCheckBoxColumn Then Return
                    _grid.CommitEdit(DataGridViewDataErrorContexts.Commit)
                    TakeCellValue(e.RowIndex, e.ColumnIndex)
                End Sub
            AddHandler _grid.CellValueChanged, Sub(s, e) TakeCellValue(e.RowIndex, e.ColumnIndex)
        End Sub

        ''' <summary>The user changed a cell: the node takes the value and CellValueChanged is raised.</summary>
        Private Sub TakeCellValue(rowIndex As Integer, columnIndex As Integer)
            If _filling OrElse rowIndex < 0 OrElse columnIndex < 0 Then Return
            Dim column = DirectCast(_grid.Columns(columnIndex).Tag, TreeListColumn)
            Dim cell = _grid.Rows(rowIndex).Cells(columnIndex)
            Dim value = If(TypeOf cell Is DataGridViewCheckBoxCell, cell.EditedFormattedValue, cell.Value)
            Dim node = Nodes(rowIndex)
            If Object.Equals(node.GetValue(column.AbsoluteIndex), value) Then Return
            node.Store(column.AbsoluteIndex, value)
            RaiseEvent CellValueChanged(Me, New CellValueChangedEventArgs(node, column, value))
        End Sub

        Public ReadOnly Property Columns As Utils.ItemList(Of TreeListColumn)
        Public ReadOnly Property Nodes As TreeListNodes
        Public ReadOnly Property OptionsView As New TreeListOptionsView
        Public ReadOnly Property OptionsBehavior As New TreeListOptionsBehavior
        Public ReadOnly Property OptionsMenu As New TreeListOptionsMenu

        ''' <summary>The node of the current row, or Nothing (no row current).</summary>
        Public Property FocusedNode As TreeListNode
            Get
                Return _focused
            End Get
            Set(value As TreeListNode)
                If value IsNot Nothing AndAlso value.TreeList IsNot Me Then value = Nothing
                Dim old = _focused
                _focused = value
                ShowFocus()
                If old IsNot value Then RaiseEvent FocusedNodeChanged(Me, New FocusedNodeChangedEventArgs(value))
            End Set
        End Property

        ''' <summary>Adds a top-level node with the given values (an array in column order); the list is flat, so parentNode must be Nothing.</summary>
        Public Function AppendNode(nodeData As Object, parentNode As TreeListNode) As TreeListNode
            ' DevExpress adds the node as a child of parentNode, but this stub keeps no hierarchy
            ' and throws for any parent that is not Nothing.
            If parentNode IsNot Nothing Then Throw New NotSupportedException("Only top-level nodes are kept.")
            Return Nodes.Add(nodeData)
        End Function

        Public Sub BeginUpdate()
            _updateCount += 1
        End Sub

        Public Sub EndUpdate()
            If _updateCount > 0 Then _updateCount -= 1
            RefreshRows()
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub

        ''' <summary>
        ''' Shows the columns and nodes: the grid's columns (their kind taken from the values) are made again
        ''' when they change, the rows when their count changes; otherwise only changed cell values are put.
        ''' </summary>
        Friend Sub RefreshRows()
            If _updateCount > 0 Then Return
            If _focused IsNot Nothing AndAlso _focused.TreeList IsNot Me Then FocusedNode = Nothing
            _filling = True
            Try
                _grid.RowHeadersVisible = OptionsView.ShowIndicator
                _grid.ColumnHeadersVisible = OptionsView.ShowColumns
                _grid.CellBorderStyle = If(OptionsView.ShowVertLines, DataGridViewCellBorderStyle.Single, DataGridViewCellBorderStyle.SingleHorizontal)
                Dim shown = Columns.Where(Function(c) c.VisibleIndex >= 0).OrderBy(Function(c) c.VisibleIndex).ToList()
                Dim kinds = shown.Select(Function(c) ColumnKind(Nodes.Select(Function(n) n.GetValue(c.AbsoluteIndex)).FirstOrDefault(Function(v) v IsNot Nothing))).ToList()
                Dim sameColumns = _grid.Columns.Count = shown.Count AndAlso
                    Enumerable.Range(0, shown.Count).All(Function(i) _grid.Columns(i).Tag Is shown(i) AndAlso _grid.Columns(i).GetType() Is kinds(i))
                If Not sameColumns Then
                    _grid.Rows.Clear()
                    _grid.Columns.Clear()
                    For i = 0 To shown.Count - 1
                        Dim col = DirectCast(Activator.CreateInstance(kinds(i)), DataGridViewColumn)
                        If TypeOf col Is DataGridViewImageColumn Then
                            DirectCast(col, DataGridViewImageColumn).ImageLayout = DataGridViewImageCellLayout.Zoom
                            col.DefaultCellStyle.NullValue = Nothing
                        End If
                        col.HeaderText = shown(i).Caption
                        ' Width only weights the share of the grid's width that a column fills,
                        ' unlike DevExpress, where it is the column's width in pixels.
                        col.FillWeight = Math.Max(1, shown(i).Width)
                        ' Columns never sort here, whatever OptionsColumn.AllowSort says;
                        ' DevExpress sorts on a header click when sorting is allowed.
                        col.SortMode = DataGridViewColumnSortMode.NotSortable
                        col.Tag = shown(i)
                        _grid.Columns.Add(col)
                    Next
                End If
                For i = 0 To shown.Count - 1
                    _grid.Columns(i).ReadOnly = Not (OptionsBehavior.Editable AndAlso shown(i).OptionsColumn.AllowEdit)
                Next
                If _grid.Rows.Count <> Nodes.Count Then
                    _grid.Rows.Clear()
                    If shown.Count > 0 Then
                        For Each n In Nodes
                            _grid.Rows.Add(shown.Select(Function(c) n.GetValue(c.AbsoluteIndex)).ToArray())
                        Next
                    End If
                Else
                    For r = 0 To Nodes.Count - 1
                        For i = 0 To shown.Count - 1
                            Dim v = Nodes(r).GetValue(shown(i).AbsoluteIndex)
                            Dim cell = _grid.Rows(r).Cells(i)
                            If Not Object.Equals(cell.Value, v) Then cell.Value = v
                        Next
                    Next
                End If
            Finally
                _filling = False
            End Try
            ShowFocus()
        End Sub

        ''' <summary>An Image shows as a picture, a Boolean as a check box, anything else as text.</summary>
        Private Shared Function ColumnKind(sample As Object) As Type
            If TypeOf sample Is Image Then Return GetType(DataGridViewImageColumn)
            If TypeOf sample Is Boolean Then Return GetType(DataGridViewCheckBoxColumn)
            Return GetType(DataGridViewTextBoxColumn)
        End Function

        Protected Overrides Sub OnBackColorChanged(e As EventArgs)
            MyBase.OnBackColorChanged(e)
            _grid.BackgroundColor = BackColor
            _grid.DefaultCellStyle.BackColor = BackColor
        End Sub

        Protected Overrides Sub OnForeColorChanged(e As EventArgs)
            MyBase.OnForeColorChanged(e)
            _grid.DefaultCellStyle.ForeColor = ForeColor
        End Sub

        Private Sub ShowFocus()
            _filling = True
            Try
                Dim index = If(_focused Is Nothing, -1, Nodes.IndexOf(_focused))
                If index < 0 OrElse index >= _grid.Rows.Count OrElse _grid.Columns.Count = 0 Then
                    _grid.CurrentCell = Nothing
                    _grid.ClearSelection()
                Else
                    If _grid.CurrentCell Is Nothing OrElse _grid.CurrentCell.RowIndex <> index Then _grid.CurrentCell = _grid.Rows(index).Cells(0)
                    _grid.Rows(index).Selected = True
                End If
            Finally
                _filling = False
            End Try
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Columns

    Public Class TreeListOptionsColumn
        Public Property AllowEdit As Boolean = True
        ''' <summary>
        ''' Of these options this stub reads only AllowEdit, so AllowFocus, AllowMove,
        ''' AllowMoveToCustomizationForm and AllowSort have no effect, unlike in DevExpress.
        ''' </summary>
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowMoveToCustomizationForm As Boolean = True
        Public Property AllowSort As Boolean = True
    End Class

    Public Class TreeListOptionsColumnFilter
        ''' <summary>
        ''' Neither flag is read, and this stub offers no filtering, unlike DevExpress.
        ''' </summary>
        Public Property AllowAutoFilter As Boolean = True
        Public Property AllowFilter As Boolean = True
    End Class

    ''' <summary>A column: its place among the node values (AbsoluteIndex), caption and display order (VisibleIndex, -1 = hidden).</summary>
    Public Class TreeListColumn
        Inherits Component

        Private _visibleIndex As Integer = -1

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Width As Integer = 50
        Public ReadOnly Property OptionsColumn As New TreeListOptionsColumn
        Public ReadOnly Property OptionsFilter As New TreeListOptionsColumnFilter
        Public Property TreeList As TreeList

        Public ReadOnly Property AbsoluteIndex As Integer
            Get
                Return If(TreeList Is Nothing, -1, TreeList.Columns.IndexOf(Me))
            End Get
        End Property

        Public Property VisibleIndex As Integer
            Get
                Return _visibleIndex
            End Get
            Set(value As Integer)
                _visibleIndex = value
                TreeList?.RefreshRows()
            End Set
        End Property

        Public Property Visible As Boolean
            Get
                Return _visibleIndex >= 0
            End Get
            Set(value As Boolean)
                If value = Visible Then Return
                If Not value Then
                    VisibleIndex = -1
                Else
                    VisibleIndex = If(TreeList Is Nothing, 0, TreeList.Columns.Max(Function(c) c.VisibleIndex) + 1)
                End If
            End Set
        End Property
    End Class

End Namespace

Namespace DevExpress.XtraTreeList.Nodes

    ''' <summary>A row of the tree list: one value per column, in the order of TreeList.Columns.</summary>
    Public Class TreeListNode
        ''' <summary>
        ''' A node holds only its values and has no child nodes, unlike a DevExpress node with its
        ''' own Nodes collection.
        ''' </summary>
        Private _values As Object()

        Friend Sub New(values As Object())
            _values = values
        End Sub

        Public Property TreeList As TreeList

        ''' <summary>The value of a column given by its TreeListColumn, AbsoluteIndex or FieldName.</summary>
        Public Function GetValue(column As Object) As Object
            Dim index = IndexOf(column)
            Return If(index >= 0 AndAlso index < _values.Length, _values(index), Nothing)
        End Function

        Public Sub SetValue(column As Object, value As Object)
            Store(IndexOf(column), value)
            TreeList?.RefreshRows()
        End Sub

        Friend Sub Store(index As Integer, value As Object)
            If index < 0 Then Throw New ArgumentException("No such column.")
            If index >= _values.Length Then Array.Resize(_values, index + 1)
            _values(index) = value
        End Sub

        Private Function IndexOf(column As Object) As Integer
            If TypeOf column Is TreeListColumn Then Return DirectCast(column, TreeListColumn).AbsoluteIndex
            If TypeOf column Is String AndAlso TreeList IsNot Nothing Then
                Return TreeList.Columns.IndexOf(TreeList.Columns.FirstOrDefault(Function(c) c.FieldName = CStr(column)))
            End If
            Return Convert.ToInt32(column)
        End Function
    End Class

    Public Class TreeListNodes
        Inherits Collection(Of TreeListNode)

        Private ReadOnly _owner As TreeList

        Friend Sub New(owner As TreeList)
            _owner = owner
        End Sub

        ''' <summary>Adds a node holding the values (an array in column order, or one value).</summary>
        Public Overloads Function Add(nodeData As Object) As TreeListNode
            Dim values = If(TryCast(nodeData, Object()), New Object() {nodeData})
            Dim node As New TreeListNode(CType(values.Clone(), Object()))
            Add(node)
            Return node
        End Function

        Protected Overrides Sub InsertItem(index As Integer, node As TreeListNode)
            MyBase.InsertItem(index, node)
            node.TreeList = _owner
            _owner.RefreshRows()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            Me(index).TreeList = Nothing
            MyBase.RemoveItem(index)
            _owner.RefreshRows()
        End Sub

        Protected Overrides Sub ClearItems()
            For Each n In Me
                n.TreeList = Nothing
            Next
            MyBase.ClearItems()
            _owner.RefreshRows()
        End Sub
    End Class

End Namespace
