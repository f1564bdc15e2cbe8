' Panel for editing the stroke of a line annotation: thickness, opacity, color, dash style and
' both end caps. Assigning CurrentShape copies the shape's values into the editors. Each editor's
' change handler then writes its new value back to that same shape. The _Loading flag keeps these
' handlers quiet while the editors are filled in code, so filling them never writes back to the
' shape.
Imports DevExpress.XtraEditors.Controls
Imports FENTEDOR.BaseTools
Imports FENTEDOR.Colors

Public Class ucLineProperties

    Private _CurrentShape As Annotater = Nothing
    Public Property CurrentShape As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal value As Annotater)
            ' The setter calls SetValues even when the same shape is assigned again, so
            ' reassigning it refreshes the editors from its current values.
            If Not value Is _CurrentShape Then
                _CurrentShape = value
            End If
            SetValues()
        End Set
    End Property

    Private _CanvasControl As CanvasFullDesigner = Nothing
    Public Property CanvasControl As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property

    Private _ActiveCanvas As CanvasBase = Nothing
    Public Property ActiveCanvas As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property


    Private _Loading As Boolean = False
    Private _Height As Integer = 182

    ''' <summary>
    ''' Copies values only when the shape is a Line. A null shape or any other type leaves the
    ''' editors showing whatever they held before.
    ''' </summary>
    Private Sub SetValues()
        _Loading = True
        If CurrentShape Is Nothing Then
        Else
            If CurrentShape.AnnotaterType = Enums.ObjectModes.Line Then
                With CurrentShape
                    Me.txtThickness.Value = .BorderWidth
                    Me.txtOpacity.Value = .BorderOpacity
                    Me.ceColor.Color = .BorderColor
                    ' Integer.Parse turns these properties into Integers, so the combo EditValue
                    ' has the same type that the handlers below read back with CInt.
                    Me.cbType.EditValue = Integer.Parse(.BorderLine)
                    Me.cbStartCap.EditValue = Integer.Parse(.StartCap)
                    Me.cbEndCap.EditValue = Integer.Parse(.EndCap)

                End With
            Else
            End If
        End If
        _Loading = False
    End Sub

    Private Sub txtThickness_EditValueChanged(sender As Object, e As EventArgs) Handles txtThickness.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Only edits made by the user while the editor is active are applied. A value change made
        ' in code outside SetValues does not reach the shape.
        If Me.txtThickness.IsEditorActive Then
            CurrentShape.BorderWidth = Convert.ToInt32(Me.txtThickness.Value)
        End If
    End Sub

    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If Me.txtOpacity.IsEditorActive Then
            CurrentShape.BorderOpacity = Convert.ToInt32(Me.txtOpacity.Value)
        End If
    End Sub

    Private Sub ceColor_ColorChanged(sender As Object, e As EventArgs) Handles ceColor.ColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.BorderColor = ceColor.Color
    End Sub

    Private Sub cpColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColor.SelectedColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Setting ceColor as well keeps the edit box showing the color picked in the palette.
        Me.ceColor.Color = cpColor.SelectedColor
        CurrentShape.BorderColor = ceColor.Color
    End Sub

    Private Sub cbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbType.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.BorderLine = CInt(cbType.EditValue)
    End Sub

    Private Sub cbStartCap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStartCap.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.StartCap = CInt(cbStartCap.EditValue)
    End Sub

    Private Sub cbEndCap_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbEndCap.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.EndCap = CInt(cbEndCap.EditValue)
    End Sub

    Private Sub ceColor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ceColor.ButtonClick
        ' Only the button at index 1 opens the full color dialog. Other buttons are left to the
        ' editor's own behavior.
        If e.Button.Index = 1 Then
            Dim _re As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With _re
                .ColorDialogOptions.AllowTransparency = False
            End With
            Dim _frmPicker As New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(_re)
            _frmPicker.StartPosition = FormStartPosition.CenterScreen
            ' The starting color is rebuilt from red, green and blue only, so alpha is dropped,
            ' matching the dialog's AllowTransparency setting of False.
            _frmPicker.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            _frmPicker.TopMost = True
            If _frmPicker.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                ' Setting the editor's color raises its ColorChanged event, and
                ' ceColor_ColorChanged then writes the color to the shape.
                sender.Color = _frmPicker.SelectedColor
            End If
            _frmPicker.Dispose()
        End If
    End Sub
End Class
