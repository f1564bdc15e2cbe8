' A property panel that shows an annotation shape's shadow, colour-adjust, filter and inner-shadow
' settings in editors and writes the user's edits back to the shape. Setting CurrentShape fills
' the editors through SetValues while _Loading is true, so the change events raised by that
' filling are ignored. Shadow and inner-shadow edits follow a fixed order: suspend shape and
' canvas painting, set properties, rebuild the shape image, resume painting, reassemble the canvas
' bitmap, add a history entry. Hue, saturation and luminance are written straight to the shape,
' while each filter pairs a trackbar with a number box kept in step and is written to the shape
' only by its button or Enter. Those shadow paths use ActiveCanvas without a null check, so it
' must be assigned before a shadow edit.
Imports FENTEDOR.BaseTools
Imports DevExpress.XtraEditors.ColorPick.Picker
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraEditors.Controls
Public Class ucFiltersProperties

    ''' <summary>
    ''' The shape being edited; while it is Nothing, SetValues fills nothing and every handler that
    ''' writes to the shape exits early.
    ''' </summary>
    Private _CurrentShape As Annotater = Nothing
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Private _ActiveCanvas As CanvasBase = Nothing
    ''' <summary>
    ''' True only while SetValues copies shape values into the editors; the change handlers test it
    ''' so that filling the editors neither writes back to the shape nor rebuilds it.
    ''' </summary>
    Private _Loading As Boolean = False
    Private _Height As Integer = 466

    Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal value As Annotater)
            If Not (value Is _CurrentShape) Then
                _CurrentShape = value
            End If
            ' Called even when the same shape is assigned again, so reassigning refreshes the
            ' editors from the shape's current values.
            SetValues()
        End Set
    End Property

    Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property

    Property ActiveCanvas() As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property


