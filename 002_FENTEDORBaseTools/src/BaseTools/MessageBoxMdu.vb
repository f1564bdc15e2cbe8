Public NotInheritable Class MessageBoxMdu

    ''' <summary>Shows the message over owner and returns the button the user pressed.</summary>
    Public Shared Function ShowMessage(owner As IWin32Window, title As String, message As String, buttons As MessageBoxButtons) As DialogResult
        Return MessageBox.Show(owner, message, title, buttons)
    End Function

End Class
