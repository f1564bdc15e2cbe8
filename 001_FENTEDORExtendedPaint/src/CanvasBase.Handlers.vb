Partial Public Class CanvasBase

    ''' <summary>
    ''' Goes back one snapshot in the undo history. The context menu's Undo (Ctrl+Z) and the menu
    ''' bars' Undo items all come here.
    ''' </summary>
    Public Sub Undo() Handles UndoToolStripMenuItem.Click
        If CanUndo() Then ShowHistoryStep(True)
    End Sub

    ''' <summary>Goes forward one snapshot in the undo history (the context menu's Redo, Ctrl+Y).</summary>
    Public Sub Redo() Handles RedoToolStripMenuItem.Click
        If CanRedo() Then ShowHistoryStep(False)
    End Sub

    ''' <summary>
    ''' Restores the layers and image of the previous or next snapshot (HistoryItems does that), then
    ''' drops the selection, which pointed at layers that are gone, and the selection flags the
    ''' restored copies kept, and redraws and tells the layer list and the menus.
    ''' </summary>
    Private Sub ShowHistoryStep(back As Boolean)
        UnselectCurrentAnotate()
        ContrllingUndoRedo = True
        If back Then NewHistoryController.Undo(Me) Else NewHistoryController.Redo(Me)
        ContrllingUndoRedo = False
        CurrentAnnotator = Nothing
        ClearCustomSelection()
        IsDocSaved = False
        RebuildAll()
        AssembleBitmap(False)
        RaiseEvent RefreshLayerList()
        RaiseEvent HistoryChanged()
    End Sub

End Class
