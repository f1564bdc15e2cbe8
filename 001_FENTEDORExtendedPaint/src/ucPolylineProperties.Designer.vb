<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucPolylineProperties
    Inherits DevExpress.XtraEditors.XtraUserControl

    'XtraUserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the XtraUserControl Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the XtraUserControl Designer
    'It can be modified using the XtraUserControl Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucPolylineProperties))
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnCloseShape = New DevExpress.XtraEditors.SimpleButton()
        Me.txtFillOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.cpFillColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.ceFillColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.cbEndCap = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ilCaps = New System.Windows.Forms.ImageList(Me.components)
        Me.cbStartCap = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.cbType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ilLineTypes = New System.Windows.Forms.ImageList(Me.components)
        Me.txtThickness = New DevExpress.XtraEditors.SpinEdit()
        Me.cpLineColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.ceLineColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.txtOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem8 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem9 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem10 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem11 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtFillOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceFillColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbEndCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStartCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceLineColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.Controls.Add(Me.btnCloseShape)
        Me.LayoutControl1.Controls.Add(Me.txtFillOpacity)
        Me.LayoutControl1.Controls.Add(Me.cpFillColor)
        Me.LayoutControl1.Controls.Add(Me.ceFillColor)
        Me.LayoutControl1.Controls.Add(Me.cbEndCap)
        Me.LayoutControl1.Controls.Add(Me.cbStartCap)
        Me.LayoutControl1.Controls.Add(Me.cbType)
        Me.LayoutControl1.Controls.Add(Me.txtThickness)
        Me.LayoutControl1.Controls.Add(Me.cpLineColor)
        Me.LayoutControl1.Controls.Add(Me.ceLineColor)
        Me.LayoutControl1.Controls.Add(Me.txtOpacity)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(200, 100)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 278)
        Me.LayoutControl1.TabIndex = 3
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnCloseShape
        '
        Me.btnCloseShape.Location = New System.Drawing.Point(91, 251)
        Me.btnCloseShape.Name = "btnCloseShape"
        Me.btnCloseShape.Size = New System.Drawing.Size(112, 22)
        Me.btnCloseShape.StyleController = Me.LayoutControl1
        Me.btnCloseShape.TabIndex = 11
        Me.btnCloseShape.Text = "Close Shape"
        '
        'txtFillOpacity
        '
        Me.txtFillOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtFillOpacity.Location = New System.Drawing.Point(91, 219)
        Me.txtFillOpacity.Name = "txtFillOpacity"
        Me.txtFillOpacity.Properties.AllowMouseWheel = False
        Me.txtFillOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtFillOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtFillOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtFillOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtFillOpacity.Properties.IsFloatValue = False
        Me.txtFillOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtFillOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtFillOpacity.Size = New System.Drawing.Size(112, 18)
        Me.txtFillOpacity.StyleController = Me.LayoutControl1
        Me.txtFillOpacity.TabIndex = 7
        '
        'cpFillColor
        '
        Me.cpFillColor.AllowDraw = False
        Me.cpFillColor.Appearance.Options.UseBackColor = True
        Me.cpFillColor.Location = New System.Drawing.Point(207, 185)
        Me.cpFillColor.Name = "cpFillColor"
        Me.cpFillColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpFillColor.Size = New System.Drawing.Size(38, 20)
        Me.cpFillColor.StyleController = Me.LayoutControl1
        Me.cpFillColor.TabIndex = 9
        Me.cpFillColor.Zoom = 4
        '
        'ceFillColor
        '
        Me.ceFillColor.EditValue = System.Drawing.Color.Empty
        Me.ceFillColor.Location = New System.Drawing.Point(91, 185)
        Me.ceFillColor.Name = "ceFillColor"
        Me.ceFillColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceFillColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceFillColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Select Color", 20, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", 20, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Transparent", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceFillColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceFillColor.Size = New System.Drawing.Size(112, 18)
        Me.ceFillColor.StyleController = Me.LayoutControl1
        Me.ceFillColor.TabIndex = 8
        '
        'cbEndCap
        '
        Me.cbEndCap.Location = New System.Drawing.Point(91, 151)
        Me.cbEndCap.Name = "cbEndCap"
        Me.cbEndCap.Properties.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbEndCap.Properties.AllowMouseWheel = False
        Me.cbEndCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbEndCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEndCap.Properties.ContextImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbEndCap.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Flat", "0", 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square", "1", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round", "2", 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Triangle", "3", 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("No Anchor", "16", 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square Anchor", "17", 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round Anchor", "18", 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Diamond Anchor", "19", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arrow Anchor", "20", 6)})
        Me.cbEndCap.Properties.LargeImages = Me.ilCaps
        Me.cbEndCap.Properties.SmallImages = Me.ilCaps
        Me.cbEndCap.Size = New System.Drawing.Size(112, 20)
        Me.cbEndCap.StyleController = Me.LayoutControl1
        Me.cbEndCap.TabIndex = 10
        '
        'ilCaps
        '
        Me.ilCaps.ImageStream = CType(resources.GetObject("ilCaps.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilCaps.TransparentColor = System.Drawing.Color.Transparent
        Me.ilCaps.Images.SetKeyName(0, "Artboard_67_20.png")
        Me.ilCaps.Images.SetKeyName(1, "Artboard_68_20.png")
        Me.ilCaps.Images.SetKeyName(2, "Artboard_69_20.png")
        Me.ilCaps.Images.SetKeyName(3, "Artboard_70_20.png")
        Me.ilCaps.Images.SetKeyName(4, "Artboard_71_20.png")
        Me.ilCaps.Images.SetKeyName(5, "Artboard_73_20.png")
        Me.ilCaps.Images.SetKeyName(6, "Artboard_74_20.png")
        Me.ilCaps.Images.SetKeyName(7, "Artboard_66_20.png")
        '
        'cbStartCap
        '
        Me.cbStartCap.Location = New System.Drawing.Point(91, 127)
        Me.cbStartCap.Name = "cbStartCap"
        Me.cbStartCap.Properties.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbStartCap.Properties.AllowMouseWheel = False
        Me.cbStartCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbStartCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbStartCap.Properties.ContextImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbStartCap.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Flat", "0", 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square", "1", 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round", "2", 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Triangle", "3", 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("No Anchor", "16", 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square Anchor", "17", 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round Anchor", "18", 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Diamond Anchor", "19", 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arrow Anchor", "20", 6)})
        Me.cbStartCap.Properties.LargeImages = Me.ilCaps
        Me.cbStartCap.Properties.SmallImages = Me.ilCaps
        Me.cbStartCap.Size = New System.Drawing.Size(112, 20)
        Me.cbStartCap.StyleController = Me.LayoutControl1
        Me.cbStartCap.TabIndex = 10
        '
        'cbType
        '
        Me.cbType.Location = New System.Drawing.Point(91, 93)
        Me.cbType.Name = "cbType"
        Me.cbType.Properties.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbType.Properties.AllowMouseWheel = False
        Me.cbType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbType.Properties.ContextImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Solid", 0, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dot", 2, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot", 3, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot Dot", 4, 0)})
        Me.cbType.Properties.LargeImages = Me.ilLineTypes
        Me.cbType.Properties.SmallImages = Me.ilLineTypes
        Me.cbType.Size = New System.Drawing.Size(112, 20)
        Me.cbType.StyleController = Me.LayoutControl1
        Me.cbType.TabIndex = 9
        '
        'ilLineTypes
        '
        Me.ilLineTypes.ImageStream = CType(resources.GetObject("ilLineTypes.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ilLineTypes.TransparentColor = System.Drawing.Color.Transparent
        Me.ilLineTypes.Images.SetKeyName(0, "Artboard_63_20.png")
        Me.ilLineTypes.Images.SetKeyName(1, "Artboard_64_20.png")
        Me.ilLineTypes.Images.SetKeyName(2, "Artboard_65_20.png")
        Me.ilLineTypes.Images.SetKeyName(3, "Artboard_66_20.png")
        Me.ilLineTypes.Images.SetKeyName(4, "Artboard_75_20.png")
        '
        'txtThickness
        '
        Me.txtThickness.EditValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtThickness.Location = New System.Drawing.Point(91, 5)
        Me.txtThickness.Name = "txtThickness"
        Me.txtThickness.Properties.AllowMouseWheel = False
        Me.txtThickness.Properties.Appearance.Options.UseTextOptions = True
        Me.txtThickness.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtThickness.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtThickness.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtThickness.Properties.IsFloatValue = False
        Me.txtThickness.Properties.MaskSettings.Set("mask", "N00")
        Me.txtThickness.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtThickness.Properties.MinValue = New Decimal(New Integer() {1, 0, 0, 0})
        Me.txtThickness.Size = New System.Drawing.Size(112, 18)
        Me.txtThickness.StyleController = Me.LayoutControl1
        Me.txtThickness.TabIndex = 7
        '
        'cpLineColor
        '
        Me.cpLineColor.AllowDraw = False
        Me.cpLineColor.Appearance.Options.UseBackColor = True
        Me.cpLineColor.Location = New System.Drawing.Point(207, 59)
        Me.cpLineColor.Name = "cpLineColor"
        Me.cpLineColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpLineColor.Size = New System.Drawing.Size(38, 20)
        Me.cpLineColor.StyleController = Me.LayoutControl1
        Me.cpLineColor.TabIndex = 8
        Me.cpLineColor.Zoom = 4
        '
        'ceLineColor
        '
        Me.ceLineColor.EditValue = System.Drawing.Color.Empty
        Me.ceLineColor.Location = New System.Drawing.Point(91, 59)
        Me.ceLineColor.Name = "ceLineColor"
        Me.ceLineColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceLineColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceLineColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions4, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject13, SerializableAppearanceObject14, SerializableAppearanceObject15, SerializableAppearanceObject16, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Ellipsis, "Select Color", 20, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", 20, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject21, SerializableAppearanceObject22, SerializableAppearanceObject23, SerializableAppearanceObject24, "Transparent", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceLineColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceLineColor.Size = New System.Drawing.Size(112, 18)
        Me.ceLineColor.StyleController = Me.LayoutControl1
        Me.ceLineColor.TabIndex = 7
        '
        'txtOpacity
        '
        Me.txtOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpacity.Location = New System.Drawing.Point(91, 27)
        Me.txtOpacity.Name = "txtOpacity"
        Me.txtOpacity.Properties.AllowMouseWheel = False
        Me.txtOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOpacity.Properties.IsFloatValue = False
        Me.txtOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtOpacity.Size = New System.Drawing.Size(112, 18)
        Me.txtOpacity.StyleController = Me.LayoutControl1
        Me.txtOpacity.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.EmptySpaceItem2, Me.LayoutControlItem6, Me.LayoutControlItem10, Me.LayoutControlItem3, Me.EmptySpaceItem3, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem13, Me.EmptySpaceItem1, Me.LayoutControlItem4, Me.LayoutControlItem11, Me.EmptySpaceItem5, Me.EmptySpaceItem6, Me.EmptySpaceItem7, Me.EmptySpaceItem8, Me.EmptySpaceItem9, Me.EmptySpaceItem10, Me.EmptySpaceItem11, Me.LayoutControlItem14})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(250, 278)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ceLineColor
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem7.Text = "Strock Color:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cpLineColor
        Me.LayoutControlItem8.Location = New System.Drawing.Point(202, 54)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(202, 0)
        Me.EmptySpaceItem2.MaxSize = New System.Drawing.Size(42, 0)
        Me.EmptySpaceItem2.MinSize = New System.Drawing.Size(42, 10)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(42, 44)
        Me.EmptySpaceItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem6.Control = Me.txtOpacity
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 22)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(202, 22)
        Me.LayoutControlItem6.Text = "Strock Opacity:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem10.Control = Me.txtThickness
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(202, 22)
        Me.LayoutControlItem10.Text = "Thickness:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cbType
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem3.Text = "Strock Style:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(74, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(202, 88)
        Me.EmptySpaceItem3.MaxSize = New System.Drawing.Size(42, 0)
        Me.EmptySpaceItem3.MinSize = New System.Drawing.Size(42, 10)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(42, 82)
        Me.EmptySpaceItem3.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbStartCap
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 122)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem1.Text = "Start Cap:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cbEndCap
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 146)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem2.Text = "End Cap:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtFillOpacity
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 214)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(202, 22)
        Me.LayoutControlItem13.Text = "Fill Opacity:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(74, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(202, 214)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(42, 0)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(42, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(42, 22)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.ceFillColor
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 180)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem4.Text = "Fill Color:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(74, 13)
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.cpFillColor
        Me.LayoutControlItem11.Location = New System.Drawing.Point(202, 180)
        Me.LayoutControlItem11.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem11.MinSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem11.TextVisible = False
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(0, 44)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(0, 78)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 170)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem8
        '
        Me.EmptySpaceItem8.AllowHotTrack = False
        Me.EmptySpaceItem8.Location = New System.Drawing.Point(0, 204)
        Me.EmptySpaceItem8.Name = "EmptySpaceItem8"
        Me.EmptySpaceItem8.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem8.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem9
        '
        Me.EmptySpaceItem9.AllowHotTrack = False
        Me.EmptySpaceItem9.Location = New System.Drawing.Point(0, 112)
        Me.EmptySpaceItem9.Name = "EmptySpaceItem9"
        Me.EmptySpaceItem9.Size = New System.Drawing.Size(202, 10)
        Me.EmptySpaceItem9.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem10
        '
        Me.EmptySpaceItem10.AllowHotTrack = False
        Me.EmptySpaceItem10.Location = New System.Drawing.Point(0, 236)
        Me.EmptySpaceItem10.Name = "EmptySpaceItem10"
        Me.EmptySpaceItem10.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem10.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem11
        '
        Me.EmptySpaceItem11.AllowHotTrack = False
        Me.EmptySpaceItem11.Location = New System.Drawing.Point(202, 246)
        Me.EmptySpaceItem11.MaxSize = New System.Drawing.Size(42, 0)
        Me.EmptySpaceItem11.MinSize = New System.Drawing.Size(42, 10)
        Me.EmptySpaceItem11.Name = "EmptySpaceItem11"
        Me.EmptySpaceItem11.Size = New System.Drawing.Size(42, 26)
        Me.EmptySpaceItem11.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem11.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.btnCloseShape
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 246)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(202, 26)
        Me.LayoutControlItem14.Text = " "
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(74, 13)
        '
        'ucPolylineProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 100)
        Me.Name = "ucPolylineProperties"
        Me.Size = New System.Drawing.Size(250, 278)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtFillOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceFillColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbEndCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStartCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceLineColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtFillOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpFillColor As BaseTools.ColorPicker
    Friend WithEvents ceFillColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents cbEndCap As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents cbStartCap As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents cbType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents txtThickness As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpLineColor As BaseTools.ColorPicker
    Friend WithEvents ceLineColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents txtOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents btnCloseShape As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ilCaps As System.Windows.Forms.ImageList
    Friend WithEvents ilLineTypes As System.Windows.Forms.ImageList
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem8 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem9 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem10 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem11 As DevExpress.XtraLayout.EmptySpaceItem

End Class
