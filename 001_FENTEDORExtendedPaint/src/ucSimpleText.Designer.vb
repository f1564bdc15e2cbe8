<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucSimpleText
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucSimpleText))
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions4 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject13 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject14 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject15 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject16 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject21 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject22 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject23 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject24 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions7 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject25 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject26 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject27 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject28 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtSpacing = New DevExpress.XtraEditors.SpinEdit()
        Me.chkAlignRight = New DevExpress.XtraEditors.CheckButton()
        Me.chkAlignCenter = New DevExpress.XtraEditors.CheckButton()
        Me.chkAlignLeft = New DevExpress.XtraEditors.CheckButton()
        Me.chkStrikeout = New DevExpress.XtraEditors.CheckButton()
        Me.chkUnderline = New DevExpress.XtraEditors.CheckButton()
        Me.btnStyle = New DevExpress.XtraEditors.SimpleButton()
        Me.chkItalic = New DevExpress.XtraEditors.CheckButton()
        Me.txtFont = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.chkBold = New DevExpress.XtraEditors.CheckButton()
        Me.txtMargin = New FENTEDOR.BaseTools.PaddingEditor()
        Me.chkRightToLeft = New DevExpress.XtraEditors.CheckEdit()
        Me.chkAutoSize = New DevExpress.XtraEditors.CheckEdit()
        Me.cpColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.txtDrawMode = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.txtAlignment = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.txtFontStyle = New FENTEDOR.BaseTools.FontStyleEditor()
        Me.txtText = New DevExpress.XtraEditors.MemoEdit()
        Me.txtStrokeOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.txtFontSize = New DevExpress.XtraEditors.SpinEdit()
        Me.txtOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.cpStrokeColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.ceColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.ceStrokeColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.txtStroke = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.gbStroke = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.chkUnderlineL = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtSpacing.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFont.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtMargin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRightToLeft.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkAutoSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtDrawMode.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtAlignment.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFontStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtText.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStrokeOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtFontSize.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceStrokeColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStroke.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.gbStroke, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkUnderlineL, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.Controls.Add(Me.txtSpacing)
        Me.LayoutControl1.Controls.Add(Me.chkAlignRight)
        Me.LayoutControl1.Controls.Add(Me.chkAlignCenter)
        Me.LayoutControl1.Controls.Add(Me.chkAlignLeft)
        Me.LayoutControl1.Controls.Add(Me.chkStrikeout)
        Me.LayoutControl1.Controls.Add(Me.chkUnderline)
        Me.LayoutControl1.Controls.Add(Me.btnStyle)
        Me.LayoutControl1.Controls.Add(Me.chkItalic)
        Me.LayoutControl1.Controls.Add(Me.txtFont)
        Me.LayoutControl1.Controls.Add(Me.chkBold)
        Me.LayoutControl1.Controls.Add(Me.txtMargin)
        Me.LayoutControl1.Controls.Add(Me.chkRightToLeft)
        Me.LayoutControl1.Controls.Add(Me.chkAutoSize)
        Me.LayoutControl1.Controls.Add(Me.cpColor)
        Me.LayoutControl1.Controls.Add(Me.txtDrawMode)
        Me.LayoutControl1.Controls.Add(Me.txtAlignment)
        Me.LayoutControl1.Controls.Add(Me.txtFontStyle)
        Me.LayoutControl1.Controls.Add(Me.txtText)
        Me.LayoutControl1.Controls.Add(Me.txtStrokeOpacity)
        Me.LayoutControl1.Controls.Add(Me.txtFontSize)
        Me.LayoutControl1.Controls.Add(Me.txtOpacity)
        Me.LayoutControl1.Controls.Add(Me.cpStrokeColor)
        Me.LayoutControl1.Controls.Add(Me.ceColor)
        Me.LayoutControl1.Controls.Add(Me.ceStrokeColor)
        Me.LayoutControl1.Controls.Add(Me.txtStroke)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(200, 150)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 566)
        Me.LayoutControl1.TabIndex = 2
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtSpacing
        '
        Me.txtSpacing.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSpacing.Location = New System.Drawing.Point(63, 320)
        Me.txtSpacing.Name = "txtSpacing"
        Me.txtSpacing.Properties.Appearance.Options.UseTextOptions = True
        Me.txtSpacing.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtSpacing.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSpacing.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSpacing.Properties.IsFloatValue = False
        Me.txtSpacing.Properties.MaskSettings.Set("mask", "N00")
        Me.txtSpacing.Size = New System.Drawing.Size(177, 18)
        Me.txtSpacing.StyleController = Me.LayoutControl1
        Me.txtSpacing.TabIndex = 18
        '
        'chkAlignRight
        '
        Me.chkAlignRight.GroupIndex = 1
        Me.chkAlignRight.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkAlignRight.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkAlignRight.ImageOptions.SvgImage = CType(resources.GetObject("chkAlignRight.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkAlignRight.Location = New System.Drawing.Point(220, 183)
        Me.chkAlignRight.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkAlignRight.MinimumSize = New System.Drawing.Size(20, 20)
        Me.chkAlignRight.Name = "chkAlignRight"
        Me.chkAlignRight.Size = New System.Drawing.Size(20, 23)
        Me.chkAlignRight.StyleController = Me.LayoutControl1
        Me.chkAlignRight.TabIndex = 9
        Me.chkAlignRight.TabStop = False
        '
        'chkAlignCenter
        '
        Me.chkAlignCenter.GroupIndex = 1
        Me.chkAlignCenter.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkAlignCenter.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkAlignCenter.ImageOptions.SvgImage = CType(resources.GetObject("chkAlignCenter.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkAlignCenter.Location = New System.Drawing.Point(196, 183)
        Me.chkAlignCenter.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkAlignCenter.MinimumSize = New System.Drawing.Size(20, 20)
        Me.chkAlignCenter.Name = "chkAlignCenter"
        Me.chkAlignCenter.Size = New System.Drawing.Size(20, 23)
        Me.chkAlignCenter.StyleController = Me.LayoutControl1
        Me.chkAlignCenter.TabIndex = 8
        Me.chkAlignCenter.TabStop = False
        '
        'chkAlignLeft
        '
        Me.chkAlignLeft.GroupIndex = 1
        Me.chkAlignLeft.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkAlignLeft.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkAlignLeft.ImageOptions.SvgImage = CType(resources.GetObject("chkAlignLeft.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkAlignLeft.Location = New System.Drawing.Point(172, 183)
        Me.chkAlignLeft.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkAlignLeft.MinimumSize = New System.Drawing.Size(20, 20)
        Me.chkAlignLeft.Name = "chkAlignLeft"
        Me.chkAlignLeft.Size = New System.Drawing.Size(20, 23)
        Me.chkAlignLeft.StyleController = Me.LayoutControl1
        Me.chkAlignLeft.TabIndex = 7
        Me.chkAlignLeft.TabStop = False
        '
        'chkStrikeout
        '
        Me.chkStrikeout.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkStrikeout.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkStrikeout.ImageOptions.SvgImage = CType(resources.GetObject("chkStrikeout.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkStrikeout.Location = New System.Drawing.Point(146, 183)
        Me.chkStrikeout.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkStrikeout.MinimumSize = New System.Drawing.Size(20, 23)
        Me.chkStrikeout.Name = "chkStrikeout"
        Me.chkStrikeout.Size = New System.Drawing.Size(20, 23)
        Me.chkStrikeout.StyleController = Me.LayoutControl1
        Me.chkStrikeout.TabIndex = 6
        '
        'chkUnderline
        '
        Me.chkUnderline.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkUnderline.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkUnderline.ImageOptions.SvgImage = CType(resources.GetObject("chkUnderline.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkUnderline.Location = New System.Drawing.Point(120, 183)
        Me.chkUnderline.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkUnderline.MinimumSize = New System.Drawing.Size(20, 23)
        Me.chkUnderline.Name = "chkUnderline"
        Me.chkUnderline.Size = New System.Drawing.Size(20, 23)
        Me.chkUnderline.StyleController = Me.LayoutControl1
        Me.chkUnderline.TabIndex = 5
        '
        'btnStyle
        '
        Me.btnStyle.Location = New System.Drawing.Point(204, 94)
        Me.btnStyle.Name = "btnStyle"
        Me.btnStyle.Size = New System.Drawing.Size(41, 22)
        Me.btnStyle.StyleController = Me.LayoutControl1
        Me.btnStyle.TabIndex = 17
        Me.btnStyle.Text = "Style"
        '
        'chkItalic
        '
        Me.chkItalic.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkItalic.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkItalic.ImageOptions.SvgImage = CType(resources.GetObject("chkItalic.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkItalic.Location = New System.Drawing.Point(94, 183)
        Me.chkItalic.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkItalic.MinimumSize = New System.Drawing.Size(20, 23)
        Me.chkItalic.Name = "chkItalic"
        Me.chkItalic.Size = New System.Drawing.Size(20, 23)
        Me.chkItalic.StyleController = Me.LayoutControl1
        Me.chkItalic.TabIndex = 4
        '
        'txtFont
        '
        Me.txtFont.Location = New System.Drawing.Point(63, 151)
        Me.txtFont.Name = "txtFont"
        Me.txtFont.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtFont.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFont.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.txtFont.Size = New System.Drawing.Size(123, 18)
        Me.txtFont.StyleController = Me.LayoutControl1
        Me.txtFont.TabIndex = 16
        '
        'chkBold
        '
        Me.chkBold.ImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.chkBold.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleLeft
        Me.chkBold.ImageOptions.SvgImage = CType(resources.GetObject("chkBold.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.chkBold.Location = New System.Drawing.Point(68, 183)
        Me.chkBold.MaximumSize = New System.Drawing.Size(20, 23)
        Me.chkBold.MinimumSize = New System.Drawing.Size(20, 23)
        Me.chkBold.Name = "chkBold"
        Me.chkBold.Size = New System.Drawing.Size(20, 23)
        Me.chkBold.StyleController = Me.LayoutControl1
        Me.chkBold.TabIndex = 3
        '
        'txtMargin
        '
        Me.txtMargin.EditValue = "{Left=3,Top=3,Right=3,Bottom=3}"
        Me.txtMargin.Location = New System.Drawing.Point(63, 352)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.ObjectPadding = New System.Windows.Forms.Padding(3)
        Me.txtMargin.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions1.SvgImage = CType(resources.GetObject("EditorButtonImageOptions1.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtMargin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMargin.Properties.PopupFormMinSize = New System.Drawing.Size(260, 250)
        Me.txtMargin.Properties.PopupFormSize = New System.Drawing.Size(260, 250)
        Me.txtMargin.Properties.PopupSizeable = False
        Me.txtMargin.Properties.ShowPopupCloseButton = False
        Me.txtMargin.Size = New System.Drawing.Size(177, 18)
        Me.txtMargin.StyleController = Me.LayoutControl1
        Me.txtMargin.TabIndex = 3
        '
        'chkRightToLeft
        '
        Me.chkRightToLeft.Location = New System.Drawing.Point(5, 94)
        Me.chkRightToLeft.Name = "chkRightToLeft"
        Me.chkRightToLeft.Properties.Caption = "Is Right to Left"
        Me.chkRightToLeft.Size = New System.Drawing.Size(116, 20)
        Me.chkRightToLeft.StyleController = Me.LayoutControl1
        Me.chkRightToLeft.TabIndex = 15
        '
        'chkAutoSize
        '
        Me.chkAutoSize.Location = New System.Drawing.Point(10, 442)
        Me.chkAutoSize.Name = "chkAutoSize"
        Me.chkAutoSize.Properties.Caption = "Allow Auto Size on Text Change"
        Me.chkAutoSize.Size = New System.Drawing.Size(230, 20)
        Me.chkAutoSize.StyleController = Me.LayoutControl1
        Me.chkAutoSize.TabIndex = 14
        '
        'cpColor
        '
        Me.cpColor.AllowDraw = False
        Me.cpColor.Appearance.Options.UseBackColor = True
        Me.cpColor.Location = New System.Drawing.Point(200, 274)
        Me.cpColor.Name = "cpColor"
        Me.cpColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpColor.Size = New System.Drawing.Size(40, 20)
        Me.cpColor.StyleController = Me.LayoutControl1
        Me.cpColor.TabIndex = 9
        Me.cpColor.Zoom = 4
        '
        'txtDrawMode
        '
        Me.txtDrawMode.Location = New System.Drawing.Point(73, 410)
        Me.txtDrawMode.Name = "txtDrawMode"
        Me.txtDrawMode.Properties.AllowMouseWheel = False
        Me.txtDrawMode.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtDrawMode.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtDrawMode.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Normal", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Fitted", 2, -1)})
        Me.txtDrawMode.Size = New System.Drawing.Size(167, 18)
        Me.txtDrawMode.StyleController = Me.LayoutControl1
        Me.txtDrawMode.TabIndex = 13
        '
        'txtAlignment
        '
        Me.txtAlignment.Location = New System.Drawing.Point(63, 220)
        Me.txtAlignment.Name = "txtAlignment"
        Me.txtAlignment.Properties.AllowMouseWheel = False
        Me.txtAlignment.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtAlignment.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtAlignment.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Left", 0, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Center", 1, -1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Right", 2, -1)})
        Me.txtAlignment.Size = New System.Drawing.Size(177, 18)
        Me.txtAlignment.StyleController = Me.LayoutControl1
        Me.txtAlignment.TabIndex = 13
        '
        'txtFontStyle
        '
        Me.txtFontStyle.EditValue = "Regular"
        Me.txtFontStyle.FontStyle = System.Drawing.FontStyle.Regular
        Me.txtFontStyle.Location = New System.Drawing.Point(63, 242)
        Me.txtFontStyle.Name = "txtFontStyle"
        Me.txtFontStyle.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions2.SvgImage = CType(resources.GetObject("EditorButtonImageOptions2.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        EditorButtonImageOptions2.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtFontStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", -1, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtFontStyle.Properties.PopupFormSize = New System.Drawing.Size(200, 190)
        Me.txtFontStyle.Properties.PopupSizeable = False
        Me.txtFontStyle.Properties.ShowPopupCloseButton = False
        Me.txtFontStyle.Size = New System.Drawing.Size(177, 18)
        Me.txtFontStyle.StyleController = Me.LayoutControl1
        Me.txtFontStyle.TabIndex = 12
        '
        'txtText
        '
        Me.txtText.Location = New System.Drawing.Point(5, 5)
        Me.txtText.MinimumSize = New System.Drawing.Size(0, 75)
        Me.txtText.Name = "txtText"
        Me.txtText.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtText.Size = New System.Drawing.Size(240, 75)
        Me.txtText.StyleController = Me.LayoutControl1
        Me.txtText.TabIndex = 10
        '
        'txtStrokeOpacity
        '
        Me.txtStrokeOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtStrokeOpacity.Location = New System.Drawing.Point(171, 536)
        Me.txtStrokeOpacity.Name = "txtStrokeOpacity"
        Me.txtStrokeOpacity.Properties.AllowMouseWheel = False
        Me.txtStrokeOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStrokeOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtStrokeOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStrokeOpacity.Properties.IsFloatValue = False
        Me.txtStrokeOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtStrokeOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtStrokeOpacity.Size = New System.Drawing.Size(69, 20)
        Me.txtStrokeOpacity.StyleController = Me.LayoutControl1
        Me.txtStrokeOpacity.TabIndex = 6
        '
        'txtFontSize
        '
        Me.txtFontSize.EditValue = New Decimal(New Integer() {12, 0, 0, 0})
        Me.txtFontSize.Location = New System.Drawing.Point(190, 151)
        Me.txtFontSize.Name = "txtFontSize"
        Me.txtFontSize.Properties.AllowMouseWheel = False
        Me.txtFontSize.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFontSize.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFontSize.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtFontSize.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFontSize.Properties.IsFloatValue = False
        Me.txtFontSize.Properties.MaskSettings.Set("mask", "N00")
        Me.txtFontSize.Properties.MaxValue = New Decimal(New Integer() {300, 0, 0, 0})
        Me.txtFontSize.Properties.MinValue = New Decimal(New Integer() {3, 0, 0, 0})
        Me.txtFontSize.Size = New System.Drawing.Size(50, 18)
        Me.txtFontSize.StyleController = Me.LayoutControl1
        Me.txtFontSize.TabIndex = 7
        '
        'txtOpacity
        '
        Me.txtOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpacity.Location = New System.Drawing.Point(63, 298)
        Me.txtOpacity.Name = "txtOpacity"
        Me.txtOpacity.Properties.AllowMouseWheel = False
        Me.txtOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOpacity.Properties.IsFloatValue = False
        Me.txtOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtOpacity.Size = New System.Drawing.Size(177, 18)
        Me.txtOpacity.StyleController = Me.LayoutControl1
        Me.txtOpacity.TabIndex = 7
        '
        'cpStrokeColor
        '
        Me.cpStrokeColor.AllowDraw = False
        Me.cpStrokeColor.Appearance.Options.UseBackColor = True
        Me.cpStrokeColor.Location = New System.Drawing.Point(200, 502)
        Me.cpStrokeColor.Name = "cpStrokeColor"
        Me.cpStrokeColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpStrokeColor.Size = New System.Drawing.Size(40, 20)
        Me.cpStrokeColor.StyleController = Me.LayoutControl1
        Me.cpStrokeColor.TabIndex = 8
        Me.cpStrokeColor.Zoom = 4
        '
        'ceColor
        '
        Me.ceColor.EditValue = System.Drawing.Color.Empty
        Me.ceColor.Location = New System.Drawing.Point(63, 274)
        Me.ceColor.Name = "ceColor"
        Me.ceColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Select Color", 20, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceColor.Properties.ColorDialogOptions.AllowTransparency = False
        Me.ceColor.Size = New System.Drawing.Size(133, 18)
        Me.ceColor.StyleController = Me.LayoutControl1
        Me.ceColor.TabIndex = 7
        '
        'ceStrokeColor
        '
        Me.ceStrokeColor.EditValue = System.Drawing.Color.Empty
        Me.ceStrokeColor.Location = New System.Drawing.Point(10, 502)
        Me.ceStrokeColor.Name = "ceStrokeColor"
        Me.ceStrokeColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceStrokeColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceStrokeColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Select Color", 20, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Delete, "Transparent Back Color", 20, True, True, False, EditorButtonImageOptions7, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject25, SerializableAppearanceObject26, SerializableAppearanceObject27, SerializableAppearanceObject28, "Transparent Back Color", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceStrokeColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceStrokeColor.Size = New System.Drawing.Size(186, 18)
        Me.ceStrokeColor.StyleController = Me.LayoutControl1
        Me.ceStrokeColor.TabIndex = 7
        '
        'txtStroke
        '
        Me.txtStroke.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtStroke.Location = New System.Drawing.Point(65, 536)
        Me.txtStroke.Name = "txtStroke"
        Me.txtStroke.Properties.AllowMouseWheel = False
        Me.txtStroke.Properties.Appearance.Options.UseTextOptions = True
        Me.txtStroke.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtStroke.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStroke.Properties.IsFloatValue = False
        Me.txtStroke.Properties.MaskSettings.Set("mask", "N00")
        Me.txtStroke.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtStroke.Size = New System.Drawing.Size(56, 20)
        Me.txtStroke.StyleController = Me.LayoutControl1
        Me.txtStroke.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.gbStroke, Me.LayoutControlGroup3, Me.LayoutControlGroup1, Me.LayoutControlItem4, Me.LayoutControlItem5, Me.EmptySpaceItem3, Me.LayoutControlItem19, Me.EmptySpaceItem9})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(250, 566)
        Me.Root.TextVisible = False
        '
        'gbStroke
        '
        Me.gbStroke.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.gbStroke.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem6, Me.LayoutControlItem1, Me.EmptySpaceItem8})
        Me.gbStroke.Location = New System.Drawing.Point(0, 466)
        Me.gbStroke.Name = "gbStroke"
        Me.gbStroke.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.gbStroke.Size = New System.Drawing.Size(244, 94)
        Me.gbStroke.Text = "Text Stroke"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ceStrokeColor
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(190, 24)
        Me.LayoutControlItem7.Text = "Color:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem7.TextVisible = False
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cpStrokeColor
        Me.LayoutControlItem8.Location = New System.Drawing.Point(190, 0)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtStroke
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 34)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(115, 24)
        Me.LayoutControlItem6.Text = "Thickness:"
        Me.LayoutControlItem6.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(50, 13)
        Me.LayoutControlItem6.TextToControlDistance = 5
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtStrokeOpacity
        Me.LayoutControlItem1.Location = New System.Drawing.Point(115, 34)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(119, 24)
        Me.LayoutControlItem1.Text = "Opacity:"
        Me.LayoutControlItem1.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem1.TextToControlDistance = 5
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 24)
        Me.EmptySpaceItem8.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem8.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem14, Me.LayoutControlItem16, Me.LayoutControlItem12, Me.LayoutControlItem3, Me.LayoutControlItem2, Me.LayoutControlItem17, Me.LayoutControlItem10, Me.LayoutControlItem13, Me.LayoutControlItem9, Me.LayoutControlItem11, Me.chkUnderlineL, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem24, Me.EmptySpaceItem2, Me.EmptySpaceItem1, Me.EmptySpaceItem4, Me.EmptySpaceItem5, Me.EmptySpaceItem6, Me.LayoutControlItem20})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 115)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(244, 259)
        Me.LayoutControlGroup3.Text = "Font Settings"
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.txtAlignment
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 69)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem14.Text = "Align:"
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem14.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.Control = Me.ceColor
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 123)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(190, 24)
        Me.LayoutControlItem16.Text = "Color:"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtFontSize
        Me.LayoutControlItem12.Location = New System.Drawing.Point(180, 0)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(54, 22)
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem12.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtMargin
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 201)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem3.Text = "Margin:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtFont
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(180, 22)
        Me.LayoutControlItem2.Text = "Font:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.Control = Me.cpColor
        Me.LayoutControlItem17.Location = New System.Drawing.Point(190, 123)
        Me.LayoutControlItem17.MaxSize = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem17.MinSize = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(44, 24)
        Me.LayoutControlItem17.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtOpacity
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 147)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem10.Text = "Opacity:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtFontStyle
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 91)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem13.Text = "Style:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(41, 13)
        Me.LayoutControlItem13.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.chkBold
        Me.LayoutControlItem9.Location = New System.Drawing.Point(58, 32)
        Me.LayoutControlItem9.MaxSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem9.MinSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem9.Text = " "
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem9.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.chkItalic
        Me.LayoutControlItem11.Location = New System.Drawing.Point(84, 32)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'chkUnderlineL
        '
        Me.chkUnderlineL.Control = Me.chkUnderline
        Me.chkUnderlineL.Location = New System.Drawing.Point(110, 32)
        Me.chkUnderlineL.MaxSize = New System.Drawing.Size(26, 27)
        Me.chkUnderlineL.MinSize = New System.Drawing.Size(26, 27)
        Me.chkUnderlineL.Name = "chkUnderlineL"
        Me.chkUnderlineL.Size = New System.Drawing.Size(26, 27)
        Me.chkUnderlineL.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.chkUnderlineL.TextSize = New System.Drawing.Size(0, 0)
        Me.chkUnderlineL.TextVisible = False
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.Control = Me.chkStrikeout
        Me.LayoutControlItem21.Location = New System.Drawing.Point(136, 32)
        Me.LayoutControlItem21.MaxSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem21.MinSize = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(26, 27)
        Me.LayoutControlItem21.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem21.TextVisible = False
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.Control = Me.chkAlignLeft
        Me.LayoutControlItem22.Location = New System.Drawing.Point(162, 32)
        Me.LayoutControlItem22.MaxSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem22.MinSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem22.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem22.TextVisible = False
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.Control = Me.chkAlignCenter
        Me.LayoutControlItem23.Location = New System.Drawing.Point(186, 32)
        Me.LayoutControlItem23.MaxSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem23.MinSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem23.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem23.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.Control = Me.chkAlignRight
        Me.LayoutControlItem24.Location = New System.Drawing.Point(210, 32)
        Me.LayoutControlItem24.MaxSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem24.MinSize = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(24, 27)
        Me.LayoutControlItem24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 32)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(58, 27)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 59)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(0, 22)
        Me.EmptySpaceItem4.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem4.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 113)
        Me.EmptySpaceItem5.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem5.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 191)
        Me.EmptySpaceItem6.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem6.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem6.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.Control = Me.txtSpacing
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 169)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem20.Text = "Spacing;"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem15, Me.LayoutControlItem18, Me.EmptySpaceItem7})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 374)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(244, 92)
        Me.LayoutControlGroup1.Text = "Options"
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.txtDrawMode
        Me.LayoutControlItem15.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem15.Text = "Draw Mode:"
        Me.LayoutControlItem15.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.AutoSize
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(58, 13)
        Me.LayoutControlItem15.TextToControlDistance = 5
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.Control = Me.chkAutoSize
        Me.LayoutControlItem18.Location = New System.Drawing.Point(0, 32)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(234, 24)
        Me.LayoutControlItem18.Text = " "
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 22)
        Me.EmptySpaceItem7.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem7.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem7.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtText
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(244, 79)
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.btnStyle
        Me.LayoutControlItem5.Location = New System.Drawing.Point(199, 89)
        Me.LayoutControlItem5.MaxSize = New System.Drawing.Size(45, 26)
        Me.LayoutControlItem5.MinSize = New System.Drawing.Size(45, 26)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(45, 26)
        Me.LayoutControlItem5.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem5.TextVisible = False
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(120, 89)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(79, 26)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.chkRightToLeft
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 89)
        Me.LayoutControlItem19.MaxSize = New System.Drawing.Size(120, 26)
        Me.LayoutControlItem19.MinSize = New System.Drawing.Size(120, 26)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(120, 26)
        Me.LayoutControlItem19.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem19.Text = " "
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 79)
        Me.EmptySpaceItem9.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem9.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem9.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem1, Me.ToolStripMenuItem2, Me.ToolStripMenuItem3, Me.ToolStripMenuItem4})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(247, 92)
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem1.Text = "Lower Case"
        '
        'ToolStripMenuItem2
        '
        Me.ToolStripMenuItem2.Name = "ToolStripMenuItem2"
        Me.ToolStripMenuItem2.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem2.Text = "Upper Case"
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem3.Text = "Sentnce Case"
        Me.ToolStripMenuItem3.Visible = False
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(246, 22)
        Me.ToolStripMenuItem4.Text = "Title Case (Capitalize Each Word)"
        '
        'ucSimpleText
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 300)
        Me.Name = "ucSimpleText"
        Me.Size = New System.Drawing.Size(250, 566)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtSpacing.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFont.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtMargin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRightToLeft.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkAutoSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtDrawMode.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtAlignment.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFontStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtText.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStrokeOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtFontSize.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceStrokeColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStroke.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gbStroke, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkUnderlineL, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cpColor As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents txtDrawMode As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents txtAlignment As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents txtFontStyle As FENTEDOR.BaseTools.FontStyleEditor
    Friend WithEvents txtText As DevExpress.XtraEditors.MemoEdit
    Friend WithEvents txtStrokeOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtFontSize As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpStrokeColor As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents ceColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents ceStrokeColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents txtStroke As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents gbStroke As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtMargin As FENTEDOR.BaseTools.PaddingEditor
    Friend WithEvents chkRightToLeft As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents chkAutoSize As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtFont As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnStyle As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem3 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkBold As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkItalic As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkUnderline As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkStrikeout As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAlignLeft As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAlignCenter As DevExpress.XtraEditors.CheckButton
    Friend WithEvents chkAlignRight As DevExpress.XtraEditors.CheckButton
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkUnderlineL As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtSpacing As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem

End Class
