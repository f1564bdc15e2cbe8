<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucBorderProperties
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected  Overrides Sub Dispose(ByVal disposing As Boolean)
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucBorderProperties))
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
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.txtVerSkew = New DevExpress.XtraEditors.SpinEdit()
        Me.txtHorKew = New DevExpress.XtraEditors.SpinEdit()
        Me.cbStyle = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ilLineTypes = New System.Windows.Forms.ImageList(Me.components)
        Me.txtRadius = New DevExpress.XtraEditors.SpinEdit()
        Me.txtThickness = New DevExpress.XtraEditors.SpinEdit()
        Me.cpColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.ceColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.txtOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem4 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtVerSkew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHorKew.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStyle.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtRadius.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.Controls.Add(Me.txtVerSkew)
        Me.LayoutControl1.Controls.Add(Me.txtHorKew)
        Me.LayoutControl1.Controls.Add(Me.cbStyle)
        Me.LayoutControl1.Controls.Add(Me.txtRadius)
        Me.LayoutControl1.Controls.Add(Me.txtThickness)
        Me.LayoutControl1.Controls.Add(Me.cpColor)
        Me.LayoutControl1.Controls.Add(Me.ceColor)
        Me.LayoutControl1.Controls.Add(Me.txtOpacity)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(200, 100)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 230)
        Me.LayoutControl1.TabIndex = 1
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'txtVerSkew
        '
        Me.txtVerSkew.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtVerSkew.Location = New System.Drawing.Point(71, 205)
        Me.txtVerSkew.Name = "txtVerSkew"
        Me.txtVerSkew.Properties.AllowMouseWheel = False
        Me.txtVerSkew.Properties.Appearance.Options.UseTextOptions = True
        Me.txtVerSkew.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtVerSkew.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtVerSkew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtVerSkew.Properties.IsFloatValue = False
        Me.txtVerSkew.Properties.MaskSettings.Set("mask", "N00")
        Me.txtVerSkew.Properties.MaxValue = New Decimal(New Integer() {89, 0, 0, 0})
        Me.txtVerSkew.Properties.MinValue = New Decimal(New Integer() {89, 0, 0, -2147483648})
        Me.txtVerSkew.Size = New System.Drawing.Size(67, 18)
        Me.txtVerSkew.StyleController = Me.LayoutControl1
        Me.txtVerSkew.TabIndex = 8
        '
        'txtHorKew
        '
        Me.txtHorKew.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHorKew.Location = New System.Drawing.Point(71, 183)
        Me.txtHorKew.Name = "txtHorKew"
        Me.txtHorKew.Properties.AllowMouseWheel = False
        Me.txtHorKew.Properties.Appearance.Options.UseTextOptions = True
        Me.txtHorKew.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtHorKew.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtHorKew.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHorKew.Properties.IsFloatValue = False
        Me.txtHorKew.Properties.MaskSettings.Set("mask", "N00")
        Me.txtHorKew.Properties.MaxValue = New Decimal(New Integer() {89, 0, 0, 0})
        Me.txtHorKew.Properties.MinValue = New Decimal(New Integer() {89, 0, 0, -2147483648})
        Me.txtHorKew.Size = New System.Drawing.Size(67, 18)
        Me.txtHorKew.StyleController = Me.LayoutControl1
        Me.txtHorKew.TabIndex = 9
        '
        'cbStyle
        '
        Me.cbStyle.Location = New System.Drawing.Point(71, 123)
        Me.cbStyle.Name = "cbStyle"
        Me.cbStyle.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbStyle.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbStyle.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Solid", 0, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dot", 2, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot", 3, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot Dot", 4, 0)})
        Me.cbStyle.Properties.LargeImages = Me.ilLineTypes
        Me.cbStyle.Properties.SmallImages = Me.ilLineTypes
        Me.cbStyle.Size = New System.Drawing.Size(172, 20)
        Me.cbStyle.StyleController = Me.LayoutControl1
        Me.cbStyle.TabIndex = 9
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
        'txtRadius
        '
        Me.txtRadius.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtRadius.Location = New System.Drawing.Point(71, 77)
        Me.txtRadius.Name = "txtRadius"
        Me.txtRadius.Properties.Appearance.Options.UseTextOptions = True
        Me.txtRadius.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtRadius.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtRadius.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtRadius.Properties.IsFloatValue = False
        Me.txtRadius.Properties.MaskSettings.Set("mask", "N00")
        Me.txtRadius.Properties.MaxValue = New Decimal(New Integer() {200, 0, 0, 0})
        Me.txtRadius.Size = New System.Drawing.Size(74, 18)
        Me.txtRadius.StyleController = Me.LayoutControl1
        Me.txtRadius.TabIndex = 6
        '
        'txtThickness
        '
        Me.txtThickness.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtThickness.Location = New System.Drawing.Point(71, 33)
        Me.txtThickness.Name = "txtThickness"
        Me.txtThickness.Properties.Appearance.Options.UseTextOptions = True
        Me.txtThickness.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtThickness.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtThickness.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtThickness.Properties.IsFloatValue = False
        Me.txtThickness.Properties.MaskSettings.Set("mask", "N00")
        Me.txtThickness.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtThickness.Size = New System.Drawing.Size(74, 18)
        Me.txtThickness.StyleController = Me.LayoutControl1
        Me.txtThickness.TabIndex = 7
        '
        'cpColor
        '
        Me.cpColor.AllowDraw = False
        Me.cpColor.Appearance.Options.UseBackColor = True
        Me.cpColor.Location = New System.Drawing.Point(205, 99)
        Me.cpColor.Name = "cpColor"
        Me.cpColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpColor.Size = New System.Drawing.Size(38, 20)
        Me.cpColor.StyleController = Me.LayoutControl1
        Me.cpColor.TabIndex = 8
        Me.cpColor.Zoom = 4
        '
        'ceColor
        '
        Me.ceColor.EditValue = System.Drawing.Color.Empty
        Me.ceColor.Location = New System.Drawing.Point(71, 99)
        Me.ceColor.Name = "ceColor"
        Me.ceColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Plus, "Select Color", 20, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Redo, "Transparent Back Color", 20, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "Transparent Back Color", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceColor.Size = New System.Drawing.Size(130, 18)
        Me.ceColor.StyleController = Me.LayoutControl1
        Me.ceColor.TabIndex = 7
        '
        'txtOpacity
        '
        Me.txtOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpacity.Location = New System.Drawing.Point(71, 55)
        Me.txtOpacity.Name = "txtOpacity"
        Me.txtOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOpacity.Properties.IsFloatValue = False
        Me.txtOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtOpacity.Size = New System.Drawing.Size(74, 18)
        Me.txtOpacity.StyleController = Me.LayoutControl1
        Me.txtOpacity.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup2})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(0, 0, 0, 0)
        Me.Root.Size = New System.Drawing.Size(250, 230)
        Me.Root.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem6, Me.LayoutControlItem10, Me.LayoutControlItem1, Me.LayoutControlItem3, Me.EmptySpaceItem1, Me.EmptySpaceItem4, Me.EmptySpaceItem5, Me.LayoutControlItem8})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(250, 150)
        Me.LayoutControlGroup1.Text = "Border"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ceColor
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 66)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(198, 24)
        Me.LayoutControlItem7.Text = "Color:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtOpacity
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 22)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(142, 22)
        Me.LayoutControlItem6.Text = "Opacity:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtThickness
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(142, 22)
        Me.LayoutControlItem10.Text = "Thickness:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtRadius
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 44)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(142, 22)
        Me.LayoutControlItem1.Text = "Radius:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cbStyle
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 90)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(240, 24)
        Me.LayoutControlItem3.Text = "Style:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(52, 13)
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(142, 44)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(98, 22)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem4
        '
        Me.EmptySpaceItem4.AllowHotTrack = False
        Me.EmptySpaceItem4.Location = New System.Drawing.Point(142, 22)
        Me.EmptySpaceItem4.Name = "EmptySpaceItem4"
        Me.EmptySpaceItem4.Size = New System.Drawing.Size(98, 22)
        Me.EmptySpaceItem4.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(142, 0)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(98, 22)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cpColor
        Me.LayoutControlItem8.Location = New System.Drawing.Point(198, 66)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem6, Me.LayoutControlItem2, Me.LayoutControlItem4})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 150)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(250, 80)
        Me.LayoutControlGroup2.Text = "Skew"
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(135, 0)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(105, 44)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.txtHorKew
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(135, 22)
        Me.LayoutControlItem2.Text = "Horizontal:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(52, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtVerSkew
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 22)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(135, 22)
        Me.LayoutControlItem4.Text = "Vertical:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(52, 13)
        '
        'ucBorderProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 120)
        Me.Name = "ucBorderProperties"
        Me.Size = New System.Drawing.Size(250, 230)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtVerSkew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHorKew.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStyle.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtRadius.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cbStyle As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents txtRadius As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtThickness As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpColor As BaseTools.ColorPicker
    Friend WithEvents ceColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents txtOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents ilLineTypes As System.Windows.Forms.ImageList
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem4 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents txtVerSkew As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtHorKew As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
End Class
