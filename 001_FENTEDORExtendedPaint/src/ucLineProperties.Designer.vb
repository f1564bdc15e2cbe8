Imports DevExpress.XtraEditors

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucLineProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucLineProperties))
        Dim EditorButtonImageOptions2 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject5 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject6 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject7 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject8 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions3 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.cbEndCap = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ilCaps = New System.Windows.Forms.ImageList(Me.components)
        Me.cbStartCap = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.cbType = New DevExpress.XtraEditors.ImageComboBoxEdit()
        Me.ilLineTypes = New System.Windows.Forms.ImageList(Me.components)
        Me.txtThickness = New DevExpress.XtraEditors.SpinEdit()
        Me.cpColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.ceColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.txtOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.cbEndCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbStartCap.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.Controls.Add(Me.cbEndCap)
        Me.LayoutControl1.Controls.Add(Me.cbStartCap)
        Me.LayoutControl1.Controls.Add(Me.cbType)
        Me.LayoutControl1.Controls.Add(Me.txtThickness)
        Me.LayoutControl1.Controls.Add(Me.cpColor)
        Me.LayoutControl1.Controls.Add(Me.ceColor)
        Me.LayoutControl1.Controls.Add(Me.txtOpacity)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(200, 150)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 166)
        Me.LayoutControl1.TabIndex = 2
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'cbEndCap
        '
        Me.cbEndCap.Location = New System.Drawing.Point(67, 141)
        Me.cbEndCap.Name = "cbEndCap"
        Me.cbEndCap.Properties.AllowMouseWheel = False
        Me.cbEndCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbEndCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbEndCap.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Flat", 0, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round", 2, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Triangle", 3, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("No Anchor", 16, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square Anchor", 17, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round Anchor", 18, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Diamond Anchor", 19, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arrow Anchor", 20, 6)})
        Me.cbEndCap.Properties.LargeImages = Me.ilCaps
        Me.cbEndCap.Properties.SmallImages = Me.ilCaps
        Me.cbEndCap.Size = New System.Drawing.Size(178, 20)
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
        Me.cbStartCap.Location = New System.Drawing.Point(67, 117)
        Me.cbStartCap.Name = "cbStartCap"
        Me.cbStartCap.Properties.AllowMouseWheel = False
        Me.cbStartCap.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbStartCap.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbStartCap.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Flat", 0, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square", 1, 0), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round", 2, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Triangle", 3, 5), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("No Anchor", 16, 7), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Square Anchor", 17, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Round Anchor", 18, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Diamond Anchor", 19, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Arrow Anchor", 20, 6)})
        Me.cbStartCap.Properties.LargeImages = Me.ilCaps
        Me.cbStartCap.Properties.SmallImages = Me.ilCaps
        Me.cbStartCap.Size = New System.Drawing.Size(178, 20)
        Me.cbStartCap.StyleController = Me.LayoutControl1
        Me.cbStartCap.TabIndex = 10
        '
        'cbType
        '
        Me.cbType.Location = New System.Drawing.Point(67, 93)
        Me.cbType.Name = "cbType"
        Me.cbType.Properties.AllowMouseWheel = False
        Me.cbType.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.cbType.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbType.Properties.Items.AddRange(New DevExpress.XtraEditors.Controls.ImageComboBoxItem() {New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Solid", 0, 3), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash", 1, 1), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dot", 2, 4), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot", 3, 2), New DevExpress.XtraEditors.Controls.ImageComboBoxItem("Dash Dot Dot", 4, 0)})
        Me.cbType.Properties.LargeImages = Me.ilLineTypes
        Me.cbType.Properties.SmallImages = Me.ilLineTypes
        Me.cbType.Size = New System.Drawing.Size(178, 20)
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
        Me.txtThickness.Location = New System.Drawing.Point(67, 5)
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
        Me.txtThickness.Size = New System.Drawing.Size(178, 18)
        Me.txtThickness.StyleController = Me.LayoutControl1
        Me.txtThickness.TabIndex = 7
        '
        'cpColor
        '
        Me.cpColor.AllowDraw = False
        Me.cpColor.Appearance.Options.UseBackColor = True
        Me.cpColor.Location = New System.Drawing.Point(207, 59)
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
        Me.ceColor.Location = New System.Drawing.Point(67, 59)
        Me.ceColor.Name = "ceColor"
        Me.ceColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions2, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject5, SerializableAppearanceObject6, SerializableAppearanceObject7, SerializableAppearanceObject8, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.OK, "Select Color", 20, True, True, False, EditorButtonImageOptions3, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceColor.Properties.ColorDialogOptions.AllowTransparency = False
        Me.ceColor.Size = New System.Drawing.Size(136, 18)
        Me.ceColor.StyleController = Me.LayoutControl1
        Me.ceColor.TabIndex = 7
        '
        'txtOpacity
        '
        Me.txtOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpacity.Location = New System.Drawing.Point(67, 27)
        Me.txtOpacity.Name = "txtOpacity"
        Me.txtOpacity.Properties.AllowMouseWheel = False
        Me.txtOpacity.Properties.Appearance.Options.UseTextOptions = True
        Me.txtOpacity.Properties.Appearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Near
        Me.txtOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOpacity.Properties.IsFloatValue = False
        Me.txtOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtOpacity.Size = New System.Drawing.Size(178, 18)
        Me.txtOpacity.StyleController = Me.LayoutControl1
        Me.txtOpacity.TabIndex = 5
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem6, Me.LayoutControlItem10, Me.LayoutControlItem3, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem8, Me.EmptySpaceItem1, Me.EmptySpaceItem2})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(250, 166)
        Me.Root.TextVisible = False
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.ceColor
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 54)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(202, 24)
        Me.LayoutControlItem7.Text = "Color:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem6.Control = Me.txtOpacity
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 22)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(244, 22)
        Me.LayoutControlItem6.Text = "Opacity:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem10.Control = Me.txtThickness
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(244, 22)
        Me.LayoutControlItem10.Text = "Thickness:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.cbType
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 88)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(244, 24)
        Me.LayoutControlItem3.Text = "Style:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.cbStartCap
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 112)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(244, 24)
        Me.LayoutControlItem1.Text = "Start Cap:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.cbEndCap
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 136)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(244, 24)
        Me.LayoutControlItem2.Text = "End Cap:"
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(50, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cpColor
        Me.LayoutControlItem8.Location = New System.Drawing.Point(202, 54)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(42, 24)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 44)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(0, 78)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(244, 10)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'ucLineProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 150)
        Me.Name = "ucLineProperties"
        Me.Size = New System.Drawing.Size(250, 166)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.cbEndCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbStartCap.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbType.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtThickness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents cbEndCap As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents cbStartCap As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents cbType As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents txtThickness As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpColor As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents ceColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents txtOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents ilCaps As System.Windows.Forms.ImageList
    Friend WithEvents ilLineTypes As System.Windows.Forms.ImageList
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
End Class
