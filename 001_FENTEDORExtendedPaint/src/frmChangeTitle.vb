''' <summary>
''' Modal dialog for editing a name in a text box: it closes with OK only when the trimmed text is
''' non-empty, and Enter and Escape in the box act as OK and Cancel.
''' </summary>
Public Class frmChangeTitle
  Property LayerName As String
    Get
      ' Returns the text exactly as typed, including leading and trailing spaces; the trim applies
      ' only to the check.
      Return txtName.Text
    End Get
    Set(value As String)
      txtName.Text = value
    End Set
  End Property
  Private Sub frmChangeTitle_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    Icon = FENTEDOR.BaseTools.LicenseCodes.SoftwareIcon
  End Sub
  Private Sub TxtName_KeyDown(sender As Object, e As KeyEventArgs) Handles txtName.KeyDown
    If e.KeyCode = Keys.Enter Then
      BtnOK_Click(Nothing, Nothing)
    ElseIf e.KeyCode = Keys.Escape Then
      BtnCancel_Click(Nothing, Nothing)
    End If
  End Sub
  Private Sub BtnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
    DialogResult = DialogResult.Cancel
    Me.Close()
  End Sub
  Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
    ' Blank or whitespace-only input keeps the dialog open, with no result set.
    If txtName.Text.Trim <> "" Then
      DialogResult = DialogResult.OK
      Me.Close()
    End If
  End Sub
End Class
