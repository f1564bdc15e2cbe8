' A dialog that collects text, mirrors the text box's right-to-left setting into the checkbox, and
' closes with OK only when the text is not blank.
Imports DevExpress.XtraEditors
Imports FENTEDOR.BaseTools

Public Class frmNewText
    Public Sub New()
        InitializeComponent()
        Me.Icon = LicenseCodes.SoftwareIcon
    End Sub


    Private Sub TxtText_RightToLeftChanged(sender As Object, e As EventArgs) Handles txtText.RightToLeftChanged
        ' A direction change raised while the box lacks focus leaves the checkbox untouched.
        If txtText.Focused Then
            If txtText.RightToLeft = RightToLeft.Yes Then
                chkRtl.Checked = True
            Else
                chkRtl.Checked = False
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub


    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' Text of only spaces counts as empty, so the dialog stays open with no result set.
        If txtText.Text.Trim = "" Then
            MessageBoxMdu.ShowMessage(Me, "Empty Content", "First, please enter the text and then click 'OK'.", MessageBoxButtons.OK)
            Exit Sub
        End If
        Me.DialogResult = DialogResult.OK
        Me.Close()
    End Sub
End Class