#Region "Functions"


    ''' <summary>
    ''' Copies every shape setting into its editor; for each filter both the trackbar and the number
    ''' box get the same value so they start out in agreement.
    ''' </summary>
    Private Sub SetValues()

        _Loading = True

        If CurrentShape IsNot Nothing Then

            With CurrentShape

                'Shadow Tab

                chkShadow.Checked = .IsShadowEnabled

                txtX.Value = .ShadowX
                txtY.Value = .ShadowY

                ceShadowColor.Color = .ShadowColor

                txtShadowOpacity.Value = .ShadowOpacity
                txtShadowBlur.Value = .BlurAmount

                'Color Adjust

                txtHue.Value = .Hue
                txtSaturation.Value = .Saturation
                txtLuminance.Value = .Luminence

                'Filters

                tbGausianBlur.Value = .GausianBlur
                txtGausianBlur.Value = .GausianBlur

                tbOilPainting.Value = .OilPainting
                txtOilPainting.Value = .OilPainting

                tbStatic.Value = .StaticStyle
                txtStatic.Value = .StaticStyle

                tbBrightness.Value = .Brightness
                txtBrightness.Value = .Brightness

                'Shadows

                chkInnerShadow.Checked = .InnerShadow

            End With

        End If

        _Loading = False

    End Sub

    Private Sub chkShadow_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkShadow.CheckedChanged
        ' Sends the toggle through the full shadow apply path, so the current X, Y, colour,
        ' opacity and blur editors are written to the shape along with the flag.
        btnApplyShadow_Click(Nothing, Nothing)
    End Sub

    Private Sub cpShadowColor_SelectedColorChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cpShadowColor.SelectedColorChanged
        ' Focus is moved first because the shared edit handler applies a change only when its
        ' sender is focused or editing, so this colour assignment goes on to apply the shadow.
        ceShadowColor.Focus()
        ceShadowColor.Color = cpShadowColor.SelectedColor
    End Sub

    Private Sub btnApplyShadow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnApplyShadow.Click
        If CurrentShape Is Nothing Then Exit Sub
        If _Loading Then Exit Sub

        ' Properties are set between IsLoading True and False, then _Redraw is set and BuildImage
        ' runs once; painting is resumed only after the image is rebuilt, so each apply gives one
        ' reassembly and one history entry.
        CurrentShape.IsLoading = True
        ActiveCanvas.PreventPaint = True

        CurrentShape.IsShadowEnabled = chkShadow.Checked

        ' X and Y go through Val on the editor value, while opacity and blur use Val on the text,
        ' which keeps the leading number and gives 0 for empty text.
        CurrentShape.ShadowX = Val(txtX.Value)
        CurrentShape.ShadowY = Val(txtY.Value)

        CurrentShape.ShadowColor = ceShadowColor.Color
        CurrentShape.ShadowOpacity = Val(txtShadowOpacity.Text)

        CurrentShape.BlurAmount = Val(txtShadowBlur.Text)

        CurrentShape.IsLoading = False

        CurrentShape._Redraw = True
        CurrentShape.BuildImage(True)

        ' Reassembly and history come after painting is resumed, so the history entry holds the
        ' rebuilt shadow.
        ActiveCanvas.PreventPaint = False
        ActiveCanvas.AssembleBitmap(False)
        ActiveCanvas.AddHistory()

    End Sub

    ''' <summary>
    ''' Enter in any of the four shadow number boxes applies the shadow at once.
    ''' </summary>
    Private Sub txtX_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtX.KeyDown, txtY.KeyDown, txtShadowOpacity.KeyDown, txtShadowBlur.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnApplyShadow_Click(btnApplyShadow, New EventArgs)
        End If
    End Sub

    ''' <summary>
    ''' Shared by five editors; Focused and IsEditorActive are read late-bound from the Object
    ''' sender, and the check skips changes made in code to an editor the user is not using.
    ''' </summary>
    Private Sub txtX_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ceShadowColor.EditValueChanged, txtX.EditValueChanged, txtY.EditValueChanged, txtShadowOpacity.EditValueChanged, txtShadowBlur.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If sender Is Nothing Then Exit Sub

        If sender.Focused OrElse sender.IsEditorActive Then
            btnApplyShadow_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Applied on each user edit with no rebuild or history entry here; IsEditorActive filters out
    ''' values set in code.
    ''' </summary>
    Private Sub txtHue_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtHue.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtHue.IsEditorActive Then
            CurrentShape.Hue = Convert.ToInt32(txtHue.Value)
        End If
    End Sub

    Private Sub txtSaturation_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtSaturation.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtSaturation.IsEditorActive Then
            CurrentShape.Saturation = Convert.ToInt32(txtSaturation.Value)
        End If
    End Sub

    Private Sub txtLuminance_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtLuminance.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtLuminance.IsEditorActive Then
            CurrentShape.Luminence = Convert.ToInt32(txtLuminance.Value)
        End If
    End Sub

    Private Sub txtGausianBlur_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtGausianBlur.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnGbApply_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Has no _Loading check because it runs only from a click or Enter; Convert.ToInt32 rounds
    ''' half to even, so 2.5 becomes 2.
    ''' </summary>
    Private Sub btnGbApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGbApply.Click
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.GausianBlur = Convert.ToInt32(txtGausianBlur.Value)
    End Sub

    Private Sub tbGausianBlur_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbGausianBlur.ValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Mirrors the trackbar into the box only while the trackbar has focus; the box's own
        ' handler then skips because its editor is not active, which prevents an endless echo
        ' between the two.
        If tbGausianBlur.Focused Then
            txtGausianBlur.Value = tbGausianBlur.Value
        End If
    End Sub

    Private Sub txtGausianBlur_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtGausianBlur.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Reverse mirror; the shape keeps its old blur until Apply or Enter.
        If txtGausianBlur.IsEditorActive Then
            tbGausianBlur.Value = Convert.ToInt32(txtGausianBlur.Value)
        End If
    End Sub

    Private Sub txtOilPainting_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOilPainting.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOilApply_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as the blur apply: the rounded number box value is written to the shape's oil
    ''' painting setting.
    ''' </summary>
    Private Sub btnOilApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOilApply.Click
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.OilPainting = Convert.ToInt32(txtOilPainting.Value)
    End Sub

    Private Sub tbOilPainting_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbOilPainting.ValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Same focus-guarded trackbar-to-box mirror as the blur pair.
        If tbOilPainting.Focused Then
            txtOilPainting.Value = tbOilPainting.Value
        End If
    End Sub

    Private Sub txtOilPainting_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtOilPainting.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtOilPainting.IsEditorActive Then
            tbOilPainting.Value = Convert.ToInt32(txtOilPainting.Value)
        End If
    End Sub

    Private Sub txtStatic_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStatic.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnStaticApply_Click(Nothing, Nothing)
        End If
    End Sub

    ''' <summary>
    ''' Writes the rounded box value to StaticStyle; nothing is applied while the user only drags or
    ''' types.
    ''' </summary>
    Private Sub btnStaticApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnStaticApply.Click
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.StaticStyle = Convert.ToInt32(txtStatic.Value)
    End Sub

    Private Sub tbStatic_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbStatic.ValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Trackbar-to-box mirror for the static filter, guarded by focus as for the other filters.
        If tbStatic.Focused Then
            txtStatic.Value = tbStatic.Value
        End If
    End Sub

    Private Sub txtStatic_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStatic.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtStatic.IsEditorActive Then
            tbStatic.Value = Convert.ToInt32(txtStatic.Value)
        End If
    End Sub

    Private Sub tbBrightness_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tbBrightness.ValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' Brightness uses the same mirrored pair with a separate apply step.
        If tbBrightness.Focused Then
            txtBrightness.Value = tbBrightness.Value
        End If
    End Sub

    Private Sub txtBrightness_EditValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtBrightness.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtBrightness.IsEditorActive Then
            tbBrightness.Value = Convert.ToInt32(txtBrightness.Value)
        End If
    End Sub

    ''' <summary>
    ''' Writes the rounded brightness box value to the shape.
    ''' </summary>
    Private Sub btnBrightApply_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrightApply.Click
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.Brightness = Convert.ToInt32(txtBrightness.Value)
    End Sub

    Private Sub txtBrightness_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBrightness.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnBrightApply_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub ceShadowColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceShadowColor.ButtonClick

        ' Only the editor's second button opens this dialog; other buttons fall through untouched.
        If e.Button.Index = 1 Then
            Dim rp_col As RepositoryItemColorPickEdit = New RepositoryItemColorPickEdit
            Dim cColor As DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker

            With rp_col
                .ColorDialogOptions.AllowTransparency = False
            End With

            cColor = New FrmColorPicker(rp_col)
            cColor.StartPosition = FormStartPosition.CenterScreen
            ' Only R, G and B are passed, so the dialog starts from an opaque colour, matching the
            ' disabled transparency option; shadow transparency comes from the separate opacity
            ' editor.
            cColor.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            cColor.TopMost = True

            If cColor.ShowDialog(Me) = DialogResult.OK Then
                ' Assigning the colour raises the editor's EditValueChanged, which applies the
                ' shadow only if the editor is focused or editing.
                sender.Color = cColor.SelectedColor
            End If

            ' The dialog is disposed whether it was accepted or cancelled.
            cColor.Dispose()

        End If

    End Sub

    Private Sub chkInnerShadow_CheckedChanged(sender As Object, e As EventArgs) Handles chkInnerShadow.CheckedChanged
        If CurrentShape Is Nothing Then Exit Sub
        If sender Is Nothing Then Exit Sub
        If _Loading Then Exit Sub

        ' Same suspend, set, rebuild, resume, reassemble and history order as the shadow apply,
        ' but only InnerShadow is written.
        CurrentShape.IsLoading = True
        ActiveCanvas.PreventPaint = True

        CurrentShape.InnerShadow = chkInnerShadow.Checked

        CurrentShape.IsLoading = False

        CurrentShape._Redraw = True
        CurrentShape.BuildImage(True)

        ActiveCanvas.PreventPaint = False
        ActiveCanvas.AssembleBitmap(False)
        ActiveCanvas.AddHistory()

    End Sub

#End Region

End Class
