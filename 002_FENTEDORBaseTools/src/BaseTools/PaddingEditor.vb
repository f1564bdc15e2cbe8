''' <summary>An editor for a Padding: the box shows it, its popup sets each side.</summary>
<System.ComponentModel.DefaultEvent("ObjectPaddingChanged")>
Public Class PaddingEditor
    Inherits PopupValueEdit

    Private _padding As Padding

    ''' <summary>Raised when the padding changes.</summary>
    Public Event ObjectPaddingChanged(sender As Object, e As EventArgs)

    Public Sub New()
        ' A new Padding is zero on every side, so the box starts by showing that.
        EditValue = _padding.ToString()
    End Sub

    Public Property ObjectPadding As Padding
        Get
            Return _padding
        End Get
        Set(value As Padding)
            ' An equal value neither rewrites the box nor raises the event, so unchanged edits
            ' stay silent.
            If value = _padding Then Return
            _padding = value
            EditValue = value.ToString()
            RaiseEvent ObjectPaddingChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Protected Overrides Function CreateContent() As Control
        Dim grid As New TableLayoutPanel With {.ColumnCount = 2, .RowCount = 5, .Padding = New Padding(6)}
        For i = 0 To 3
            grid.RowStyles.Add(New RowStyle(SizeType.AutoSize))
        Next
        ' The last row takes the spare height, keeping the four label-and-box rows at the top.
        grid.RowStyles.Add(New RowStyle(SizeType.Percent, 100))
        Dim sides = {"Left", "Top", "Right", "Bottom"}
        Dim values = {_padding.Left, _padding.Top, _padding.Right, _padding.Bottom}
        Dim boxes(3) As NumericUpDown
        For i = 0 To 3
            ' With two columns the grid fills row by row, so each label sits beside its box.
            grid.Controls.Add(New Label With {.Text = sides(i), .AutoSize = True, .Anchor = AnchorStyles.Left})
            boxes(i) = New NumericUpDown With {.Maximum = 10000, .Value = values(i), .Width = 80}
            grid.Controls.Add(boxes(i))
            ' Every change builds a new Padding from all four boxes in Left, Top, Right, Bottom
            ' order, the order the Padding constructor takes.
            AddHandler boxes(i).ValueChanged, Sub() ObjectPadding = New Padding(CInt(boxes(0).Value), CInt(boxes(1).Value), CInt(boxes(2).Value), CInt(boxes(3).Value))
        Next
        Return grid
    End Function

End Class
