Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTE: The following procedure is required by the component designer
    'It can be modified using the component designer.
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart3()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanvasFullDesigner))
        Me.RepositoryItemSpinEdit4.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit4.IsFloatValue = False
        Me.RepositoryItemSpinEdit4.MaskSettings.Set("mask", "N00")
        Me.RepositoryItemSpinEdit4.Name = "RepositoryItemSpinEdit4"
        Me.RepositoryItemSpinEdit4.UseMaskAsDisplayFormat = True
        '
        'txtW
        '
        Me.txtW.Caption = "W:"
        Me.txtW.Edit = Me.RepositoryItemSpinEdit5
        Me.txtW.Id = 106
        Me.txtW.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.txtW.Name = "txtW"
        Me.txtW.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.txtW.Tag = "Single Object"
        '
        'RepositoryItemSpinEdit5
        '
        Me.RepositoryItemSpinEdit5.AutoHeight = False
        Me.RepositoryItemSpinEdit5.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemSpinEdit5.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit5.IsFloatValue = False
        Me.RepositoryItemSpinEdit5.MaskSettings.Set("mask", "N00")
        Me.RepositoryItemSpinEdit5.Name = "RepositoryItemSpinEdit5"
        Me.RepositoryItemSpinEdit5.UseMaskAsDisplayFormat = True
        '
        'txtH
        '
        Me.txtH.Caption = "H:"
        Me.txtH.Edit = Me.RepositoryItemSpinEdit6
        Me.txtH.Id = 107
        Me.txtH.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.txtH.Name = "txtH"
        Me.txtH.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionGlyph
        Me.txtH.Tag = "Single Object"
        '
        'RepositoryItemSpinEdit6
        '
        Me.RepositoryItemSpinEdit6.AutoHeight = False
        Me.RepositoryItemSpinEdit6.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemSpinEdit6.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemSpinEdit6.IsFloatValue = False
        Me.RepositoryItemSpinEdit6.MaskSettings.Set("mask", "N00")
        Me.RepositoryItemSpinEdit6.Name = "RepositoryItemSpinEdit6"
        Me.RepositoryItemSpinEdit6.UseMaskAsDisplayFormat = True
        '
        'chkRatio
        '
        Me.chkRatio.Caption = "Keep Ratio"
        Me.chkRatio.CheckBoxVisibility = DevExpress.XtraBars.CheckBoxVisibility.BeforeText
        Me.chkRatio.Id = 108
        Me.chkRatio.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.chkRatio.Name = "chkRatio"
        Me.chkRatio.Tag = "Single Object"
        '
        'bsiAlign
        '
        Me.bsiAlign.Caption = "Alignment"
        Me.bsiAlign.Id = 131
        Me.bsiAlign.ImageOptions.SvgImage = CType(resources.GetObject("bsiAlign.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bsiAlign.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.bsiAlign.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomRight)})
        Me.bsiAlign.Name = "bsiAlign"
        Me.bsiAlign.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.bsiAlign.Tag = "Single Object"
        '
        'btnTopLeft
        '
        Me.btnTopLeft.Caption = "Top Left"
        Me.btnTopLeft.Id = 122
        Me.btnTopLeft.ImageOptions.SvgImage = CType(resources.GetObject("btnTopLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTopLeft.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnTopLeft.Name = "btnTopLeft"
        '
        'btnTopCenter
        '
        Me.btnTopCenter.Caption = "Top Center"
        Me.btnTopCenter.Id = 123
        Me.btnTopCenter.ImageOptions.SvgImage = CType(resources.GetObject("btnTopCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTopCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnTopCenter.Name = "btnTopCenter"
        '
        'btnTopRight
        '
        Me.btnTopRight.Caption = "Top Right"
        Me.btnTopRight.Id = 124
        Me.btnTopRight.ImageOptions.SvgImage = CType(resources.GetObject("btnTopRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnTopRight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnTopRight.Name = "btnTopRight"
        '
        'btnMiddleLeft
        '
        Me.btnMiddleLeft.Caption = "Middle Left"
        Me.btnMiddleLeft.Id = 125
        Me.btnMiddleLeft.ImageOptions.SvgImage = CType(resources.GetObject("btnMiddleLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMiddleLeft.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnMiddleLeft.Name = "btnMiddleLeft"
        '
        'btnMiddleCenter
        '
        Me.btnMiddleCenter.Caption = "Middle Center"
        Me.btnMiddleCenter.Id = 126
        Me.btnMiddleCenter.ImageOptions.SvgImage = CType(resources.GetObject("btnMiddleCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMiddleCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnMiddleCenter.Name = "btnMiddleCenter"
        '
        'btnMiddleRight
        '
        Me.btnMiddleRight.Caption = "Middle Right"
        Me.btnMiddleRight.Id = 127
        Me.btnMiddleRight.ImageOptions.SvgImage = CType(resources.GetObject("btnMiddleRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMiddleRight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnMiddleRight.Name = "btnMiddleRight"
        '
        'btnBottomLeft
        '
        Me.btnBottomLeft.Caption = "Bottom Left"
        Me.btnBottomLeft.Id = 128
        Me.btnBottomLeft.ImageOptions.SvgImage = CType(resources.GetObject("btnBottomLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBottomLeft.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnBottomLeft.Name = "btnBottomLeft"
        '
        'btnBottomCenter
        '
        Me.btnBottomCenter.Caption = "Bottom Center"
        Me.btnBottomCenter.Id = 129
        Me.btnBottomCenter.ImageOptions.SvgImage = CType(resources.GetObject("btnBottomCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBottomCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnBottomCenter.Name = "btnBottomCenter"
        '
        'btnBottomRight
        '
        Me.btnBottomRight.Caption = "Bottom Right"
        Me.btnBottomRight.Id = 130
        Me.btnBottomRight.ImageOptions.SvgImage = CType(resources.GetObject("btnBottomRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBottomRight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnBottomRight.Name = "btnBottomRight"
        '
        'bsiDock
        '
        Me.bsiDock.Caption = "Lineer Alignment"
        Me.bsiDock.Id = 132
        Me.bsiDock.ImageOptions.SvgImage = CType(resources.GetObject("bsiDock.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bsiDock.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.bsiDock.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockTop), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockMiddle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockBottom)})
        Me.bsiDock.Name = "bsiDock"
        Me.bsiDock.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.bsiDock.Tag = "Single Object"
        '
        'btnDockLeft
        '
        Me.btnDockLeft.Caption = "Left"
        Me.btnDockLeft.Id = 119
        Me.btnDockLeft.ImageOptions.SvgImage = CType(resources.GetObject("btnDockLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockLeft.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockLeft.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.L))
        Me.btnDockLeft.Name = "btnDockLeft"
        '
        'btnDockCenter
        '
        Me.btnDockCenter.Caption = "Center"
        Me.btnDockCenter.Id = 120
        Me.btnDockCenter.ImageOptions.SvgImage = CType(resources.GetObject("btnDockCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockCenter.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.E))
        Me.btnDockCenter.Name = "btnDockCenter"
        '
        'btnDockRight
        '
        Me.btnDockRight.Caption = "Right"
        Me.btnDockRight.Id = 121
        Me.btnDockRight.ImageOptions.SvgImage = CType(resources.GetObject("btnDockRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockRight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockRight.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.R))
        Me.btnDockRight.Name = "btnDockRight"
        '
        'btnDockTop
        '
        Me.btnDockTop.Caption = "Top"
        Me.btnDockTop.Id = 116
        Me.btnDockTop.ImageOptions.SvgImage = CType(resources.GetObject("btnDockTop.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockTop.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockTop.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.T))
        Me.btnDockTop.Name = "btnDockTop"
        '
        'btnDockMiddle
        '
        Me.btnDockMiddle.Caption = "Middle"
        Me.btnDockMiddle.Id = 117
        Me.btnDockMiddle.ImageOptions.SvgImage = CType(resources.GetObject("btnDockMiddle.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockMiddle.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockMiddle.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M))
        Me.btnDockMiddle.Name = "btnDockMiddle"
        '
        'btnDockBottom
        '
        Me.btnDockBottom.Caption = "Bottom"
        Me.btnDockBottom.Id = 118
        Me.btnDockBottom.ImageOptions.SvgImage = CType(resources.GetObject("btnDockBottom.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDockBottom.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDockBottom.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.B))
        Me.btnDockBottom.Name = "btnDockBottom"
        '
        'bsiOrder
        '
        Me.bsiOrder.Caption = "Arrange Layers"
        Me.bsiOrder.Id = 133
        Me.bsiOrder.ImageOptions.SvgImage = CType(resources.GetObject("bsiOrder.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bsiOrder.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.bsiOrder.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnBringToFront), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBringForward), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSendBackward), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSendToBack)})
        Me.bsiOrder.Name = "bsiOrder"
        Me.bsiOrder.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.bsiOrder.Tag = "Single Object"
        '
        'btnBringToFront
        '
        Me.btnBringToFront.Caption = "Bring to Front"
        Me.btnBringToFront.Id = 137
        Me.btnBringToFront.ImageOptions.SvgImage = CType(resources.GetObject("btnBringToFront.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBringToFront.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnBringToFront.Name = "btnBringToFront"
        '
        'btnBringForward
        '
        Me.btnBringForward.Caption = "Bring Forward"
        Me.btnBringForward.Id = 136
        Me.btnBringForward.ImageOptions.SvgImage = CType(resources.GetObject("btnBringForward.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBringForward.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnBringForward.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemCloseBrackets))
        Me.btnBringForward.Name = "btnBringForward"
        '
        'btnSendBackward
        '
        Me.btnSendBackward.Caption = "Send Backward"
        Me.btnSendBackward.Id = 135
        Me.btnSendBackward.ImageOptions.SvgImage = CType(resources.GetObject("btnSendBackward.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSendBackward.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendBackward.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemOpenBrackets))
        Me.btnSendBackward.Name = "btnSendBackward"
        '
        'btnSendToBack
        '
        Me.btnSendToBack.Caption = "Send to Back"
        Me.btnSendToBack.Id = 134
        Me.btnSendToBack.ImageOptions.SvgImage = CType(resources.GetObject("btnSendToBack.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSendToBack.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSendToBack.Name = "btnSendToBack"
        '
        'btnRename
        '
        Me.btnRename.Caption = "Rename Layer"
        Me.btnRename.Id = 31
        Me.btnRename.ImageOptions.SvgImage = CType(resources.GetObject("btnRename.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRename.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRename.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.F2)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Tag = "Single Object"
        '
        'btnDuplicate
        '
        Me.btnDuplicate.Caption = "Duplicate Layer"
        Me.btnDuplicate.Id = 32
        Me.btnDuplicate.ImageOptions.SvgImage = CType(resources.GetObject("btnDuplicate.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDuplicate.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDuplicate.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.J))
        Me.btnDuplicate.Name = "btnDuplicate"
        Me.btnDuplicate.Tag = "Single Object"
        '
        'btnMerge
        '
        Me.btnMerge.Caption = "Merge Selected Layer"
        Me.btnMerge.Id = 34
        Me.btnMerge.ImageOptions.SvgImage = CType(resources.GetObject("btnMerge.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnMerge.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnMerge.Name = "btnMerge"
        Me.btnMerge.Tag = "Multi Object"
        '
        'btnDeleteLayers
        '
        Me.btnDeleteLayers.Caption = "Delete Selected Layer(s)"
        Me.btnDeleteLayers.Id = 35
        Me.btnDeleteLayers.ImageOptions.SvgImage = CType(resources.GetObject("btnDeleteLayers.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnDeleteLayers.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnDeleteLayers.ItemShortcut = New DevExpress.XtraBars.BarShortcut(System.Windows.Forms.Keys.Delete)
        Me.btnDeleteLayers.Name = "btnDeleteLayers"
        Me.btnDeleteLayers.Tag = "Multi Object"
        '
        'bbiAlignType
        '
        Me.bbiAlignType.Caption = "Align Mode:"
        Me.bbiAlignType.Edit = Me.RepositoryItemImageComboBox1
        Me.bbiAlignType.EditValue = 0
        Me.bbiAlignType.EditWidth = 70
        Me.bbiAlignType.Id = 212
        Me.bbiAlignType.Name = "bbiAlignType"
        Me.bbiAlignType.Tag = "Multi Object"
        '
        'RepositoryItemImageComboBox1
        '
        Me.RepositoryItemImageComboBox1.AutoHeight = False
        Me.RepositoryItemImageComboBox1.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.RepositoryItemImageComboBox1.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.RepositoryItemImageComboBox1.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("By Layer", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("By Selection", 1, -1)})
        Me.RepositoryItemImageComboBox1.Name = "RepositoryItemImageComboBox1"
        '
        'subAlignToObject
        '
        Me.subAlignToObject.Caption = "Selection Alignment"
        Me.subAlignToObject.Id = 138
        Me.subAlignToObject.ImageOptions.SvgImage = CType(resources.GetObject("subAlignToObject.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.subAlignToObject.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.subAlignToObject.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.AlignToCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToTop, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToMiddle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToBottom), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToCenter, True)})
        Me.subAlignToObject.Name = "subAlignToObject"
        Me.subAlignToObject.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.subAlignToObject.Tag = "Multi Object"
        '
        'btnAlignToLeft
        '
        Me.btnAlignToLeft.Caption = "Align Left"
        Me.btnAlignToLeft.Id = 139
        Me.btnAlignToLeft.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToLeft.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToLeft.Name = "btnAlignToLeft"
        '
        'AlignToCenter
        '
        Me.AlignToCenter.Caption = "Align Center"
        Me.AlignToCenter.Id = 140
        Me.AlignToCenter.ImageOptions.SvgImage = CType(resources.GetObject("AlignToCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.AlignToCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.AlignToCenter.Name = "AlignToCenter"
        '
        'btnAlignToRight
        '
        Me.btnAlignToRight.Caption = "Align Right"
        Me.btnAlignToRight.Id = 141
        Me.btnAlignToRight.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToRight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToRight.Name = "btnAlignToRight"
        '
        'btnAlignToTop
        '
        Me.btnAlignToTop.Caption = "Align Top"
        Me.btnAlignToTop.Id = 142
        Me.btnAlignToTop.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToTop.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToTop.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToTop.Name = "btnAlignToTop"
        '
        'btnAlignToMiddle
        '
        Me.btnAlignToMiddle.Caption = "Align Middle"
        Me.btnAlignToMiddle.Id = 143
        Me.btnAlignToMiddle.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToMiddle.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToMiddle.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToMiddle.Name = "btnAlignToMiddle"
        '
        'btnAlignToBottom
        '
        Me.btnAlignToBottom.Caption = "Align Bottom"
        Me.btnAlignToBottom.Id = 144
        Me.btnAlignToBottom.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToBottom.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToBottom.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToBottom.Name = "btnAlignToBottom"
        '
        'btnAlignToCenter
        '
        Me.btnAlignToCenter.Caption = "Middle Center"
        Me.btnAlignToCenter.Id = 145
        Me.btnAlignToCenter.ImageOptions.SvgImage = CType(resources.GetObject("btnAlignToCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAlignToCenter.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAlignToCenter.Name = "btnAlignToCenter"
        '
        'btnSameWidth
        '
        Me.btnSameWidth.Caption = "Make Same Width"
        Me.btnSameWidth.Id = 42
        Me.btnSameWidth.ImageOptions.SvgImage = CType(resources.GetObject("btnSameWidth.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSameWidth.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSameWidth.Name = "btnSameWidth"
        Me.btnSameWidth.Tag = "Multi Object"
        '
        'btnSameHeight
        '
        Me.btnSameHeight.Caption = "Make Same Height"
        Me.btnSameHeight.Id = 43
        Me.btnSameHeight.ImageOptions.SvgImage = CType(resources.GetObject("btnSameHeight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSameHeight.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSameHeight.Name = "btnSameHeight"
        Me.btnSameHeight.Tag = "Multi Object"
        '
        'btnSameSize
        '
        Me.btnSameSize.Caption = "Make Same Size"
        Me.btnSameSize.Id = 44
        Me.btnSameSize.ImageOptions.SvgImage = CType(resources.GetObject("btnSameSize.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSameSize.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSameSize.Name = "btnSameSize"
        Me.btnSameSize.Tag = "Multi Object"
        '
        'bbiEqualH
        '
        Me.bbiEqualH.Caption = "Equal Horizontal Space"
        Me.bbiEqualH.Id = 45
        Me.bbiEqualH.ImageOptions.SvgImage = CType(resources.GetObject("bbiEqualH.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bbiEqualH.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.bbiEqualH.Name = "bbiEqualH"
        Me.bbiEqualH.Tag = "Multi Object"
        '
        'bbiEqualV
        '
        Me.bbiEqualV.Caption = "Equal Vertical Space"
        Me.bbiEqualV.Id = 46
        Me.bbiEqualV.ImageOptions.SvgImage = CType(resources.GetObject("bbiEqualV.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.bbiEqualV.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.bbiEqualV.Name = "bbiEqualV"
        Me.bbiEqualV.Tag = "Multi Object"
        '
        'btnRemHS
        '
        Me.btnRemHS.Caption = "Remove Horizontal Space"
        Me.btnRemHS.Id = 47
        Me.btnRemHS.ImageOptions.SvgImage = CType(resources.GetObject("btnRemHS.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRemHS.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRemHS.Name = "btnRemHS"
        Me.btnRemHS.Tag = "Multi Object"
        '
        'btnRemVS
        '
        Me.btnRemVS.Caption = "Remove Vertical Space"
        Me.btnRemVS.Id = 48
        Me.btnRemVS.ImageOptions.SvgImage = CType(resources.GetObject("btnRemVS.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRemVS.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRemVS.Name = "btnRemVS"
        Me.btnRemVS.Tag = "Multi Object"
        '
        'btnCopyText
        '
        Me.btnCopyText.Caption = "Copy Text"
        Me.btnCopyText.Id = 18
        Me.btnCopyText.ImageOptions.SvgImage = CType(resources.GetObject("btnCopyText.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnCopyText.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnCopyText.Name = "btnCopyText"
        Me.btnCopyText.Tag = "Single Object"
        '
        'btnPasteText
        '
        Me.btnPasteText.Caption = "Paste Text"
        Me.btnPasteText.Id = 19
        Me.btnPasteText.ImageOptions.SvgImage = CType(resources.GetObject("btnPasteText.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnPasteText.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnPasteText.Name = "btnPasteText"
        Me.btnPasteText.Tag = "Single Object"
        '
        'Bar2
        '
        Me.Bar2.BarName = "Main menu"
        Me.Bar2.CanDockStyle = DevExpress.XtraBars.BarCanDockStyle.Top
        Me.Bar2.DockCol = 0
        Me.Bar2.DockRow = 0
        Me.Bar2.DockStyle = DevExpress.XtraBars.BarDockStyle.Top
        Me.Bar2.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.mnuFile), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuEdit), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuView), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLayer), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuDraw), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuVector), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuQuotes), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuHelp)})
        Me.Bar2.OptionsBar.AllowQuickCustomization = False
        Me.Bar2.OptionsBar.DisableCustomization = True
        Me.Bar2.OptionsBar.DrawBorder = False
        Me.Bar2.OptionsBar.MinHeight = 25
        Me.Bar2.OptionsBar.MultiLine = True
        Me.Bar2.OptionsBar.UseWholeRow = True
        Me.Bar2.Text = "Main menu"
        '
        'mnuFile
        '
        Me.mnuFile.Caption = "File"
        Me.mnuFile.Id = 0
        Me.mnuFile.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuFile.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnNew), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOpen), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSave, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveAs), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportPng, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuExport), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClose, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExit)})
        Me.mnuFile.Name = "mnuFile"
        '
        'btnSaveAs
        '
        Me.btnSaveAs.Caption = "Save Project as ..."
        Me.btnSaveAs.Id = 11
        Me.btnSaveAs.ImageOptions.SvgImage = CType(resources.GetObject("btnSaveAs.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSaveAs.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSaveAs.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.S))
        Me.btnSaveAs.Name = "btnSaveAs"
        '
        'btnExportPng
        '
        Me.btnExportPng.Caption = "Export as PNG"
        Me.btnExportPng.Id = 204
        Me.btnExportPng.ImageOptions.SvgImage = CType(resources.GetObject("btnExportPng.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnExportPng.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnExportPng.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F12))
        Me.btnExportPng.Name = "btnExportPng"
        '
        'mnuExport
        '
        Me.mnuExport.Caption = "Export ..."
        Me.mnuExport.Id = 205
        Me.mnuExport.ImageOptions.SvgImage = CType(resources.GetObject("mnuExport.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuExport.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuExport.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportTIFF), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportBitmap), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportJPG), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportJPG_CMYK), New DevExpress.XtraBars.LinkPersistInfo(Me.btnExportPDF)})
        Me.mnuExport.Name = "mnuExport"
        '
        'btnExportTIFF
        '
        Me.btnExportTIFF.Caption = "TIFF"
        Me.btnExportTIFF.Id = 206
        Me.btnExportTIFF.Name = "btnExportTIFF"
        '
        'btnExportBitmap
        '
        Me.btnExportBitmap.Caption = "Bitmap"
        Me.btnExportBitmap.Id = 207
        Me.btnExportBitmap.Name = "btnExportBitmap"
        '
        'btnExportJPG
        '
        Me.btnExportJPG.Caption = "JPG"
        Me.btnExportJPG.Id = 208
        Me.btnExportJPG.Name = "btnExportJPG"
        '
        'btnExportJPG_CMYK
        '
        Me.btnExportJPG_CMYK.Caption = "JPG (CMYK)"
        Me.btnExportJPG_CMYK.Id = 209
        Me.btnExportJPG_CMYK.Name = "btnExportJPG_CMYK"
        '
        'btnExportPDF
        '
        Me.btnExportPDF.Caption = "PDF"
        Me.btnExportPDF.Id = 210
        Me.btnExportPDF.Name = "btnExportPDF"
        '
        'btnExit
        '
        Me.btnExit.Caption = "Exit"
        Me.btnExit.Id = 15
        Me.btnExit.ImageOptions.SvgImage = CType(resources.GetObject("btnExit.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnExit.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnExit.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Alt Or System.Windows.Forms.Keys.F4))
        Me.btnExit.Name = "btnExit"
        '
        'mnuEdit
        '
        Me.mnuEdit.Caption = "Edit"
        Me.mnuEdit.Id = 1
        Me.mnuEdit.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuEdit.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnUndo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRedo), New DevExpress.XtraBars.LinkPersistInfo(Me.btnCopyText, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPasteText), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPasteImageFromClipboard, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSaveLayer), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSelectAll, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnClearSelection), New DevExpress.XtraBars.LinkPersistInfo(Me.btnResizeProject, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnChangeBackground), New DevExpress.XtraBars.LinkPersistInfo(Me.btnOptions, True), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarButtonItem3)})
        Me.mnuEdit.Name = "mnuEdit"
        '
        'btnPasteImageFromClipboard
        '
        Me.btnPasteImageFromClipboard.Caption = "Paste Image from Clipboard"
        Me.btnPasteImageFromClipboard.Id = 20
        Me.btnPasteImageFromClipboard.ImageOptions.SvgImage = CType(resources.GetObject("btnPasteImageFromClipboard.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnPasteImageFromClipboard.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnPasteImageFromClipboard.Name = "btnPasteImageFromClipboard"
        '
        'btnSaveLayer
        '
        Me.btnSaveLayer.Caption = "Save Layer as Image"
        Me.btnSaveLayer.Id = 21
        Me.btnSaveLayer.ImageOptions.SvgImage = CType(resources.GetObject("btnSaveLayer.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSaveLayer.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnSaveLayer.Name = "btnSaveLayer"
        '
        'btnSelectAll
        '
        Me.btnSelectAll.Caption = "Select All"
        Me.btnSelectAll.Id = 22
        Me.btnSelectAll.ImageOptions.SvgImage = CType(resources.GetObject("btnSelectAll.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnSelectAll.ImageOptions.SvgImageSize = New System.Drawing.Size(22, 22)
        Me.btnSelectAll.Name = "btnSelectAll"
        '
        'btnClearSelection
        '
        Me.btnClearSelection.Caption = "Clear Selection"
        Me.btnClearSelection.Id = 23
        Me.btnClearSelection.ImageOptions.SvgImage = CType(resources.GetObject("btnClearSelection.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnClearSelection.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnClearSelection.Name = "btnClearSelection"
        '
        'btnResizeProject
        '
        Me.btnResizeProject.Caption = "Resize Project"
        Me.btnResizeProject.Id = 24
        Me.btnResizeProject.ImageOptions.SvgImage = CType(resources.GetObject("btnResizeProject.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnResizeProject.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnResizeProject.Name = "btnResizeProject"
        '
        'btnChangeBackground
        '
        Me.btnChangeBackground.Caption = "Change Project Background"
        Me.btnChangeBackground.Id = 25
        Me.btnChangeBackground.ImageOptions.SvgImage = CType(resources.GetObject("btnChangeBackground.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnChangeBackground.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnChangeBackground.Name = "btnChangeBackground"
        '
        'btnOptions
        '
        Me.btnOptions.Caption = "Options"
        Me.btnOptions.Id = 26
        Me.btnOptions.ImageOptions.SvgImage = CType(resources.GetObject("btnOptions.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnOptions.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnOptions.Name = "btnOptions"
        '
        'BarButtonItem2
        '
        Me.BarButtonItem2.Caption = "Default Project Folder ..."
        Me.BarButtonItem2.Id = 213
        Me.BarButtonItem2.Name = "BarButtonItem2"
        '
        'BarButtonItem3
        '
        Me.BarButtonItem3.Caption = "Open Project Folder"
        Me.BarButtonItem3.Id = 214
        Me.BarButtonItem3.Name = "BarButtonItem3"
        '
        'mnuView
        '
        Me.mnuView.Caption = "View"
        Me.mnuView.Id = 2
        Me.mnuView.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuView.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomIn), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomOut), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoom100pc), New DevExpress.XtraBars.LinkPersistInfo(Me.btnZoomdFit)})
        Me.mnuView.Name = "mnuView"
        '
        'btnZoomIn
        '
        Me.btnZoomIn.Caption = "Zoom in"
        Me.btnZoomIn.Id = 27
        Me.btnZoomIn.ImageOptions.SvgImage = CType(resources.GetObject("btnZoomIn.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnZoomIn.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnZoomIn.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.Oemplus))
        Me.btnZoomIn.Name = "btnZoomIn"
        '
        'btnZoomOut
        '
        Me.btnZoomOut.Caption = "Zoom out"
        Me.btnZoomOut.Id = 28
        Me.btnZoomOut.ImageOptions.SvgImage = CType(resources.GetObject("btnZoomOut.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnZoomOut.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnZoomOut.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.OemMinus))
        Me.btnZoomOut.Name = "btnZoomOut"
        '
        'btnZoom100pc
        '
        Me.btnZoom100pc.Caption = "Zoom 100%"
        Me.btnZoom100pc.Id = 29
        Me.btnZoom100pc.ImageOptions.SvgImage = CType(resources.GetObject("btnZoom100pc.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnZoom100pc.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnZoom100pc.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D0))
        Me.btnZoom100pc.Name = "btnZoom100pc"
        '
        'btnZoomdFit
        '
        Me.btnZoomdFit.Caption = "Zoom Fit"
        Me.btnZoomdFit.Id = 30
        Me.btnZoomdFit.ImageOptions.SvgImage = CType(resources.GetObject("btnZoomdFit.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnZoomdFit.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnZoomdFit.ItemShortcut = New DevExpress.XtraBars.BarShortcut((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D1))
        Me.btnZoomdFit.Name = "btnZoomdFit"
        '
        'mnuLayer
        '
        Me.mnuLayer.Caption = "Layers"
        Me.mnuLayer.Id = 3
        Me.mnuLayer.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuLayer.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnRename), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDuplicate), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRasterize), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMerge), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDeleteLayers), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRestoreOriginalImage), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuLignAlignmnen, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAlignment), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuOrder), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAlignToCurrent, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuAdjustSize), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEqualH, True), New DevExpress.XtraBars.LinkPersistInfo(Me.bbiEqualV), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRemHS), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRemVS)})
        Me.mnuLayer.Name = "mnuLayer"
        Me.mnuLayer.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.Caption
        '
        'btnRasterize
        '
        Me.btnRasterize.Caption = "Rasterize Current Layer"
        Me.btnRasterize.Id = 33
        Me.btnRasterize.ImageOptions.SvgImage = CType(resources.GetObject("btnRasterize.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRasterize.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRasterize.Name = "btnRasterize"
        '
        'btnRestoreOriginalImage
        '
        Me.btnRestoreOriginalImage.Caption = "Restore Origina Size"
        Me.btnRestoreOriginalImage.Id = 36
        Me.btnRestoreOriginalImage.ImageOptions.SvgImage = CType(resources.GetObject("btnRestoreOriginalImage.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRestoreOriginalImage.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRestoreOriginalImage.Name = "btnRestoreOriginalImage"
        '
        'mnuLignAlignmnen
        '
        Me.mnuLignAlignmnen.Caption = "Lineer Alignment"
        Me.mnuLignAlignmnen.Id = 37
        Me.mnuLignAlignmnen.ImageOptions.SvgImage = CType(resources.GetObject("mnuLignAlignmnen.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuLignAlignmnen.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuLignAlignmnen.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockTop), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockMiddle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockBottom), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnDockRight)})
        Me.mnuLignAlignmnen.Name = "mnuLignAlignmnen"
        '
        'mnuAlignment
        '
        Me.mnuAlignment.Caption = "Alignment"
        Me.mnuAlignment.Id = 38
        Me.mnuAlignment.ImageOptions.SvgImage = CType(resources.GetObject("mnuAlignment.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuAlignment.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuAlignment.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnTopRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnMiddleRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomLeft), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBottomRight)})
        Me.mnuAlignment.Name = "mnuAlignment"
        '
        'mnuOrder
        '
        Me.mnuOrder.Caption = "Arrange Layers"
        Me.mnuOrder.Id = 39
        Me.mnuOrder.ImageOptions.SvgImage = CType(resources.GetObject("mnuOrder.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.mnuOrder.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuOrder.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSendToBack), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSendBackward), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBringForward), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBringToFront)})
        Me.mnuOrder.Name = "mnuOrder"
        '
        'mnuAlignToCurrent
        '
        Me.mnuAlignToCurrent.Caption = "Align to current layer"
        Me.mnuAlignToCurrent.Id = 40
        Me.mnuAlignToCurrent.ImageOptions.Image = CType(resources.GetObject("mnuAlignToCurrent.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuAlignToCurrent.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuAlignToCurrent.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToTop), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToMiddle), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToBottom), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToLeft, True), New DevExpress.XtraBars.LinkPersistInfo(Me.AlignToCenter), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToRight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAlignToCenter, True)})
        Me.mnuAlignToCurrent.Name = "mnuAlignToCurrent"
        '
        'mnuAdjustSize
        '
        Me.mnuAdjustSize.Caption = "Adjust Size"
        Me.mnuAdjustSize.Id = 41
        Me.mnuAdjustSize.ImageOptions.Image = CType(resources.GetObject("mnuAdjustSize.ImageOptions.Image"), System.Drawing.Image)
        Me.mnuAdjustSize.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuAdjustSize.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameWidth), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameHeight), New DevExpress.XtraBars.LinkPersistInfo(Me.btnSameSize)})
        Me.mnuAdjustSize.Name = "mnuAdjustSize"
        '
        'mnuDraw
        '
        Me.mnuDraw.Caption = "Draw"
        Me.mnuDraw.Id = 4
        Me.mnuDraw.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.mnuDraw.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddText), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRtf), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddImage, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnAddQrCode), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem15, True), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTriangle), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem16), New DevExpress.XtraBars.LinkPersistInfo(Me.mnuTrapezoid), New DevExpress.XtraBars.LinkPersistInfo(Me.subCircles2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem4, True), New DevExpress.XtraBars.LinkPersistInfo(Me.btnRating), New DevExpress.XtraBars.LinkPersistInfo(Me.btnArrow), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem1), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem2), New DevExpress.XtraBars.LinkPersistInfo(Me.BarSubItem3)})
        Me.mnuDraw.Name = "mnuDraw"
        '
        'btnAddText
        '
        Me.btnAddText.Caption = "Normal Text"
        Me.btnAddText.Id = 49
        Me.btnAddText.ImageOptions.SvgImage = CType(resources.GetObject("btnAddText.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAddText.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAddText.Name = "btnAddText"
        '
        'btnRtf
        '
        Me.btnRtf.Caption = "Rich Text"
        Me.btnRtf.Id = 50
        Me.btnRtf.ImageOptions.SvgImage = CType(resources.GetObject("btnRtf.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnRtf.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnRtf.Name = "btnRtf"
        '
        'btnAddImage
        '
        Me.btnAddImage.Caption = "Add Image/SVG"
        Me.btnAddImage.Id = 51
        Me.btnAddImage.ImageOptions.SvgImage = CType(resources.GetObject("btnAddImage.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnAddImage.ImageOptions.SvgImageSize = New System.Drawing.Size(20, 20)
        Me.btnAddImage.Name = "btnAddImage"
        '
        'btnAddQrCode
        '
        Me.btnAddQrCode.Caption = "Add QR Code"
        Me.btnAddQrCode.Id = 52
        Me.btnAddQrCode.ImageOptions.SvgImage = CType(resources.GetObject("btnAddQrCode.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
    End Sub
End Class
