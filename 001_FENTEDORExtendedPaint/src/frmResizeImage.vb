' A dialog that either resizes the canvas's current image or makes a new blank image of a chosen
' size, and returns the result through NewImage. The caller must set Canvas before showing it,
' because Load reads Canvas.ProjectDimensions. Size is typed in one unit (cbUnit) and
' cbOutput_SelectedIndexChanged converts it to a Dimensions object kept in cbOutput.Tag, which
' btnOK_Click reads for the pixel size. Changing the unit converts Canvas.ProjectDimensions in
' place, so btnCancel_Click puts back the unit and size that Load saved in txtBaseUnit, txtWidth
' and txtHeight.
Imports FENTEDOR.ImageTools
Imports FENTEDOR.DrawingTools
Imports DevExpress.XtraEditors
Imports FENTEDOR.DevControls.CustomControls
Imports FENTEDOR.ExtendedPaint.Enums

Public Class frmResizeImage
    ''' <summary>
    ''' Holds the bitmap built by btnOK_Click; it stays Nothing if the dialog is cancelled.
    ''' </summary>
    Private _Image As Image = Nothing
    Private _Canvas As CanvasBase = Nothing
    ''' <summary>
    ''' While True, cbUnit_SelectedIndexChanged returns at once, so setting SelectedIndex during
    ''' Load does not call ChangeUnit or reset the masks.
    ''' </summary>
    Private _IsLoading As Boolean = False
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()
        Me.Icon = FENTEDOR.BaseTools.LicenseCodes.SoftwareIcon
        ' Add any initialization after the InitializeComponent() call.

    End Sub
#Region "Properties"
    Public Property NewImage() As Image
        Get
            Return _Image
        End Get
        Set(ByVal value As Image)
            _Image = value
        End Set
    End Property
    Public Property Canvas() As CanvasBase
        Get
            Return _Canvas
        End Get
        Set(ByVal value As CanvasBase)
            _Canvas = value
        End Set
    End Property
#End Region
    ''' <summary>
    ''' Only resizing the current image uses the keep-ratio option, and only a new image uses the
    ''' background colour.
    ''' </summary>
    Private Sub RbCurImage_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbNewImage.CheckedChanged, rbCurImage.CheckedChanged
        If rbCurImage.Checked Then
            chkRatio.Enabled = True
            ceColor.Enabled = False
        Else
            chkRatio.Enabled = False
            ceColor.Enabled = True
        End If
    End Sub
    Private Sub ceColor_ButtonClick(ByVal sender As Object, ByVal e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceColor.ButtonClick
        ' The editor's second button resets the colour to Transparent, which btnOK_Click takes to
        ' mean no fill.
        If e.Button.Index = 1 Then ceColor.Color = Color.Transparent
    End Sub
    Private Sub frmResizeImage_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
        _IsLoading = True
        Me.Icon = FENTEDOR.BaseTools.LicenseCodes.SoftwareIcon
        rbCurImage.Checked = True
        ' Called directly so the enabled states are set even if rbCurImage was already checked.
        RbCurImage_CheckedChanged(Nothing, Nothing)
        'Current Dimentions
        cbUnit.SelectedIndex = Canvas.ProjectDimensions.BaseUnit
        cbOutput.SelectedIndex = Canvas.ProjectDimensions.BaseUnit
        ' These three boxes keep the starting unit and size, which btnCancel_Click reads back.
        txtBaseUnit.Text = cbUnit.Text
        txtHeight.Text = Canvas.ProjectDimensions.Height
        txtWidth.Text = Canvas.ProjectDimensions.Width
        txtUnitHeight.Value = Canvas.ProjectDimensions.Height
        txtUnitWidth.Value = Canvas.ProjectDimensions.Width
        _IsLoading = False
        ' With Nothing as sender, neither ratio branch runs, so this call only fills the output
        ' fields.
        txtUnitWidth_EditValueChanging(Nothing, Nothing)
        cbOutput_SelectedIndexChanged(Nothing, Nothing)
        chkRatio.Checked = True
        txtWidth.Focus()
    End Sub
    Private Sub TxtWidth_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles txtWidth.KeyDown, txtW.KeyDown, txtH.KeyDown, txtHeight.KeyDown
        If e.KeyCode = Keys.Enter Then
            btnOK_Click(Nothing, Nothing)
        ElseIf e.KeyCode = Keys.Escape Then
            btnCancel_Click(Nothing, Nothing)
        End If
    End Sub
    Private Sub TxtW_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtW.TextChanged
        Try
            If txtW.Focused Then
                If chkRatio.Checked Then
                    ' Keeps the original aspect, e.g. a height of 600 with txtW 400 and width 800
                    ' gives 600*400/800 = 300. It runs only while txtW has focus, so setting txtH
                    ' here does not feed back. Non-numeric text throws and leaves txtH as it was.
                    txtH.Text = Math.Round((CType(txtHeight.Text, Integer) * CType(txtW.Text, Integer)) / CType(txtWidth.Text, Integer), 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub TxtH_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtH.TextChanged
        Try
            If txtH.Focused Then
                If chkRatio.Checked Then
                    txtW.Text = Math.Round((CType(txtWidth.Text, Integer) * CType(txtH.Text, Integer)) / CType(txtHeight.Text, Integer), 0)
                End If
            End If
        Catch ex As Exception
        End Try
    End Sub
    Private Sub cbUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbUnit.SelectedIndexChanged
        If _IsLoading Then Exit Sub
        ' Decimal places per unit: whole pixels and millimetres, two decimals for inches, one for
        ' centimetres.
        Select Case cbUnit.SelectedIndex
            Case Enums.DimensionUnits.Pixels
                txtUnitHeight.Properties.EditMask = "f0"
                txtUnitWidth.Properties.EditMask = "f0"
            Case Enums.DimensionUnits.Inches
                txtUnitHeight.Properties.EditMask = "f2"
                txtUnitWidth.Properties.EditMask = "f2"
            Case Enums.DimensionUnits.Centimeters
                txtUnitHeight.Properties.EditMask = "f1"
                txtUnitWidth.Properties.EditMask = "f1"
            Case Enums.DimensionUnits.Milimeters
                txtUnitHeight.Properties.EditMask = "f0"
                txtUnitWidth.Properties.EditMask = "f0"
        End Select
        txtUnitHeight.Properties.UseMaskAsDisplayFormat = True
        txtUnitWidth.Properties.UseMaskAsDisplayFormat = True
        ' Converts the canvas's own dimensions to the new unit, which is why Cancel must restore
        ' them.
        Canvas.ProjectDimensions.ChangeUnit(cbUnit.SelectedIndex)
        txtUnitHeight.Value = Canvas.ProjectDimensions.Height
        txtUnitWidth.Value = Canvas.ProjectDimensions.Width
    End Sub
    Private Sub txtUnitWidth_EditValueChanging(ByVal sender As Object, ByVal e As EventArgs) Handles txtUnitWidth.EditValueChanged, txtUnitHeight.EditValueChanged
        ' IsEditorActive limits the ratio update to the box the user is typing in, so the value
        ' written into the other box does not trigger a second update.
        If sender Is txtUnitWidth AndAlso txtUnitWidth.IsEditorActive Then
            If txtUnitWidth.Value > 0 Then
                If chkRatio.Checked Then
                    txtUnitHeight.Value = Canvas.ProjectDimensions.SetHeightWithRatio(CSng(txtUnitWidth.Value)).Height
                End If
            End If
        ElseIf sender Is txtUnitHeight AndAlso txtUnitHeight.IsEditorActive Then
            If txtUnitHeight.Value > 0 AndAlso chkRatio.Checked Then
                txtUnitWidth.Value = Canvas.ProjectDimensions.SetWidthWithRatio(CSng(txtUnitHeight.Value)).Width
            End If
        End If
        ' Every edit to either box, ratio or not, refreshes the converted output.
        cbOutput_SelectedIndexChanged(Nothing, Nothing)
    End Sub
    Private Sub chkRatio_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles chkRatio.CheckedChanged
        ' Turning the ratio on resets both boxes to the project size and drops any free edits.
        If chkRatio.Checked Then
            txtUnitHeight.Value = Canvas.ProjectDimensions.Height
            txtUnitWidth.Value = Canvas.ProjectDimensions.Width
        End If
    End Sub
    Private Sub cbOutput_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cbOutput.SelectedIndexChanged
        Try
            ' Builds a fresh Dimensions in the input unit, then picks the output by index: 0
            ' pixels, 1 inches, 2 centimetres, 3 millimetres.
            Dim nDim As New Dimensions
            With nDim
                .BaseUnit = cbUnit.SelectedIndex
                .Width = CType(txtUnitWidth.Value, Single)
                .Height = CType(txtUnitHeight.Value, Single)
                Select Case cbOutput.SelectedIndex
                    Case 0
                        txtW.Text = .SizeInPixels.Width
                        txtH.Text = .SizeInPixels.Height
                    Case 1
                        txtW.Text = .SizeInInches.Width
                        txtH.Text = .SizeInInches.Height
                    Case 2
                        txtW.Text = .SizeInCentimeters.Width
                        txtH.Text = .SizeInCentimeters.Height
                    Case 3
                        txtW.Text = .SizeInMilimeters.Width
                        txtH.Text = .SizeInMilimeters.Height
                End Select
            End With
            ' btnOK_Click reads this for the pixel size. If the conversion throws, the previous
            ' Tag stays.
            cbOutput.Tag = nDim
        Catch ex As Exception

        End Try
    End Sub
    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnOK.Click
        Try
            Canvas.ProjectDimensions.BaseUnit = CType(cbUnit.SelectedIndex, DimensionUnits)
            ' The pixel size is always used, whatever output unit is shown. If Tag is still
            ' Nothing, this throws and the Catch shows the message.
            Dim NewSize As New Size(CType(CType(cbOutput.Tag, Dimensions).SizeInPixels.Width, Integer), CType(CType(cbOutput.Tag, Dimensions).SizeInPixels.Height, Integer))
            If rbCurImage.Checked Then
                ' chkRatio decides whether ResizeImage keeps the aspect ratio.
                Dim nBmp As Bitmap = ImageTools.Resize.ResizeImage(Canvas.Image, NewSize, chkRatio.Checked)
                _Image = nBmp
            Else
                Dim nBmp As New Bitmap(NewSize.Width, NewSize.Height)
                ' With Transparent the fill is skipped and the new bitmap keeps its initial
                ' pixels.
                If ceColor.Color <> Color.Transparent Then
                    Using g As Graphics = Graphics.FromImage(nBmp), br As New SolidBrush(ceColor.Color)
                        g.FillRectangle(br, 0, 0, NewSize.Width, NewSize.Height)
                    End Using
                End If
                _Image = nBmp
            End If
            ' OK tells the caller to read NewImage.
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            FENTEDOR.BaseTools.MessageBoxMdu.ShowMessage(Me, Me.Text, ex.Message, MessageBoxButtons.OK)

        End Try
    End Sub
    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnCancel.Click
        ' Finds the original unit's index by its saved text, then restores the saved size.
        Canvas.ProjectDimensions.BaseUnit = cbUnit.Properties.Items.IndexOf(txtBaseUnit.Text)
        Canvas.ProjectDimensions.Width = CSng(txtWidth.Text)
        Canvas.ProjectDimensions.Height = CSng(txtHeight.Text)

        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
