Imports System.Text.RegularExpressions

Partial Public Class ucSimpleText

    ''' <summary>
    ''' "Sentence case", beside the lower, upper and title case items: the text is lowered, then the
    ''' first letter of the text and of each sentence after ".", "!" or "?" is raised.
    ''' </summary>
    Private Sub ToolStripMenuItem3_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem3.Click
        txtText.Focus()
        Dim ti = Threading.Thread.CurrentThread.CurrentCulture.TextInfo
        txtText.Text = Regex.Replace(ti.ToLower(txtText.Text), "(^\s*|[.!?]\s+)(\w)", Function(m) m.Groups(1).Value & ti.ToUpper(m.Groups(2).Value))
    End Sub

End Class
