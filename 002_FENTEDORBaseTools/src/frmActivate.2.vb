Partial Class frmActivate

    ''' <summary>Runs on the constructor's background thread: puts TheList into the list (through the
    ''' window's thread once the list has its window).</summary>
    Private Sub GetTheList()
        Dim fill As MethodInvoker = Sub() lstTheList.Items.AddRange(TheList)
        If lstTheList.IsHandleCreated Then lstTheList.Invoke(fill) Else fill()
    End Sub

End Class
