' Stand-in for the DevExpress WinForms control suite, which can't be had here: the table view of the grid (a DataGridView underneath).
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.Grid

    Public Class GridOptionsView
        Public Property ShowIndicator As Boolean = True
        ''' <summary>
        ''' ShowGroupPanel is stored but never read, so no group panel appears even while it is
        ''' True; DevExpress shows the group-by panel above the column headers by default.
        ''' </summary>
        Public Property ShowGroupPanel As Boolean = True
        Public Property ShowColumnHeaders As Boolean = True
        Public Property RowAutoHeight As Boolean
    End Class

    ''' <summary>Rows and columns in a read-only table; a click or the arrow keys move the focused row.</summary>
    Public Class GridView
        Inherits ColumnView

        Private _table As DataGridView
        Private _filling As Boolean

        Public ReadOnly Property OptionsView As New GridOptionsView

        Protected Overrides Function CreateViewControl() As Control
            ' The table is always read-only, and its columns are made not sortable further down. A
            ' DevExpress GridView by default lets the user edit cells and sort by clicking a
            ' column header.
            _table = New DataGridView With {
                .ReadOnly = True, .AllowUserToAddRows = False, .AllowUserToDeleteRows = False,
                .AllowUserToResizeRows = False, .MultiSelect = False,
                .SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                .AutoSizeColumnsMode = DataGridViewAutoSizeColumnsMode.Fill,
                .BackgroundColor = SystemColors.Window, .BorderStyle = BorderStyle.FixedSingle}
            AddHandler _table.SizeChanged, Sub() FitRowHeights()
            AddHandler _table.CurrentCellChanged,
                Sub()
                    If _filling Then Return
                    If _table.ContainsFocus AndAlso _table.CurrentCell IsNot Nothing Then
                        ChangeFocus(_table.CurrentCell.RowIndex)
                    ElseIf _table.IsHandleCreated AndAlso FocusedRowHandle >= 0 Then
                        ' The table moved its current cell by itself (when shown): put back the focused row.
                        _table.BeginInvoke(New Action(Sub() ShowFocusedRow(FocusedRowHandle)))
                    End If
                End Sub
            Return _table
        End Function

        Protected Overrides Sub ShowRows()
            Dim table = DirectCast(ViewControl, DataGridView)
            _filling = True
            Try
                table.RowHeadersVisible = OptionsView.ShowIndicator
                table.ColumnHeadersVisible = OptionsView.ShowColumnHeaders
                table.Rows.Clear()
                table.Columns.Clear()
                Dim shown = Columns.Where(Function(c) c.Visible AndAlso c.VisibleIndex >= 0).OrderBy(Function(c) c.VisibleIndex).ToList()
                For Each c In shown
                    Dim col As New DataGridViewTextBoxColumn With {.HeaderText = c.Caption, .FillWeight = Math.Max(1, c.Width), .SortMode = DataGridViewColumnSortMode.NotSortable}
                    If OptionsView.RowAutoHeight Then col.DefaultCellStyle.WrapMode = DataGridViewTriState.True
                    table.Columns.Add(col)
                Next
                If shown.Count = 0 Then Return
                For Each row In Rows
                    table.Rows.Add(shown.Select(Function(c) CellValue(row, c.FieldName)).ToArray())
                Next
                table.ClearSelection()
                table.CurrentCell = Nothing
            Finally
                _filling = False
            End Try
            FitRowHeights()
        End Sub

        ''' <summary>With RowAutoHeight, each row grows to show its wrapped text.</summary>
        Private Sub FitRowHeights()
            If Not OptionsView.RowAutoHeight Then Return
            For Each row As DataGridViewRow In _table.Rows
                Dim h = _table.RowTemplate.Height
                For Each cell As DataGridViewCell In row.Cells
                    Dim size = TextRenderer.MeasureText(Convert.ToString(cell.Value), _table.Font, New Size(Math.Max(1, cell.OwningColumn.Width - 6), 0), TextFormatFlags.WordBreak)
                    h = Math.Max(h, size.Height + 6)
                Next
                If row.Height <> h Then row.Height = h
            Next
        End Sub

        Protected Overrides Sub ShowFocusedRow(rowHandle As Integer)
            Dim table = DirectCast(ViewControl, DataGridView)
            If rowHandle >= table.Rows.Count OrElse table.Columns.Count = 0 Then Return
            _filling = True
            Try
                table.CurrentCell = table.Rows(rowHandle).Cells(0)
                table.Rows(rowHandle).Selected = True
            Finally
                _filling = False
            End Try
        End Sub
    End Class

End Namespace
