Partial Class CanvasBase
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents cmsMenu As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator
    Friend WithEvents cmsPolyline As ContextMenuStrip
    Friend WithEvents ToolStripMenuItem6 As ToolStripSeparator
    Friend WithEvents AddNewTextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AddNewImageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditTextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ChangeImageToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents OrderToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendToBackToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BringToFrontToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DeleteToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SendBackwardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BringForewardToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SelectToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MoveCoverToFrontToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearSelectionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AspectRatioToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignSelectionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignXToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignWidthToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignHeightToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignRightToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignBottomToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignCenterToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents AlignCenterYToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents UndoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RedoToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents DuplicateToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents EditShapeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MergeSelectedLayersToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents NoActionToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RemoveLastPointToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ConfirmPolylineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClosePolylineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ResetPolylineToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents CancelPolylineToolStripMenuItem As ToolStripMenuItem
End Class
