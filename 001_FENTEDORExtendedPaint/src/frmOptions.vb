''' <summary>
''' Edits four preferences (default project folder, drawing-area color, canvas color and
''' transparent-grid flag): Load copies them from Settings into the controls, OK writes the controls
''' back and saves, and Cancel re-reads the stored settings before closing.
''' </summary>
Public Class frmOptions

    Private Sub txtPath_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles txtPath.ButtonClick
        Dim d As New Windows.Forms.FolderBrowserDialog
        d.ShowNewFolderButton = True
        If d.ShowDialog = DialogResult.OK Then
            txtPath.Text = d.SelectedPath
        End If
        ' If the browser is cancelled, txtPath keeps its previous text.
        d.Dispose()
    End Sub

    Private Sub frmOptions_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = BaseTools.LicenseCodes.SoftwareIcon
        txtPath.Text = Settings.DefaultProjectPath
        ceBackColor.Color = Settings.DrawingAreaBackColor
        ceCanvasColor.Color = Settings.CanvasBackColor
        chkTransparent.Checked = Settings.CanvasTransparentGrid
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Settings.LoadSettings()
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        With Settings
            .CanvasBackColor = ceCanvasColor.Color
            .CanvasTransparentGrid = chkTransparent.Checked
            .DrawingAreaBackColor = ceBackColor.Color
            .DefaultProjectPath = txtPath.Text
        End With
        ' Assignments come first so the save stores the edited values; the path is stored as
        ' typed, without checking that the folder exists.
        Settings.SaveSettings()
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
