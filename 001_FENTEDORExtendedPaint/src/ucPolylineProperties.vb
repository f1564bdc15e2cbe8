''' <summary>
''' Shows the line and fill style of a selected polyline, curve or Bezier shape in editor controls
''' and writes the user's edits back to that shape. Assigning CurrentShape fills the editors through
''' SetValues while _Loading is raised, so the change handlers that fire during that copy do
''' nothing. After that, each handler writes one editor's value to the matching shape property, and
''' skips when no shape is set. The colour buttons either open a picker dialog or set transparency,
''' and the resulting ColorChanged handler stores the colour. The close button passes the request to
''' CanvasControl.ClosePolyline.
''' </summary>
Public Class ucPolylineProperties
    Private _CurrentShape As Annotater = Nothing

    Public Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal Value As Annotater)
            ' An unchanged shape is not reassigned, but SetValues still runs below, so assigning
            ' the same shape again refreshes the editors from its current values.
            If Value Is _CurrentShape Then
            Else
                _CurrentShape = Value
            End If
            SetValues()
        End Set
    End Property

    ''' <summary>
    ''' Must be assigned before btnCloseShape is clicked, because that handler calls ClosePolyline
    ''' on it with no null check.
    ''' </summary>
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Public Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property

    Private _ActiveCanvas As CanvasBase = Nothing
    Public Property ActiveCanvas() As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(ByVal Value As CanvasBase)
            _ActiveCanvas = Value
        End Set
    End Property

    ''' <summary>
    ''' Raised only while SetValues copies shape values into the editors, so the edit handlers don't
    ''' write those same values straight back.
    ''' </summary>
    Private _Loading As Boolean = False
    Private _Height As Integer = 264

    Private Sub SetValues()
        _Loading = True
        ' With no shape, and for any type other than the three listed, the editors keep whatever
        ' values they showed before.
        If CurrentShape Is Nothing Then
        ElseIf CurrentShape.AnnotaterType = Enums.ObjectModes.PolyLine Or CurrentShape.AnnotaterType = Enums.ObjectModes.Curve Or CurrentShape.AnnotaterType = Enums.ObjectModes.Bezier Then
            With CurrentShape
                txtThickness.Value = .BorderWidth
                txtOpacity.Value = .BorderOpacity
                ceLineColor.Color = .BorderColor
                ' The enum value goes through CInt, is implicitly turned into a string and is
                ' parsed back, so the combo gets a plain Integer; for example DashStyle.Dash
                ' becomes 1, then "1", then 1. The handlers below cast EditValue back to the enum.
                cbType.EditValue = Integer.Parse(CInt(.BorderLine))
                cbStartCap.EditValue = Integer.Parse(CInt(.StartCap))
                cbEndCap.EditValue = Integer.Parse(CInt(.EndCap))
                ceFillColor.Color = .ShapeFillColor
                txtFillOpacity.Value = .BackOpacity
                ' A curve hides three layout items, and every other accepted type shows them
                ' again, so a panel reused after a curve is restored.
                If CurrentShape.AnnotaterType = Enums.ObjectModes.Curve Then
                    LayoutControlItem4.ContentVisible = False
                    LayoutControlItem11.ContentVisible = False
                    LayoutControlItem13.ContentVisible = False
                Else
                    LayoutControlItem4.ContentVisible = True
                    LayoutControlItem11.ContentVisible = True
                    LayoutControlItem13.ContentVisible = True
                End If
            End With
        Else
        End If
        _Loading = False
    End Sub

    Private Sub txtThickness_EditValueChanged(sender As Object, e As EventArgs) Handles txtThickness.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        ' The value is written only while the user is actively editing, so programmatic changes to
        ' the spin value never reach the shape.
        If txtThickness.IsEditorActive Then
            CurrentShape.BorderWidth = Convert.ToInt32(txtThickness.Value)
        End If
    End Sub

    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        If txtOpacity.IsEditorActive Then
            CurrentShape.BorderOpacity = Convert.ToInt32(txtOpacity.Value)
        End If
    End Sub

    Private Sub ceLineColor_ColorChanged(sender As Object, e As EventArgs) Handles ceLineColor.ColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        CurrentShape.BorderColor = ceLineColor.Color
    End Sub

    ''' <summary>
    ''' Only copies the chosen colour into ceLineColor; storing it on the shape is left to
    ''' ceLineColor_ColorChanged.
    ''' </summary>
    Private Sub cpLineColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpLineColor.SelectedColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        ceLineColor.Color = cpLineColor.SelectedColor
    End Sub

    Private Sub cbLineType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbType.SelectedIndexChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        ' Assumes EditValue holds the integer enum value that SetValues put into the combo.
        CurrentShape.BorderLine = CType(cbType.EditValue, System.Drawing.Drawing2D.DashStyle)
    End Sub


    Private Sub cbStartCap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStartCap.SelectedIndexChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        CurrentShape.StartCap = CType(cbStartCap.EditValue, System.Drawing.Drawing2D.LineCap)
    End Sub

    Private Sub cbEndCap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEndCap.SelectedIndexChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        CurrentShape.EndCap = CType(cbEndCap.EditValue, System.Drawing.Drawing2D.LineCap)
    End Sub

    Private Sub ceFillColor_ColorChanged(sender As Object, e As EventArgs) Handles ceFillColor.ColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        CurrentShape.ShapeFillColor = ceFillColor.Color
    End Sub

    ''' <summary>
    ''' Like cpLineColor, this sets the colour editor and relies on ceFillColor_ColorChanged to
    ''' update the shape.
    ''' </summary>
    Private Sub cpFillColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpFillColor.SelectedColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        ceFillColor.Color = cpFillColor.SelectedColor
    End Sub

    Private Sub txtFillOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtFillOpacity.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        If txtFillOpacity.IsEditorActive Then
            CurrentShape.BackOpacity = Convert.ToInt32(txtFillOpacity.Value)
        End If
    End Sub

    Private Sub btnCloseShape_Click(sender As Object, e As EventArgs) Handles btnCloseShape.Click
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        CanvasControl.ClosePolyline()
    End Sub

    ''' <summary>
    ''' Button index 1 opens a modal colour dialog and index 2 sets the colour to Color.Transparent;
    ''' any other button is ignored here. sender is used late-bound as the colour editor.
    ''' </summary>
    Private Sub ceLineColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceLineColor.ButtonClick
        If e.Button.Index = 1 Then
            Dim picker As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With picker
                .ColorDialogOptions.AllowTransparency = False
            End With
            Dim colorPickerForm As New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(picker)
            colorPickerForm.StartPosition = FormStartPosition.CenterScreen

            ' The alpha channel is dropped, so the dialog always starts from an opaque colour;
            ' Color.Transparent (A=0, white RGB) opens as opaque white.
            colorPickerForm.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            colorPickerForm.TopMost = True
            Dim res As DialogResult = colorPickerForm.ShowDialog(Me)
            If res = Windows.Forms.DialogResult.OK Then
                sender.Color = colorPickerForm.SelectedColor
            End If
            ' A form shown with ShowDialog is not disposed on close, so it is released here
            ' whether or not OK was pressed.
            colorPickerForm.Dispose()
        ElseIf e.Button.Index = 2 Then
            sender.Color = Color.Transparent
        End If
    End Sub

    ''' <summary>
    ''' Same flow as ceLineColor_ButtonClick but for the fill colour editor.
    ''' </summary>
    Private Sub ceFillColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceFillColor.ButtonClick
        If e.Button.Index = 1 Then
            Dim picker As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With picker
                .ColorDialogOptions.AllowTransparency = False
            End With
            Dim colorPickerForm As New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(picker)
            colorPickerForm.StartPosition = FormStartPosition.CenterScreen

            colorPickerForm.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            colorPickerForm.TopMost = True
            Dim res As DialogResult = colorPickerForm.ShowDialog(Me)
            If res = Windows.Forms.DialogResult.OK Then
                sender.Color = colorPickerForm.SelectedColor
            End If
            colorPickerForm.Dispose()
        ElseIf e.Button.Index = 2 Then
            sender.Color = Color.Transparent
        End If
    End Sub
End Class
