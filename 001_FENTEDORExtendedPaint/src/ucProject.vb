''' <summary>
''' A dialog that edits the drawing-area color, canvas back color and transparent-grid flag for an
''' attached CanvasFullDesigner. Assigning CanvasControl fills the editors from that canvas through
''' SetValues. Later edits write straight into mduCodes.Settings. OK saves the settings and pushes
''' them onto the canvas, while Cancel reloads the saved settings and closes. The PNG, PDF and
''' project-settings buttons only raise events for the host form to act on.
''' </summary>
Public Class ucProject
    Private _Loading As Boolean = False
    Private _CanvasControl As CanvasFullDesigner = Nothing
    Public Event SaveAsPng()
    Public Event SaveAsPDF()
    Public Event ResizeProject()
    Public Sub SetValues()
        ' While this flag is set, the change handlers return early, so filling the editors does
        ' not write back into Settings.
        _Loading = True
        If _CanvasControl IsNot Nothing Then
            ceDrawingArea.Color = CanvasControl.pnlCanvasContainer.BackColor
            ceCancvasBackColor.Color = CanvasControl.cvPaint.BackColor
            ' Any background image on cvPaint counts as transparent; with no image, the box is
            ' unchecked.
            chkCanvasTransparent.Checked = IIf(CanvasControl.cvPaint.BackgroundImage Is Nothing, False, True)
        End If
        _Loading = False
    End Sub

    Private Sub chkCanvasTransparent_CheckedChanged(sender As Object, e As EventArgs) Handles chkCanvasTransparent.CheckedChanged
        If _Loading Then Exit Sub
        If CanvasControl Is Nothing Then Exit Sub
        mduCodes.Settings.CanvasTransparentGrid = chkCanvasTransparent.Checked
    End Sub

    Private Sub ceDrawingArea_ColorChanged(sender As Object, e As EventArgs) Handles ceDrawingArea.ColorChanged
        If _Loading Then Exit Sub
        If CanvasControl Is Nothing Then Exit Sub
        mduCodes.Settings.DrawingAreaBackColor = ceDrawingArea.Color
    End Sub

    Private Sub ceCancvasBackColor_ColorChanged(sender As Object, e As EventArgs) Handles ceCancvasBackColor.ColorChanged
        If _Loading Then Exit Sub
        If CanvasControl Is Nothing Then Exit Sub
        mduCodes.Settings.CanvasBackColor = ceCancvasBackColor.Color
    End Sub

    Private Sub btnSaveAsPng_Click(sender As Object, e As EventArgs) Handles btnSaveAsPng.Click
        RaiseEvent SaveAsPng()
    End Sub

    Private Sub btnSaveAsPdf_Click(sender As Object, e As EventArgs) Handles btnSaveAsPdf.Click
        RaiseEvent SaveAsPDF()
    End Sub

    Private Sub btnProjectSettings_Click(sender As Object, e As EventArgs) Handles btnProjectSettings.Click
        RaiseEvent ResizeProject()
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        ' Reloading discards the edits the change handlers already wrote into Settings.
        Settings.LoadSettings()
        SetValues()
        DialogResult = Windows.Forms.DialogResult.Cancel
        Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' The values are copied again because the change handlers skip updating Settings while no
        ' canvas is attached.
        Settings.DrawingAreaBackColor = ceDrawingArea.Color
        Settings.CanvasBackColor = ceCancvasBackColor.Color
        Settings.CanvasTransparentGrid = chkCanvasTransparent.Checked
        Settings.SaveSettings()
        With CanvasControl
            .CanvasAreaColor = Settings.DrawingAreaBackColor
            .CanvasBackColor = Settings.CanvasBackColor
            .CanvasTransparent = Settings.CanvasTransparentGrid
        End With
        DialogResult = Windows.Forms.DialogResult.OK
        Close()
    End Sub

    Public Property CanvasControl As CanvasFullDesigner
        Get
            Return _CanvasControl
        End Get
        Set(value As CanvasFullDesigner)
            ' The editors refresh as soon as a canvas is assigned, so assign it before the dialog
            ' is shown.
            _CanvasControl = value
            SetValues()
        End Set
    End Property

    Private Sub ucProject_Load(sender As Object, e As EventArgs) Handles Me.Load
        Icon = BaseTools.LicenseCodes.SoftwareIcon
    End Sub
End Class
