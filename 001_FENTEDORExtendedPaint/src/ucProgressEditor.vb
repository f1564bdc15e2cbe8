' Edits the rating settings of an annotation shape. Assigning CurrentShape copies its progress,
' rating mode and two colours into the editors, and each editor's change handler writes the new
' value back to the shape. These writes happen only while the editor reports IsEditorActive, so
' values loaded by SetValues do not echo back into the shape. The colour swatches and the picker
' dialog both go through the two colour editors, which then store a SerialColor on the shape.
Imports FENTEDOR.Colors.Convertors

Public Class ucProgressEditor
    Private _CurrentShape As Annotater = Nothing
    Public Property CurrentShape As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(value As Annotater)
            If Not value Is _CurrentShape Then _CurrentShape = value

            ' SetValues runs even when the same instance is assigned again, so reassigning the
            ' shape refreshes the editors from its current values.
            SetValues()
        End Set
    End Property
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Public Property CanvasControl As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(value As CanvasFullDesigner)
            _CanvasControl = value

        End Set
    End Property
    Private _ActiveCanvas As CanvasBase = Nothing
    Public Property ActiveCanvas As CanvasBase
        Get
            Return _ActiveCanvas
        End Get
        Set(value As CanvasBase)
            _ActiveCanvas = value

        End Set
    End Property

    Private _Loading As Boolean = False
    Private _Height As Integer = 182
    Private Sub SetValues()
        _Loading = True
        If CurrentShape Is Nothing Then
            Exit Sub
        End If

        ' Only rating-type shapes fill the editors; for any other type the controls keep whatever
        ' they showed before.
        If CurrentShape.AnnotaterType = Enums.ObjectModes.Rating Then
            With CurrentShape
                txtProgress.Value = .RatingPorgress
                chkRatingMode.Checked = .RatingMode
                ' The shape stores colours as SerialColor, so they are converted with ToColor
                ' before going into the colour editors.
                ceBack.Color = .RatingBackColor.ToColor()
                ceProgress.Color = .RatingColor.ToColor()

            End With

        End If

        _Loading = False
    End Sub

    Public Sub New()

        ' Llamada necesaria para el diseñador.
        InitializeComponent()

        ' Agregue cualquier inicialización después de la llamada a InitializeComponent().

    End Sub
    Private Sub chkRatingMode_CheckedChanged(sender As Object, e As EventArgs) Handles chkRatingMode.CheckedChanged
        If Not CurrentShape Is Nothing Then
            If chkRatingMode.IsEditorActive Then
                CurrentShape.RatingMode = chkRatingMode.Checked
            End If
        End If

        ' Rating mode moves progress in steps of 20 and snaps the current value down to a multiple
        ' of 20, so 47 becomes Floor(2.35) * 20 = 40. The shape is updated only when the user
        ' toggled the box and the snapped value differs.
        If chkRatingMode.Checked Then
            With txtProgress
                .Properties.TickFrequency = 20
                .Properties.SmallChange = 20
                .Properties.LargeChange = 20
                .Value = Math.Floor(.Value / 20) * 20
                If chkRatingMode.IsEditorActive AndAlso Not CurrentShape Is Nothing AndAlso CurrentShape.RatingPorgress <> .Value Then CurrentShape.RatingPorgress = .Value
            End With

        Else
            ' Leaving rating mode restores finer steps of 5, or 10 for a large change, and keeps
            ' the current value unsnapped.
            With txtProgress
                .Properties.TickFrequency = 5
                .Properties.SmallChange = 5
                .Properties.LargeChange = 10
            End With

        End If
    End Sub

    Private Sub ceBack_EditValueChanged(sender As Object, e As EventArgs) Handles ceBack.EditValueChanged
        If Not CurrentShape Is Nothing Then
            If ceBack.IsEditorActive Then
                CurrentShape.RatingBackColor = New Structures.SerialColor(ceBack.Color)
            End If
        End If
    End Sub

    Private Sub ceProgress_EditValueChanged(sender As Object, e As EventArgs) Handles ceProgress.EditValueChanged
        If Not CurrentShape Is Nothing Then
            If ceProgress.IsEditorActive Then
                CurrentShape.RatingColor = New Structures.SerialColor(ceProgress.Color)
            End If
        End If
    End Sub

    Private Sub cpBack_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpBack.SelectedColorChanged
        ' Focus comes first so the colour editor is active when its Color changes. Its
        ' EditValueChanged handler then passes the IsEditorActive check and updates the shape;
        ' without the focus, a swatch pick would only change the display.
        ceBack.Focus()
        ceBack.Color = cpBack.SelectedColor

    End Sub
    Private Sub cpProgress_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpProgress.SelectedColorChanged
        ceProgress.Focus()
        ceProgress.Color = cpProgress.SelectedColor

    End Sub

    Private Sub txtProgress_EditValueChanged(sender As Object, e As EventArgs) Handles txtProgress.EditValueChanged
        If txtProgress.IsEditorActive Then
            If Not CurrentShape Is Nothing Then
                CurrentShape.RatingPorgress = txtProgress.Value
            End If
        End If
    End Sub

    Private Sub ceBack_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceBack.ButtonClick

        ' Only the button at index 1 opens the picker dialog.
        If e.Button.Index = 1 Then
            'Show the XtraColorPicker
            Dim riColor As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            Dim frmColor As DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker
            With riColor
                .ColorDialogOptions.AllowTransparency = False
            End With
            frmColor = New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(riColor)
            With frmColor
                .StartPosition = FormStartPosition.CenterScreen
                ' sender is used late-bound. The seed colour is built from R, G and B only, so
                ' alpha is dropped, which matches the picker having transparency turned off.
                .SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
                .TopMost = True
                ' Only OK assigns the colour. Setting sender.Color raises EditValueChanged, which
                ' stores the colour on the shape if the editor is active.
                If .ShowDialog(Me) = DialogResult.OK Then sender.Color = .SelectedColor
                .Dispose()
            End With
        End If
    End Sub

    Private Sub ceProgress_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceProgress.ButtonClick
        ' Same picker flow as the background colour, applied to the progress colour editor.
        If e.Button.Index = 1 Then
            'Show the XtraColorPicker
            Dim riColor As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            Dim frmColor As DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker
            With riColor
                .ColorDialogOptions.AllowTransparency = False
            End With
            frmColor = New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(riColor)
            With frmColor
                .StartPosition = FormStartPosition.CenterScreen
                .SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
                .TopMost = True
                If .ShowDialog(Me) = DialogResult.OK Then sender.Color = .SelectedColor
                .Dispose()
            End With
        End If
    End Sub
End Class
