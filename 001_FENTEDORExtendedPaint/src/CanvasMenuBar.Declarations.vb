Partial Public Class CanvasMenuBar

    ''' <summary>The designer this menu bar works on; set it before any menu is used.</summary>
    Public Property cvCanvas As CanvasFullDesigner
        Get
            Return _cvCanvas
        End Get
        Set(value As CanvasFullDesigner)
            ' Setting the designer refreshes no item; states are recomputed when a menu next opens
            ' or is clicked.
            _cvCanvas = value
        End Set
    End Property

    ''' <summary>
    ''' ViewMode decides how Import SVG works: in the FIP view the host gets the AddShape event,
    ''' otherwise the designer imports the file.
    ''' </summary>
    Public Property ViewMode As Enums.ViewModes
        Get
            Return _ViewMode
        End Get
        Set(value As Enums.ViewModes)
            _ViewMode = value
        End Set
    End Property

    ''' <summary>
    ''' Enables the menu items from the canvas state: an open project, the selection, the clipboard
    ''' and the undo history.
    ''' </summary>
    Public Sub CheckMenuStatus()
        ' Without a designer or a paint surface the method returns at once and every item keeps
        ' the state it had.
        If cvCanvas Is Nothing OrElse cvCanvas.cvPaint Is Nothing Then Exit Sub
        With cvCanvas.cvPaint
            Dim isOpen As Boolean = .IsProjectOpen
            For Each item As ToolStripItem In {btnSave, btnSaveAs, btnPNG, mnuExport, btnCloseProject, btnSelectAll, btnProjectResize, btnChangeBackground}
                item.Enabled = isOpen
            Next
            ' Undo and redo also need history on the paint surface's side, so a closed project
            ' disables both even when history is left.
            btnUndo.Enabled = isOpen AndAlso .CanUndo
            btnRedo.Enabled = isOpen AndAlso .CanRedo
            ' Copy does not check isOpen: it follows only whether the current layer is a text
            ' layer.
            btnCopy.Enabled = .CurrentAnnotator IsNot Nothing AndAlso .CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Text
            ' Paste looks only for text on the clipboard; image paste relies on the paint
            ' surface's own check.
            btnPaste.Enabled = isOpen AndAlso Clipboard.ContainsText
            btnPasteImaheFromClipbaord.Enabled = isOpen AndAlso .CanPasteFromClipboard
            mnuSaveLayer.Enabled = .CanSaveLayer
            btnClearSelection.Enabled = .CanClearSelection

            mnuRenameLayer.Enabled = .CanRename
            mnuDuplicateLayer.Enabled = .CanDuplicate
            mnuRasterize.Enabled = .CanRasterize
            mnuMerge.Enabled = .CanMerge
            mnuDelete.Enabled = .CanDelete
            ' Restore original size is open only for image layers, the same test its click handler
            ' makes.
            RestoreOriginalSizeToolStripMenuItem.Enabled = .CurrentAnnotator IsNot Nothing AndAlso .CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image
            mnuAlignment.Enabled = .CanAlign
            mnuAlignToProject.Enabled = .CanAlign
            mnuArrangeLayers.Enabled = .CanArrange
            mnuAlignToCurrent.Enabled = .CanAlignToLayer
            For Each item As ToolStripItem In {btnWidthSame, btnHeightSame, btnSizeSame}
                item.Enabled = .CanAlignSizes
            Next
            For Each item As ToolStripItem In {btnHorSpacing, btnVerSpacing, btnHorSpacingRem, btnVerSpacingRem}
                item.Enabled = .CanAdjustSpaces
            Next
        End With
    End Sub

End Class
