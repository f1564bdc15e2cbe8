' Dialog for editing an annotation object's rotation, size, aspect-ratio flag and position, which
' it copies into its editors when the form loads. While the ratio box is checked, editing width or
' height recalculates the other. OK and Cancel only set the DialogResult and close; the form never
' writes values back to the object.
Imports System
Imports DevExpress.XtraEditors
Imports System.Drawing
Imports System.Windows.Forms
Imports DevExpress.XtraLayout
Imports DevExpress.XtraRichEdit
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraBars.Ribbon
Imports FENTEDOR.ColorPicker

Public Class frmProperties
#Region "Declares"
    ''' <summary>
    ''' Must be assigned before the form loads, because the Load handler reads every value from it.
    ''' </summary>
    Public Property Obj As Annotater
#End Region

    Private Sub frmProperties_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Icon = BaseTools.LicenseCodes.SoftwareIcon
        txtAngle.Value = Obj.RotateAngle
        txtWidth.Value = Obj.ObjectWidth
        txtHeight.Value = Obj.ObjectHeight
        chkRatio.Checked = Obj.KeepRatio
        txtX.Value = Obj.MinX
        txtY.Value = Obj.MinY

    End Sub

    ''' <summary>
    ''' The Focused check limits this to user typing, so the height set below does not re-trigger
    ''' the height handler. For an original 200x100 object, typing 300 gives 100*300/200 = 150.
    ''' </summary>
    Private Sub txtWidth_EditValueChanged(sender As Object, e As EventArgs) Handles txtWidth.EditValueChanged
        If txtWidth.Focused Then
            If chkRatio.Checked Then
                txtHeight.Value = Obj.ObjectHeight * Convert.ToSingle(txtWidth.Value) / Obj.ObjectWidth
            End If
        End If
    End Sub

    Private Sub txtHeight_EditValueChanged(sender As Object, e As EventArgs) Handles txtHeight.EditValueChanged
        If txtHeight.Focused Then
            If chkRatio.Checked Then
                txtWidth.Value = Obj.ObjectWidth * Convert.ToSingle(txtHeight.Value) / Obj.ObjectHeight
            End If
        End If
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' OK does nothing while Obj is Nothing or still loading, so the form stays open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If Obj IsNot Nothing Then
            If Obj.IsLoading Then Exit Sub
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If

    End Sub
End Class
