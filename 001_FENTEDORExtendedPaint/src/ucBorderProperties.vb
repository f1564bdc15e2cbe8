' Binds a panel of border editors to one Annotater: assigning CurrentShape copies the shape's
' border values into the editors, and each editor's change handler writes its value back to the
' shape. The _Loading flag is raised while values are copied in, so the change handlers ignore
' those updates made from code. The numeric handlers also require IsEditorActive, so only edits
' the user is making reach the shape. The palette picker and the dialog buttons both route colors
' through ceColor, whose ColorChanged handler is where BorderColor is written.
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraEditors.ColorPick.Picker

Public Class ucBorderProperties

    ''' <summary>
    ''' Shape being edited; while it is Nothing the write-back handlers do nothing.
    ''' </summary>
    Private _CurrentShape As Annotater = Nothing
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Private _ActiveCanvas As CanvasBase = Nothing
    Private _Loading As Boolean = False

    Private _Height As Integer = 177

    Public Property CurrentShape As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(ByVal value As Annotater)
            If Not value Is _CurrentShape Then _CurrentShape = value
            ' SetValues runs on every assignment, including when the same shape is assigned again,
            ' so reassigning refreshes the editors.
            SetValues()
        End Set
    End Property
    Public Property CanvasControl As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(ByVal value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property
    Public Property ActiveCanvas As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property


    Private Sub SetValues()
        _Loading = True

        If CurrentShape Is Nothing Then Return

        With CurrentShape
            ' Only Text and Image shapes fill the editors; for any other type the editors keep the
            ' values they showed before.
            If .AnnotaterType = Enums.ObjectModes.Text Or .AnnotaterType = Enums.ObjectModes.Image Then
                txtThickness.Value = .BorderWidth
                txtOpacity.Value = .BorderOpacity
                txtRadius.Value = .Radius
                ceColor.Color = .BorderColor
                cpColor.SelectedColor = .BorderColor
                ' BorderLine is parsed as an integer and used as the combo's edit value, while the
                ' reverse handler writes SelectedIndex, so item values are expected to match their
                ' positions: BorderLine "2" selects value 2, and picking that item writes back
                ' index 2.
                cbStyle.EditValue = Integer.Parse(.BorderLine)
                txtHorKew.Value = .HorizontalSkew
                txtVerSkew.Value = .VerticalSkew
            End If
        End With

        _Loading = False
    End Sub
    Private Sub txtThickness_EditValueChanged(sender As Object, e As EventArgs) Handles txtThickness.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        ' IsEditorActive limits writes to edits the user is making in this editor, not values
        ' pushed in from code.
        If txtThickness.IsEditorActive Then
            CurrentShape.BorderWidth = txtThickness.Value
        End If

    End Sub
    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        If txtOpacity.IsEditorActive Then
            CurrentShape.BorderOpacity = txtOpacity.Value
        End If

    End Sub
    Private Sub txtRadius_EditValueChanged(sender As Object, e As EventArgs) Handles txtRadius.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If txtRadius.IsEditorActive Then
            CurrentShape.Radius = txtRadius.Value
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

        ' Setting ceColor raises its ColorChanged, which stores the color on the shape.
        ceColor.Color = cpColor.SelectedColor

    End Sub
    Private Sub cbStyle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbStyle.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub

        CurrentShape.BorderLine = cbStyle.SelectedIndex

    End Sub
    Private Sub ceColor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles ceColor.ButtonClick
        ' Button 1 opens the color dialog with transparency disabled; button 2 clears the color.
        If e.Button.Index = 1 Then
            Dim RepositoryItemColorPickEdit1 As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With RepositoryItemColorPickEdit1.ColorDialogOptions
                .AllowTransparency = False
            End With
            Dim FrmColorPicker As New FrmColorPicker(RepositoryItemColorPickEdit1)
            FrmColorPicker.StartPosition = FormStartPosition.CenterScreen
            ' The alpha is dropped, so the dialog starts from the opaque version of the current
            ' color: ARGB (128,255,0,0) opens as (255,255,0,0).
            FrmColorPicker.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            FrmColorPicker.TopMost = True
            If FrmColorPicker.ShowDialog(Me) = DialogResult.OK Then
                ' Assigning the control's color raises ceColor_ColorChanged, which writes it to
                ' the shape.
                sender.Color = FrmColorPicker.SelectedColor
            End If
            FrmColorPicker.Dispose()
        ElseIf e.Button.Index = 2 Then
            sender.Color = Color.Transparent
        End If

    End Sub

    Private Sub txtHorKew_EditValueChanged(sender As Object, e As EventArgs) Handles txtHorKew.EditValueChanged
        ' There is no _Loading check here; IsEditorActive alone keeps values set by SetValues from
        ' being written back.
        If txtHorKew.IsEditorActive Then
            If Not CurrentShape Is Nothing Then
                CurrentShape.HorizontalSkew = txtHorKew.Value
            End If
        End If
    End Sub

    Private Sub txtVerSkew_EditValueChanged(sender As Object, e As EventArgs) Handles txtVerSkew.EditValueChanged
        If txtVerSkew.IsEditorActive Then
            If Not CurrentShape Is Nothing Then
                CurrentShape.VerticalSkew = txtVerSkew.Value
            End If
        End If
    End Sub
End Class
