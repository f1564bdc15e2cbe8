''' <summary>An editor for a FontStyle: the box shows it, its popup turns each style on or off.</summary>
<System.ComponentModel.DefaultEvent("FontStyleChanged")>
Public Class FontStyleEditor
    Inherits PopupValueEdit

    Private _style As FontStyle = FontStyle.Regular

    ''' <summary>Raised when the style changes.</summary>
    Public Event FontStyleChanged(sender As Object, e As EventArgs)

    Public Sub New()
        ' The box starts by showing "Regular".
        EditValue = _style.ToString()
    End Sub

    Public Property FontStyle As FontStyle
        Get
            Return _style
        End Get
        Set(value As FontStyle)
            ' An equal value returns before touching EditValue or raising the event. This also
            ' stops the checkbox handlers from re-entering on unchanged input.
            If value = _style Then Return
            _style = value
            EditValue = value.ToString()
            RaiseEvent FontStyleChanged(Me, EventArgs.Empty)
        End Set
    End Property

    Public Sub SetFontStyle(bold As Boolean, italic As Boolean, underline As Boolean, strikeout As Boolean)
        ' Each true flag ORs in its bit and all false gives 0, which is Regular. Bold and
        ' underline give "Bold, Underline" in the box.
        FontStyle = If(bold, FontStyle.Bold, 0) Or If(italic, FontStyle.Italic, 0) Or
            If(underline, FontStyle.Underline, 0) Or If(strikeout, FontStyle.Strikeout, 0)
    End Sub

    Protected Overrides Function CreateContent() As Control
        Dim list As New FlowLayoutPanel With {.FlowDirection = FlowDirection.TopDown, .Padding = New Padding(6)}
        Dim styles = {FontStyle.Bold, FontStyle.Italic, FontStyle.Underline, FontStyle.Strikeout}
        ' A box is ticked when every bit of its style is in the current value.
        Dim boxes = styles.Select(Function(s) New CheckBox With {.Text = s.ToString(), .Checked = (_style And s) = s, .AutoSize = True}).ToArray()
        For Each b In boxes
            list.Controls.Add(b)
            ' Any tick rebuilds the whole style from all four boxes, in the order of styles.
            AddHandler b.CheckedChanged, Sub() SetFontStyle(boxes(0).Checked, boxes(1).Checked, boxes(2).Checked, boxes(3).Checked)
        Next
        Return list
    End Function

End Class
