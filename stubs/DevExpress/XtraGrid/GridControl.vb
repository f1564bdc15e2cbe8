' Stand-in for the DevExpress WinForms control suite, which can't be had here: the grid control, its columns and the base of its views.
Imports System.ComponentModel
Imports DevExpress.Utils

Namespace DevExpress.XtraGrid

    ''' <summary>Shows its DataSource through its MainView, whose WinForms control fills the grid.</summary>
    Public Class GridControl
        Inherits Control
        Implements ISupportInitialize, XtraEditors.ISearchControlClient

        Public Const InvalidRowHandle As Integer = Integer.MinValue

        Private _mainView As Views.Base.BaseView
        Private _dataSource As Object

        Public ReadOnly Property ViewCollection As New ItemList(Of Views.Base.BaseView)

        Public Property MainView As Views.Base.BaseView
            Get
                Return _mainView
            End Get
            Set(value As Views.Base.BaseView)
                _mainView = value
                Controls.Clear()
                If value Is Nothing Then Return
                value.GridControl = Me
                Dim inner = value.ViewControl
                inner.Dock = DockStyle.Fill
                Controls.Add(inner)
                AddHandler inner.KeyDown, Sub(s, e) OnKeyDown(e)
                AddHandler inner.Click, Sub(s, e) OnClick(e)
                AddHandler inner.DoubleClick, Sub(s, e) OnDoubleClick(e)
                AddHandler inner.MouseDown, Sub(s, e) OnMouseDown(e)
                value.SetDataSource(_dataSource)
            End Set
        End Property

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                _mainView?.SetDataSource(value)
            End Set
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            _mainView?.SetDataSource(_dataSource)
        End Sub

        ''' <summary>A SearchControl's text: the main view keeps only the rows with a column containing it.</summary>
        Public Sub ApplyFindFilter(text As String) Implements XtraEditors.ISearchControlClient.ApplyFindFilter
            TryCast(_mainView, Views.Base.ColumnView)?.SetFindText(text)
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Columns

    Public Class OptionsColumn
        Public Property AllowEdit As Boolean = True
        Public Property AllowFocus As Boolean = True
        Public Property AllowMove As Boolean = True
        Public Property AllowShowHide As Boolean = True
        Public Property ShowInCustomizationForm As Boolean = True
        Public Property AllowGroup As DefaultBoolean
        Public Property AllowMerge As DefaultBoolean
    End Class

    ''' <summary>A column: which field of the rows it shows, under which caption, in which place.</summary>
    Public Class GridColumn
        Inherits Component

        Public Property Name As String = ""
        Public Property Caption As String = ""
        Public Property FieldName As String = ""
        Public Property Visible As Boolean
        Public Property VisibleIndex As Integer = -1
        Public Property Width As Integer = 75
        Public ReadOnly Property OptionsColumn As New OptionsColumn
    End Class

End Namespace

Namespace DevExpress.XtraGrid.Views.Base

    Public Class FocusedRowChangedEventArgs
        Inherits EventArgs
        Public Sub New(focusedRowHandle As Integer)
            Me.FocusedRowHandle = focusedRowHandle
        End Sub
        Public ReadOnly Property FocusedRowHandle As Integer
    End Class

    Public Delegate Sub FocusedRowChangedEventHandler(sender As Object, e As FocusedRowChangedEventArgs)

    Public Class ViewOptionsMenu
        Public Property EnableColumnMenu As Boolean = True
    End Class

    Public Class ColumnViewOptionsBehavior
        Public Property Editable As Boolean = True
    End Class

    ''' <summary>A way of showing the grid's rows; it owns the WinForms control that does it.</summary>
    Public MustInherit Class BaseView
        Inherits Component
        Implements ISupportInitialize

        Private _control As Control

        Public Property Name As String = ""
        Public Property GridControl As XtraGrid.GridControl

        Friend ReadOnly Property ViewControl As Control
            Get
                If _control Is Nothing Then _control = CreateViewControl()
                Return _control
            End Get
        End Property

        Protected MustOverride Function CreateViewControl() As Control
        Friend MustOverride Sub SetDataSource(dataSource As Object)

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            SetDataSource(GridControl?.DataSource)
        End Sub
    End Class

    ''' <summary>A view of rows and columns: the rows of the data source, the focused row and its change event.</summary>
    Public MustInherit Class ColumnView
        Inherits BaseView

        Private _focused As Integer = XtraGrid.GridControl.InvalidRowHandle
        Private _allRows As New List(Of Object)
        Private _findText As String = ""
        ''' <summary>The rows shown: those of the data source that pass the find text.</summary>
        Protected Rows As New List(Of Object)

        Public Event FocusedRowChanged As FocusedRowChangedEventHandler

        Public ReadOnly Property Columns As New ItemList(Of Columns.GridColumn)
        Public ReadOnly Property OptionsBehavior As New ColumnViewOptionsBehavior
        Public ReadOnly Property OptionsMenu As New ViewOptionsMenu

        Public ReadOnly Property RowCount As Integer
            Get
                Return Rows.Count
            End Get
        End Property

        Public Property FocusedRowHandle As Integer
            Get
                Return _focused
            End Get
            Set(value As Integer)
                If Rows.Count = 0 Then value = XtraGrid.GridControl.InvalidRowHandle Else value = Math.Max(0, Math.Min(value, Rows.Count - 1))
                If value <> XtraGrid.GridControl.InvalidRowHandle Then ShowFocusedRow(value)
                ChangeFocus(value)
            End Set
        End Property

        Public Function GetDataRow(rowHandle As Integer) As DataRow
            If rowHandle < 0 OrElse rowHandle >= Rows.Count Then Return Nothing
            Return TryCast(Rows(rowHandle), DataRow)
        End Function

        Public Function GetFocusedDataRow() As DataRow
            Return GetDataRow(_focused)
        End Function

        ''' <summary>A field of a row: a DataRow column or a public property of an object.</summary>
        Protected Shared Function CellValue(row As Object, fieldName As String) As Object
            Dim dr = TryCast(row, DataRow)
            If dr IsNot Nothing Then
                If Not dr.Table.Columns.Contains(fieldName) Then Return Nothing
                Dim v = dr(fieldName)
                Return If(TypeOf v Is DBNull, Nothing, v)
            End If
            Return row?.GetType().GetProperty(fieldName)?.GetValue(row)
        End Function

        ''' <summary>Takes the rows of a DataTable, DataView or list, shows them and focuses the first.</summary>
        Friend Overrides Sub SetDataSource(dataSource As Object)
            Dim view = If(TryCast(dataSource, DataView), TryCast(dataSource, DataTable)?.DefaultView)
            If view IsNot Nothing Then
                _allRows = view.Cast(Of DataRowView)().Select(Function(r) CObj(r.Row)).ToList()
            ElseIf TypeOf dataSource Is IEnumerable Then
                _allRows = DirectCast(dataSource, IEnumerable).Cast(Of Object)().ToList()
            Else
                _allRows = New List(Of Object)
            End If
            ShowFiltered()
        End Sub

        Friend Sub SetFindText(text As String)
            _findText = If(text, "").Trim()
            ShowFiltered()
        End Sub

        Private Sub ShowFiltered()
            Rows = _allRows.Where(Function(r) _findText = "" OrElse Columns.Any(
                Function(c)
                    Dim v = CellValue(r, c.FieldName)
                    Return Not TypeOf v Is Byte() AndAlso Not TypeOf v Is Image AndAlso
                        Convert.ToString(v).IndexOf(_findText, StringComparison.OrdinalIgnoreCase) >= 0
                End Function)).ToList()
            _focused = XtraGrid.GridControl.InvalidRowHandle
            ShowRows()
            FocusedRowHandle = 0
        End Sub

        ''' <summary>Puts the rows into the view's control.</summary>
        Protected MustOverride Sub ShowRows()

        ''' <summary>Marks a row as the focused one in the view's control.</summary>
        Protected MustOverride Sub ShowFocusedRow(rowHandle As Integer)

        ''' <summary>The focused row changed (by the user or the code): raises FocusedRowChanged.</summary>
        Protected Sub ChangeFocus(rowHandle As Integer)
            If rowHandle = _focused Then Return
            _focused = rowHandle
            RaiseEvent FocusedRowChanged(Me, New FocusedRowChangedEventArgs(rowHandle))
        End Sub
    End Class

End Namespace
