Partial Class CanvasMenuBar
    Inherits DevExpress.XtraEditors.XtraUserControl

    Friend WithEvents mnuModifySvg As ToolStripMenuItem
    Friend WithEvents mnuExportSvg As ToolStripMenuItem
    Friend WithEvents mnuQuotes As ToolStripMenuItem
    Friend WithEvents btnAddQuotes As ToolStripMenuItem
    Friend WithEvents btnAddDarkCover As ToolStripMenuItem
    Friend WithEvents btnFitToProject As ToolStripMenuItem
    Friend WithEvents mnuQuotes_00 As ToolStripSeparator
    Friend WithEvents btnInsertLeftQ As ToolStripMenuItem
    Friend WithEvents btnInsertRightQ As ToolStripMenuItem
    Friend WithEvents mnuHelp As ToolStripMenuItem
    Friend WithEvents btnActivate As ToolStripMenuItem
    Friend WithEvents btnDetails As ToolStripMenuItem
    Friend WithEvents mnuHelp_00 As ToolStripSeparator
    Friend WithEvents btnMSTech As ToolStripMenuItem
    Friend WithEvents btnGraphicDesigner As ToolStripMenuItem
    Friend WithEvents btnTemplateCenter As ToolStripMenuItem
    Friend WithEvents mnuHelp_01 As ToolStripSeparator
    Friend WithEvents btnHelpContent As ToolStripMenuItem
    Friend WithEvents btnVideoTuts As ToolStripMenuItem
    Friend WithEvents btnCheckForUpdate As ToolStripMenuItem
    Friend WithEvents mnuHelp_02 As ToolStripSeparator
    Friend WithEvents btnAbout As ToolStripMenuItem

    Friend WithEvents mnuSaveLayer As ToolStripMenuItem
    Friend WithEvents mnuRenameLayer As ToolStripMenuItem
    Friend WithEvents mnuDuplicateLayer As ToolStripMenuItem
    Friend WithEvents mnuLayers_00 As ToolStripSeparator
    Friend WithEvents mnuMerge As ToolStripMenuItem
    Friend WithEvents mnuDelete As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectLeft As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectCenter As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectRight As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectTop As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectMiddle As ToolStripMenuItem
    Friend WithEvents btnAlign2ObjectBottom As ToolStripMenuItem
    Friend WithEvents btnTopLeft As ToolStripMenuItem
    Friend WithEvents btnTopCenter As ToolStripMenuItem
    Friend WithEvents btnTopRight As ToolStripMenuItem
    Friend WithEvents btnMiddleLeft As ToolStripMenuItem
    Friend WithEvents btnMiddleCenter As ToolStripMenuItem
    Friend WithEvents btnMiddleRight As ToolStripMenuItem
    Friend WithEvents btnBotomLeft As ToolStripMenuItem
    Friend WithEvents btnBottomCenter As ToolStripMenuItem
    Friend WithEvents btnBottomRight As ToolStripMenuItem
    Friend WithEvents btnTop As ToolStripMenuItem
    Friend WithEvents btnMiddle As ToolStripMenuItem
    Friend WithEvents btnBottom As ToolStripMenuItem
    Friend WithEvents btnLeft As ToolStripMenuItem
    Friend WithEvents btnCenter As ToolStripMenuItem
    Friend WithEvents btnRight As ToolStripMenuItem
    Friend WithEvents btnSendToBack As ToolStripMenuItem
End Class
