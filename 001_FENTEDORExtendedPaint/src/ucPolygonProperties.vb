' Provides a property panel that loads a selected polygon shape's border, fill and distance
' settings into DevExpress editors and writes user edits back to that shape. Setting CurrentShape
' calls SetValues, which fills the editors while the _Loading flag is raised, so the change
' handlers do not echo those values back to the shape. Palette controls and the color edit buttons
' never touch the shape directly; they set the color edits, whose ColorChanged handlers then write
' to the shape. CanvasControl and ActiveCanvas are only stored here.
Imports FENTEDOR.ExtendedPaint.Enums
Imports FENTEDOR.Colors
Imports FENTEDOR.ExtendedPaint.Colors
Imports DevExpress.XtraEditors
Public Class ucPolygonProperties
    Private _CurrentShape As Annotater = Nothing
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Private _ActiveCanvas As CanvasBase = Nothing
    ''' <summary>
    ''' Raised for the whole of SetValues; every change handler returns early while it is True.
    ''' </summary>
    Private _Loading As Boolean = False
    Private _Height As Integer = 182
    Public Property CurrentShape() As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(value As Annotater)
            ' SetValues runs even when the same shape is assigned again, so reassigning a shape
            ' refreshes the editors from its current values.
            If value IsNot _CurrentShape Then _CurrentShape = value
            SetValues()
        End Set
    End Property

    Public Property CanvasControl() As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(value As CanvasFullDesigner)
            _CanvasControl = value
        End Set
    End Property

    Public Property ActiveCanvas() As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(value As CanvasBase)
            _ActiveCanvas = value
        End Set
    End Property
    Sub New()
        InitializeComponent()
    End Sub
    Private Sub SetValues()
        _Loading = True
        ' For no shape, or for image, text and line annotations, the editors are left holding
        ' whatever values they last showed.
        If CurrentShape Is Nothing Then

        ElseIf CurrentShape.AnnotaterType = ObjectModes.Image Or CurrentShape.AnnotaterType = ObjectModes.Text Or CurrentShape.AnnotaterType = ObjectModes.Line Then

        Else
            With CurrentShape

                txtThickness.Value = .BorderWidth
                txtOpacity.Value = .BorderOpacity

                ceColor.Color = .BorderColor
                ' BorderLine is parsed as an integer so the combo's EditValue matches its integer
                ' items; a BorderLine that is not numeric text throws here, and _Loading then
                ' stays True.
                cbType.EditValue = Integer.Parse(.BorderLine)
                ceFillColor.Color = .ShapeFillColor
                txtFillOpacity.Value = .BackOpacity

                ' The distance editor's layout item is shown only for the three trapezoid modes
                ' and the parallelogram, and hidden for every other polygon.
                If .AnnotaterType = ObjectModes.Trapezius_1 Or .AnnotaterType = ObjectModes.Trapezius_2 Or
                   .AnnotaterType = ObjectModes.Trapezius_3 Or .AnnotaterType = ObjectModes.Parallelogram Then
                    txtDistance.Value = .Distance
                    txtDistance.Visible = True
                    LayoutControlItem11.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Always
                Else
                    LayoutControlItem11.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
                End If
            End With
        End If
        _Loading = False
    End Sub

    Private Sub TxtDistance_ItemClick(sender As Object, e As EventArgs)
        If ActiveCanvas.CurrentAnnotator IsNot Nothing Then
            ActiveCanvas.CurrentAnnotator.IsLoading = True
            ActiveCanvas.CurrentAnnotator.Distance = 5
            ActiveCanvas.CurrentAnnotator.IsLoading = False
        End If
    End Sub


    Private Sub txtThickness_EditValueChanged(sender As Object, e As EventArgs) Handles txtThickness.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return

        ' The IsEditorActive check limits writes to edits the user is making in this editor.
        ' Convert.ToInt32 rounds a decimal value to the nearest integer, with halves going to the
        ' even neighbour, so 2.5 becomes 2 and 3.5 becomes 4.
        If txtThickness.IsEditorActive Then CurrentShape.BorderWidth = Convert.ToInt32(txtThickness.Value)


    End Sub

    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        If txtOpacity.IsEditorActive Then CurrentShape.BorderOpacity = Convert.ToInt32(txtOpacity.Value)
    End Sub

    Private Sub ceColor_ColorChanged(sender As Object, e As EventArgs) Handles ceColor.ColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return

        CurrentShape.BorderColor = ceColor.Color
    End Sub
    ''' <summary>
    ''' Choosing a palette color only updates ceColor; ceColor_ColorChanged then applies it to the
    ''' shape.
    ''' </summary>
    Private Sub cpColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColor.SelectedColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return

        ceColor.Color = cpColor.SelectedColor
    End Sub


    Private Sub cbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbType.SelectedIndexChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        ' EditValue is an Object and is assigned to BorderLine without an explicit conversion.
        CurrentShape.BorderLine = cbType.EditValue

    End Sub

    Private Sub ceFillColor_ColorChanged(sender As Object, e As EventArgs) Handles ceFillColor.ColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return

        CurrentShape.ShapeFillColor = ceFillColor.Color

    End Sub
    ''' <summary>
    ''' Routes through ceFillColor in the same way, so ceFillColor_ColorChanged applies the fill
    ''' color.
    ''' </summary>
    Private Sub cpFillColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpFillColor.SelectedColorChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return

        ceFillColor.Color = cpFillColor.SelectedColor
    End Sub
    Private Sub txtFillOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtFillOpacity.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        If txtFillOpacity.IsEditorActive Then CurrentShape.BackOpacity = Convert.ToInt32(txtFillOpacity.Value)
    End Sub

    Private Sub txtDistance_EditValueChanged(sender As Object, e As EventArgs) Handles txtDistance.EditValueChanged
        If _Loading Then Return
        If CurrentShape Is Nothing Then Return
        If txtDistance.IsEditorActive Then CurrentShape.Distance = Convert.ToInt32(txtDistance.Value)
    End Sub

    ''' <summary>
    ''' Button index 1 opens a modal picker dialog and button index 2 clears the color to
    ''' Transparent. Either path sets the edit's Color, which raises ColorChanged and updates the
    ''' shape.
    ''' </summary>
    Private Sub ceColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceColor.ButtonClick


        If e.Button.Index = 1 Then
            Dim oCP As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            oCP.ColorDialogOptions.AllowTransparency = False
            Dim MyColorPicker = New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(oCP) With {.StartPosition = FormStartPosition.CenterScreen}
            ' The dialog is seeded with only the red, green and blue channels, so it opens with an
            ' opaque version of the current color even when that color is Transparent.
            MyColorPicker.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            MyColorPicker.TopMost = True

            ' On any result other than OK the edit keeps its color. The form is disposed on both
            ' paths because a dialog shown with ShowDialog is not disposed when it closes.
            If (MyColorPicker.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                sender.Color = MyColorPicker.SelectedColor

            End If
            MyColorPicker.Dispose()
        ElseIf e.Button.Index = 2 Then

            sender.Color = System.Drawing.Color.Transparent
        End If
    End Sub
    ''' <summary>
    ''' Works like ceColor_ButtonClick but for the fill color edit, so the result reaches the shape
    ''' through ceFillColor_ColorChanged.
    ''' </summary>
    Private Sub ceFillColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceFillColor.ButtonClick


        If e.Button.Index = 1 Then
            Dim oCP As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            oCP.ColorDialogOptions.AllowTransparency = False
            Dim MyColorPicker = New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(oCP) With {.StartPosition = FormStartPosition.CenterScreen}
            MyColorPicker.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            MyColorPicker.TopMost = True

            If (MyColorPicker.ShowDialog(Me) = System.Windows.Forms.DialogResult.OK) Then
                sender.Color = MyColorPicker.SelectedColor

            End If
            MyColorPicker.Dispose()
        ElseIf e.Button.Index = 2 Then

            sender.Color = System.Drawing.Color.Transparent
        End If
    End Sub



    Private Sub ceColor_BeforePopup(sender As Object, e As EventArgs) Handles ceColor.BeforePopup

    End Sub

End Class
