' A composite color picker that pairs a two-dimensional color box (Panel1) with a vertical slider
' (Panel2), both working in HSL. Six check editors choose which channel both panels draw. Moving
' the slider pushes its HSL into the box, and any box or slider movement raises
' SelectedColorChanged with the box's RGB color. SetColor converts an RGB color to HSL and loads
' it into both panels.
Imports System.ComponentModel
Imports FENTEDOR.ColorPicker

Public Class ColorBox
    Public Event SelectedColorChanged(ByVal sender As Object, ByVal e As ColorEventArgs)

    ''' <summary>
    ''' Read from the box alone; the slider handler copies the slider's HSL into the box, so this
    ''' value also reflects slider moves.
    ''' </summary>
    Public ReadOnly Property SelectedColor As Color
        Get
            Return Panel1.cbRGB
        End Get
    End Property

    Public Sub SetColor(c As Color)
        Dim hslColor As HSL = Utilities.RGB_to_HSL(c)
        Me.Panel2.cbHSL = hslColor
        Me.Panel1.cbHSL = hslColor
    End Sub

    Private Sub CheckEdit1_CheckedChanged(sender As Object, e As EventArgs) Handles CheckEdit1.CheckedChanged, CheckEdit2.CheckedChanged, CheckEdit3.CheckedChanged, CheckEdit4.CheckedChanged, CheckEdit5.CheckedChanged, CheckEdit6.CheckedChanged
        ' The IsEditorActive test means only a change made through an active editor switches the
        ' draw styles; a Checked change set from code while no editor is active leaves both panels
        ' as they were.
        If CheckEdit1.Checked = True AndAlso CheckEdit1.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.HueChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.HueChannel
        ElseIf CheckEdit2.Checked = True AndAlso CheckEdit2.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.SaturationChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.SaturationChannel
        ElseIf CheckEdit3.Checked = True AndAlso CheckEdit3.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.LightnessChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.LightnessChannel
        ElseIf CheckEdit4.Checked = True AndAlso CheckEdit4.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.RedChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.RedChannel
        ElseIf CheckEdit5.Checked = True AndAlso CheckEdit5.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.GreenChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.GreenChannel
        ElseIf CheckEdit6.Checked = True AndAlso CheckEdit6.IsEditorActive Then
            Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.BlueChannel
            Panel2.DrawStyle = VerticalColorSlider.eDrawStyle.BlueChannel
        End If
    End Sub

    Private Sub Panel1_ColorSliderScroll() Handles Panel1.ColorBoxScrolled
        RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(Panel1.cbRGB))
    End Sub

    Private Sub Panel2_ColorSliderScroll() Handles Panel2.ColorSliderScroll
        ' The box takes the slider's HSL first, so the event's color and SelectedColor report the
        ' updated value.
        Panel1.cbHSL = Panel2.cbHSL
        RaiseEvent SelectedColorChanged(Me, New ColorEventArgs(Panel1.cbRGB))
    End Sub

End Class

''' <summary>
''' Carries the box's RGB color as it was when the event was raised.
''' </summary>
Public Class ColorEventArgs
    Inherits EventArgs

    Public SelectedColor As Color
    Public Sub New(color As Color)
        SelectedColor = color
    End Sub
End Class
