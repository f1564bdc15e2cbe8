<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucFiltersProperties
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucFiltersProperties))
        Dim EditorButtonImageOptions5 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject9 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject10 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject11 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject12 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim EditorButtonImageOptions6 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject17 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject18 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject19 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject20 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnApplyShadow = New DevExpress.XtraEditors.SimpleButton()
        Me.btnBrightApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnStaticApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnOilApply = New DevExpress.XtraEditors.SimpleButton()
        Me.btnGbApply = New DevExpress.XtraEditors.SimpleButton()
        Me.txtBrightness = New DevExpress.XtraEditors.SpinEdit()
        Me.txtStatic = New DevExpress.XtraEditors.SpinEdit()
        Me.txtOilPainting = New DevExpress.XtraEditors.SpinEdit()
        Me.txtGausianBlur = New DevExpress.XtraEditors.SpinEdit()
        Me.tbBrightness = New DevExpress.XtraEditors.TrackBarControl()
        Me.txtLuminance = New DevExpress.XtraEditors.SpinEdit()
        Me.tbStatic = New DevExpress.XtraEditors.TrackBarControl()
        Me.txtShadowBlur = New DevExpress.XtraEditors.SpinEdit()
        Me.ceShadowColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.txtY = New DevExpress.XtraEditors.SpinEdit()
        Me.txtX = New DevExpress.XtraEditors.SpinEdit()
        Me.chkShadow = New DevExpress.XtraEditors.CheckEdit()
        Me.tbOilPainting = New DevExpress.XtraEditors.TrackBarControl()
        Me.txtSaturation = New DevExpress.XtraEditors.SpinEdit()
        Me.txtHue = New DevExpress.XtraEditors.SpinEdit()
        Me.cpShadowColor = New FENTEDOR.BaseTools.ColorPicker()
        Me.tbGausianBlur = New DevExpress.XtraEditors.TrackBarControl()
        Me.txtShadowOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.LayoutControlItem28 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem16 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem5 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.EmptySpaceItem6 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem17 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem18 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem20 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem21 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem22 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem23 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem24 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem25 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem26 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem27 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem7 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.chkInnerShadow = New DevExpress.XtraEditors.CheckEdit()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtBrightness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtStatic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOilPainting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtGausianBlur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBrightness, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbBrightness.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtLuminance.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStatic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbStatic.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShadowBlur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceShadowColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkShadow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbOilPainting, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbOilPainting.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtSaturation.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHue.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGausianBlur, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.tbGausianBlur.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtShadowOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkInnerShadow.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowOnly
        Me.LayoutControl1.Controls.Add(Me.chkInnerShadow)
        Me.LayoutControl1.Controls.Add(Me.btnApplyShadow)
        Me.LayoutControl1.Controls.Add(Me.btnBrightApply)
        Me.LayoutControl1.Controls.Add(Me.btnStaticApply)
        Me.LayoutControl1.Controls.Add(Me.btnOilApply)
        Me.LayoutControl1.Controls.Add(Me.btnGbApply)
        Me.LayoutControl1.Controls.Add(Me.txtBrightness)
        Me.LayoutControl1.Controls.Add(Me.txtStatic)
        Me.LayoutControl1.Controls.Add(Me.txtOilPainting)
        Me.LayoutControl1.Controls.Add(Me.txtGausianBlur)
        Me.LayoutControl1.Controls.Add(Me.tbBrightness)
        Me.LayoutControl1.Controls.Add(Me.txtLuminance)
        Me.LayoutControl1.Controls.Add(Me.tbStatic)
        Me.LayoutControl1.Controls.Add(Me.txtShadowBlur)
        Me.LayoutControl1.Controls.Add(Me.ceShadowColor)
        Me.LayoutControl1.Controls.Add(Me.txtY)
        Me.LayoutControl1.Controls.Add(Me.txtX)
        Me.LayoutControl1.Controls.Add(Me.chkShadow)
        Me.LayoutControl1.Controls.Add(Me.tbOilPainting)
        Me.LayoutControl1.Controls.Add(Me.txtSaturation)
        Me.LayoutControl1.Controls.Add(Me.txtHue)
        Me.LayoutControl1.Controls.Add(Me.cpShadowColor)
        Me.LayoutControl1.Controls.Add(Me.tbGausianBlur)
        Me.LayoutControl1.Controls.Add(Me.txtShadowOpacity)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.HiddenItems.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem28})
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(200, 150)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 448)
        Me.LayoutControl1.TabIndex = 2
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnApplyShadow
        '
        Me.btnApplyShadow.ImageOptions.SvgImage = CType(resources.GetObject("btnApplyShadow.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnApplyShadow.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.btnApplyShadow.Location = New System.Drawing.Point(172, 149)
        Me.btnApplyShadow.Name = "btnApplyShadow"
        Me.btnApplyShadow.Size = New System.Drawing.Size(95, 22)
        Me.btnApplyShadow.StyleController = Me.LayoutControl1
        Me.btnApplyShadow.TabIndex = 4
        Me.btnApplyShadow.Text = "Apply Shadow"
        '
        'btnBrightApply
        '
        Me.btnBrightApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnBrightApply.ImageOptions.SvgImage = CType(resources.GetObject("btnBrightApply.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnBrightApply.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.btnBrightApply.Location = New System.Drawing.Point(202, 406)
        Me.btnBrightApply.Name = "btnBrightApply"
        Me.btnBrightApply.Size = New System.Drawing.Size(38, 22)
        Me.btnBrightApply.StyleController = Me.LayoutControl1
        Me.btnBrightApply.TabIndex = 4
        '
        'btnStaticApply
        '
        Me.btnStaticApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnStaticApply.ImageOptions.SvgImage = CType(resources.GetObject("btnStaticApply.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnStaticApply.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.btnStaticApply.Location = New System.Drawing.Point(202, 380)
        Me.btnStaticApply.Name = "btnStaticApply"
        Me.btnStaticApply.Size = New System.Drawing.Size(38, 22)
        Me.btnStaticApply.StyleController = Me.LayoutControl1
        Me.btnStaticApply.TabIndex = 3
        '
        'btnOilApply
        '
        Me.btnOilApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnOilApply.ImageOptions.SvgImage = CType(resources.GetObject("btnOilApply.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnOilApply.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.btnOilApply.Location = New System.Drawing.Point(202, 354)
        Me.btnOilApply.Name = "btnOilApply"
        Me.btnOilApply.Size = New System.Drawing.Size(38, 22)
        Me.btnOilApply.StyleController = Me.LayoutControl1
        Me.btnOilApply.TabIndex = 3
        '
        'btnGbApply
        '
        Me.btnGbApply.ImageOptions.Location = DevExpress.XtraEditors.ImageLocation.MiddleCenter
        Me.btnGbApply.ImageOptions.SvgImage = CType(resources.GetObject("btnGbApply.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        Me.btnGbApply.ImageOptions.SvgImageSize = New System.Drawing.Size(14, 14)
        Me.btnGbApply.Location = New System.Drawing.Point(202, 328)
        Me.btnGbApply.Name = "btnGbApply"
        Me.btnGbApply.Size = New System.Drawing.Size(38, 22)
        Me.btnGbApply.StyleController = Me.LayoutControl1
        Me.btnGbApply.TabIndex = 3
        '
        'txtBrightness
        '
        Me.txtBrightness.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtBrightness.Location = New System.Drawing.Point(139, 406)
        Me.txtBrightness.MaximumSize = New System.Drawing.Size(79, 28)
        Me.txtBrightness.Name = "txtBrightness"
        Me.txtBrightness.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtBrightness.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtBrightness.Properties.IsFloatValue = False
        Me.txtBrightness.Properties.MaskSettings.Set("mask", "N00")
        Me.txtBrightness.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtBrightness.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtBrightness.Size = New System.Drawing.Size(59, 18)
        Me.txtBrightness.StyleController = Me.LayoutControl1
        Me.txtBrightness.TabIndex = 7
        '
        'txtStatic
        '
        Me.txtStatic.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtStatic.Location = New System.Drawing.Point(139, 380)
        Me.txtStatic.MaximumSize = New System.Drawing.Size(79, 28)
        Me.txtStatic.Name = "txtStatic"
        Me.txtStatic.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtStatic.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtStatic.Properties.IsFloatValue = False
        Me.txtStatic.Properties.MaskSettings.Set("mask", "N00")
        Me.txtStatic.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtStatic.Size = New System.Drawing.Size(59, 18)
        Me.txtStatic.StyleController = Me.LayoutControl1
        Me.txtStatic.TabIndex = 7
        '
        'txtOilPainting
        '
        Me.txtOilPainting.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOilPainting.Location = New System.Drawing.Point(139, 354)
        Me.txtOilPainting.MaximumSize = New System.Drawing.Size(79, 28)
        Me.txtOilPainting.Name = "txtOilPainting"
        Me.txtOilPainting.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtOilPainting.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtOilPainting.Properties.IsFloatValue = False
        Me.txtOilPainting.Properties.MaskSettings.Set("mask", "N00")
        Me.txtOilPainting.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtOilPainting.Size = New System.Drawing.Size(59, 18)
        Me.txtOilPainting.StyleController = Me.LayoutControl1
        Me.txtOilPainting.TabIndex = 7
        '
        'txtGausianBlur
        '
        Me.txtGausianBlur.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtGausianBlur.Location = New System.Drawing.Point(139, 328)
        Me.txtGausianBlur.MaximumSize = New System.Drawing.Size(79, 28)
        Me.txtGausianBlur.Name = "txtGausianBlur"
        Me.txtGausianBlur.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtGausianBlur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtGausianBlur.Properties.IsFloatValue = False
        Me.txtGausianBlur.Properties.MaskSettings.Set("mask", "N00")
        Me.txtGausianBlur.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtGausianBlur.Size = New System.Drawing.Size(59, 18)
        Me.txtGausianBlur.StyleController = Me.LayoutControl1
        Me.txtGausianBlur.TabIndex = 7
        '
        'tbBrightness
        '
        Me.tbBrightness.Location = New System.Drawing.Point(85, 407)
        Me.tbBrightness.MaximumSize = New System.Drawing.Size(250, 20)
        Me.tbBrightness.MinimumSize = New System.Drawing.Size(50, 20)
        Me.tbBrightness.Name = "tbBrightness"
        Me.tbBrightness.Properties.Alignment = DevExpress.Utils.VertAlignment.Center
        Me.tbBrightness.Properties.AllowMouseWheel = False
        Me.tbBrightness.Properties.AutoSize = False
        Me.tbBrightness.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbBrightness.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.tbBrightness.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbBrightness.Properties.Maximum = 100
        Me.tbBrightness.Properties.Minimum = -100
        Me.tbBrightness.Properties.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbBrightness.Size = New System.Drawing.Size(50, 20)
        Me.tbBrightness.StyleController = Me.LayoutControl1
        Me.tbBrightness.TabIndex = 4
        Me.tbBrightness.Value = 0
        '
        'txtLuminance
        '
        Me.txtLuminance.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtLuminance.Location = New System.Drawing.Point(85, 268)
        Me.txtLuminance.MinimumSize = New System.Drawing.Size(60, 20)
        Me.txtLuminance.Name = "txtLuminance"
        Me.txtLuminance.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtLuminance.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtLuminance.Properties.IsFloatValue = False
        Me.txtLuminance.Properties.MaskSettings.Set("mask", "N00")
        Me.txtLuminance.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtLuminance.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtLuminance.Size = New System.Drawing.Size(60, 20)
        Me.txtLuminance.StyleController = Me.LayoutControl1
        Me.txtLuminance.TabIndex = 7
        '
        'tbStatic
        '
        Me.tbStatic.EditValue = Nothing
        Me.tbStatic.Location = New System.Drawing.Point(85, 381)
        Me.tbStatic.MaximumSize = New System.Drawing.Size(250, 20)
        Me.tbStatic.MinimumSize = New System.Drawing.Size(50, 20)
        Me.tbStatic.Name = "tbStatic"
        Me.tbStatic.Properties.Alignment = DevExpress.Utils.VertAlignment.Center
        Me.tbStatic.Properties.AllowMouseWheel = False
        Me.tbStatic.Properties.AutoSize = False
        Me.tbStatic.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbStatic.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.tbStatic.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbStatic.Properties.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbStatic.Size = New System.Drawing.Size(50, 20)
        Me.tbStatic.StyleController = Me.LayoutControl1
        Me.tbStatic.TabIndex = 4
        '
        'txtShadowBlur
        '
        Me.txtShadowBlur.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtShadowBlur.Location = New System.Drawing.Point(63, 128)
        Me.txtShadowBlur.Name = "txtShadowBlur"
        Me.txtShadowBlur.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtShadowBlur.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtShadowBlur.Properties.IsFloatValue = False
        Me.txtShadowBlur.Properties.MaskSettings.Set("mask", "N00")
        Me.txtShadowBlur.Properties.MaxValue = New Decimal(New Integer() {10, 0, 0, 0})
        Me.txtShadowBlur.Size = New System.Drawing.Size(50, 18)
        Me.txtShadowBlur.StyleController = Me.LayoutControl1
        Me.txtShadowBlur.TabIndex = 6
        '
        'ceShadowColor
        '
        Me.ceShadowColor.EditValue = System.Drawing.Color.Empty
        Me.ceShadowColor.Location = New System.Drawing.Point(63, 82)
        Me.ceShadowColor.Name = "ceShadowColor"
        Me.ceShadowColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceShadowColor.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.ceShadowColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo, "", 20, True, True, False, EditorButtonImageOptions5, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject9, SerializableAppearanceObject10, SerializableAppearanceObject11, SerializableAppearanceObject12, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Select Color", 20, True, True, False, EditorButtonImageOptions6, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject17, SerializableAppearanceObject18, SerializableAppearanceObject19, SerializableAppearanceObject20, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.ceShadowColor.Properties.ColorAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.ceShadowColor.Properties.ColorDialogOptions.AllowTransparency = False
        Me.ceShadowColor.Size = New System.Drawing.Size(136, 18)
        Me.ceShadowColor.StyleController = Me.LayoutControl1
        Me.ceShadowColor.TabIndex = 13
        '
        'txtY
        '
        Me.txtY.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtY.Location = New System.Drawing.Point(170, 60)
        Me.txtY.Name = "txtY"
        Me.txtY.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtY.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtY.Properties.IsFloatValue = False
        Me.txtY.Properties.MaskSettings.Set("mask", "N00")
        Me.txtY.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtY.Properties.MinValue = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.txtY.Size = New System.Drawing.Size(70, 18)
        Me.txtY.StyleController = Me.LayoutControl1
        Me.txtY.TabIndex = 12
        '
        'txtX
        '
        Me.txtX.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtX.Location = New System.Drawing.Point(63, 60)
        Me.txtX.Name = "txtX"
        Me.txtX.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtX.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtX.Properties.IsFloatValue = False
        Me.txtX.Properties.MaskSettings.Set("mask", "N00")
        Me.txtX.Properties.MaxValue = New Decimal(New Integer() {50, 0, 0, 0})
        Me.txtX.Properties.MinValue = New Decimal(New Integer() {50, 0, 0, -2147483648})
        Me.txtX.Size = New System.Drawing.Size(50, 18)
        Me.txtX.StyleController = Me.LayoutControl1
        Me.txtX.TabIndex = 11
        '
        'chkShadow
        '
        Me.chkShadow.Location = New System.Drawing.Point(10, 36)
        Me.chkShadow.Name = "chkShadow"
        Me.chkShadow.Properties.Caption = "Enable Shadow"
        Me.chkShadow.Size = New System.Drawing.Size(230, 20)
        Me.chkShadow.StyleController = Me.LayoutControl1
        Me.chkShadow.TabIndex = 10
        '
        'tbOilPainting
        '
        Me.tbOilPainting.EditValue = Nothing
        Me.tbOilPainting.Location = New System.Drawing.Point(85, 355)
        Me.tbOilPainting.MaximumSize = New System.Drawing.Size(250, 20)
        Me.tbOilPainting.MinimumSize = New System.Drawing.Size(50, 20)
        Me.tbOilPainting.Name = "tbOilPainting"
        Me.tbOilPainting.Properties.Alignment = DevExpress.Utils.VertAlignment.Center
        Me.tbOilPainting.Properties.AllowMouseWheel = False
        Me.tbOilPainting.Properties.AutoSize = False
        Me.tbOilPainting.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbOilPainting.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.tbOilPainting.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbOilPainting.Properties.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbOilPainting.Size = New System.Drawing.Size(50, 20)
        Me.tbOilPainting.StyleController = Me.LayoutControl1
        Me.tbOilPainting.TabIndex = 3
        '
        'txtSaturation
        '
        Me.txtSaturation.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtSaturation.Location = New System.Drawing.Point(85, 244)
        Me.txtSaturation.MinimumSize = New System.Drawing.Size(60, 20)
        Me.txtSaturation.Name = "txtSaturation"
        Me.txtSaturation.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtSaturation.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtSaturation.Properties.IsFloatValue = False
        Me.txtSaturation.Properties.MaskSettings.Set("mask", "N00")
        Me.txtSaturation.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtSaturation.Properties.MinValue = New Decimal(New Integer() {100, 0, 0, -2147483648})
        Me.txtSaturation.Size = New System.Drawing.Size(60, 20)
        Me.txtSaturation.StyleController = Me.LayoutControl1
        Me.txtSaturation.TabIndex = 6
        '
        'txtHue
        '
        Me.txtHue.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtHue.Location = New System.Drawing.Point(85, 220)
        Me.txtHue.MinimumSize = New System.Drawing.Size(60, 20)
        Me.txtHue.Name = "txtHue"
        Me.txtHue.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtHue.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtHue.Properties.IsFloatValue = False
        Me.txtHue.Properties.MaskSettings.Set("mask", "N00")
        Me.txtHue.Properties.MaxValue = New Decimal(New Integer() {180, 0, 0, 0})
        Me.txtHue.Properties.MinValue = New Decimal(New Integer() {180, 0, 0, -2147483648})
        Me.txtHue.Size = New System.Drawing.Size(60, 20)
        Me.txtHue.StyleController = Me.LayoutControl1
        Me.txtHue.TabIndex = 7
        '
        'cpShadowColor
        '
        Me.cpShadowColor.AllowDraw = False
        Me.cpShadowColor.Appearance.Options.UseBackColor = True
        Me.cpShadowColor.Location = New System.Drawing.Point(203, 82)
        Me.cpShadowColor.Name = "cpShadowColor"
        Me.cpShadowColor.SelectedColor = System.Drawing.Color.Empty
        Me.cpShadowColor.Size = New System.Drawing.Size(37, 20)
        Me.cpShadowColor.StyleController = Me.LayoutControl1
        Me.cpShadowColor.TabIndex = 8
        Me.cpShadowColor.Zoom = 4
        '
        'tbGausianBlur
        '
        Me.tbGausianBlur.EditValue = Nothing
        Me.tbGausianBlur.Location = New System.Drawing.Point(85, 329)
        Me.tbGausianBlur.MaximumSize = New System.Drawing.Size(250, 20)
        Me.tbGausianBlur.MinimumSize = New System.Drawing.Size(50, 20)
        Me.tbGausianBlur.Name = "tbGausianBlur"
        Me.tbGausianBlur.Properties.Alignment = DevExpress.Utils.VertAlignment.Center
        Me.tbGausianBlur.Properties.AllowMouseWheel = False
        Me.tbGausianBlur.Properties.AutoSize = False
        Me.tbGausianBlur.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.tbGausianBlur.Properties.LabelAppearance.Options.UseTextOptions = True
        Me.tbGausianBlur.Properties.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        Me.tbGausianBlur.Properties.TickStyle = System.Windows.Forms.TickStyle.None
        Me.tbGausianBlur.Size = New System.Drawing.Size(50, 20)
        Me.tbGausianBlur.StyleController = Me.LayoutControl1
        Me.tbGausianBlur.TabIndex = 6
        '
        'txtShadowOpacity
        '
        Me.txtShadowOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtShadowOpacity.Location = New System.Drawing.Point(63, 106)
        Me.txtShadowOpacity.Name = "txtShadowOpacity"
        Me.txtShadowOpacity.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        Me.txtShadowOpacity.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtShadowOpacity.Properties.IsFloatValue = False
        Me.txtShadowOpacity.Properties.MaskSettings.Set("mask", "N00")
        Me.txtShadowOpacity.Properties.MaxValue = New Decimal(New Integer() {100, 0, 0, 0})
        Me.txtShadowOpacity.Size = New System.Drawing.Size(50, 18)
        Me.txtShadowOpacity.StyleController = Me.LayoutControl1
        Me.txtShadowOpacity.TabIndex = 5
        '
        'LayoutControlItem28
        '
        Me.LayoutControlItem28.Control = Me.btnApplyShadow
        Me.LayoutControlItem28.Location = New System.Drawing.Point(164, 120)
        Me.LayoutControlItem28.Name = "LayoutControlItem28"
        Me.LayoutControlItem28.Size = New System.Drawing.Size(99, 26)
        Me.LayoutControlItem28.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem28.TextVisible = False
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup1, Me.LayoutControlGroup2, Me.LayoutControlGroup3})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(250, 448)
        Me.Root.TextVisible = False
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem2, Me.LayoutControlItem10, Me.LayoutControlItem1, Me.LayoutControlItem16})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 184)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(244, 108)
        Me.LayoutControlGroup1.Text = "HSL"
        Me.LayoutControlGroup1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem2
        '
        Me.EmptySpaceItem2.AllowHotTrack = False
        Me.EmptySpaceItem2.Location = New System.Drawing.Point(139, 0)
        Me.EmptySpaceItem2.Name = "EmptySpaceItem2"
        Me.EmptySpaceItem2.Size = New System.Drawing.Size(95, 72)
        Me.EmptySpaceItem2.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem10.Control = Me.txtHue
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(139, 24)
        Me.LayoutControlItem10.Text = "Hue:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem1.Control = Me.txtSaturation
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(139, 24)
        Me.LayoutControlItem1.Text = "Saturation:"
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem16
        '
        Me.LayoutControlItem16.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem16.Control = Me.txtLuminance
        Me.LayoutControlItem16.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem16.Name = "LayoutControlItem16"
        Me.LayoutControlItem16.Size = New System.Drawing.Size(139, 24)
        Me.LayoutControlItem16.Text = "Luminance:"
        Me.LayoutControlItem16.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem4, Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem13, Me.LayoutControlItem8, Me.LayoutControlItem6, Me.LayoutControlItem14, Me.EmptySpaceItem5, Me.EmptySpaceItem6, Me.LayoutControlItem2, Me.EmptySpaceItem1})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(244, 184)
        Me.LayoutControlGroup2.Text = "Shadow"
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.chkShadow
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(234, 24)
        Me.LayoutControlItem4.Text = " "
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.txtX
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(107, 22)
        Me.LayoutControlItem11.Text = "X:"
        Me.LayoutControlItem11.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(50, 13)
        Me.LayoutControlItem11.TextToControlDistance = 3
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtY
        Me.LayoutControlItem12.Location = New System.Drawing.Point(107, 24)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(127, 22)
        Me.LayoutControlItem12.Text = "Y:"
        Me.LayoutControlItem12.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(50, 13)
        Me.LayoutControlItem12.TextToControlDistance = 3
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.ceShadowColor
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(193, 24)
        Me.LayoutControlItem13.Text = "Color:"
        Me.LayoutControlItem13.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(50, 13)
        Me.LayoutControlItem13.TextToControlDistance = 3
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.Control = Me.cpShadowColor
        Me.LayoutControlItem8.Location = New System.Drawing.Point(193, 46)
        Me.LayoutControlItem8.MaxSize = New System.Drawing.Size(41, 24)
        Me.LayoutControlItem8.MinSize = New System.Drawing.Size(41, 24)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(41, 24)
        Me.LayoutControlItem8.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem6.Control = Me.txtShadowOpacity
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 70)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(107, 22)
        Me.LayoutControlItem6.Text = "Opacity:"
        Me.LayoutControlItem6.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(48, 0)
        Me.LayoutControlItem6.TextToControlDistance = 5
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem14.Control = Me.txtShadowBlur
        Me.LayoutControlItem14.Location = New System.Drawing.Point(0, 92)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(107, 22)
        Me.LayoutControlItem14.Text = "Blur:"
        Me.LayoutControlItem14.TextAlignMode = DevExpress.XtraLayout.TextAlignModeItem.CustomSize
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(48, 0)
        Me.LayoutControlItem14.TextToControlDistance = 5
        '
        'EmptySpaceItem5
        '
        Me.EmptySpaceItem5.AllowHotTrack = False
        Me.EmptySpaceItem5.Location = New System.Drawing.Point(107, 70)
        Me.EmptySpaceItem5.Name = "EmptySpaceItem5"
        Me.EmptySpaceItem5.Size = New System.Drawing.Size(127, 22)
        Me.EmptySpaceItem5.TextSize = New System.Drawing.Size(0, 0)
        '
        'EmptySpaceItem6
        '
        Me.EmptySpaceItem6.AllowHotTrack = False
        Me.EmptySpaceItem6.Location = New System.Drawing.Point(107, 92)
        Me.EmptySpaceItem6.Name = "EmptySpaceItem6"
        Me.EmptySpaceItem6.Size = New System.Drawing.Size(127, 22)
        Me.EmptySpaceItem6.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.GroupStyle = DevExpress.Utils.GroupStyle.Title
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3, Me.LayoutControlItem17, Me.LayoutControlItem18, Me.LayoutControlItem20, Me.LayoutControlItem21, Me.LayoutControlItem22, Me.LayoutControlItem23, Me.LayoutControlItem19, Me.LayoutControlItem24, Me.LayoutControlItem25, Me.LayoutControlItem26, Me.LayoutControlItem27, Me.EmptySpaceItem7})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 292)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(244, 150)
        Me.LayoutControlGroup3.Text = "Other Filters"
        Me.LayoutControlGroup3.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem3.Control = Me.txtGausianBlur
        Me.LayoutControlItem3.Location = New System.Drawing.Point(129, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem3.TextVisible = False
        '
        'LayoutControlItem17
        '
        Me.LayoutControlItem17.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem17.Control = Me.txtOilPainting
        Me.LayoutControlItem17.Location = New System.Drawing.Point(129, 26)
        Me.LayoutControlItem17.Name = "LayoutControlItem17"
        Me.LayoutControlItem17.Size = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem17.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem17.TextVisible = False
        '
        'LayoutControlItem18
        '
        Me.LayoutControlItem18.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem18.Control = Me.txtStatic
        Me.LayoutControlItem18.Location = New System.Drawing.Point(129, 52)
        Me.LayoutControlItem18.Name = "LayoutControlItem18"
        Me.LayoutControlItem18.Size = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem18.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem18.TextVisible = False
        '
        'LayoutControlItem20
        '
        Me.LayoutControlItem20.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem20.Control = Me.tbGausianBlur
        Me.LayoutControlItem20.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem20.Name = "LayoutControlItem20"
        Me.LayoutControlItem20.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem20.Text = "Gausian Blur:"
        Me.LayoutControlItem20.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem21
        '
        Me.LayoutControlItem21.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem21.Control = Me.tbOilPainting
        Me.LayoutControlItem21.Location = New System.Drawing.Point(0, 26)
        Me.LayoutControlItem21.Name = "LayoutControlItem21"
        Me.LayoutControlItem21.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem21.Text = "Oil Painting:"
        Me.LayoutControlItem21.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem22
        '
        Me.LayoutControlItem22.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem22.Control = Me.tbStatic
        Me.LayoutControlItem22.Location = New System.Drawing.Point(0, 52)
        Me.LayoutControlItem22.Name = "LayoutControlItem22"
        Me.LayoutControlItem22.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem22.Text = "Static:"
        Me.LayoutControlItem22.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem23
        '
        Me.LayoutControlItem23.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem23.Control = Me.tbBrightness
        Me.LayoutControlItem23.Location = New System.Drawing.Point(0, 78)
        Me.LayoutControlItem23.Name = "LayoutControlItem23"
        Me.LayoutControlItem23.Size = New System.Drawing.Size(129, 26)
        Me.LayoutControlItem23.Text = "Brightness:"
        Me.LayoutControlItem23.TextSize = New System.Drawing.Size(63, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem19.Control = Me.txtBrightness
        Me.LayoutControlItem19.Location = New System.Drawing.Point(129, 78)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(63, 26)
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem24
        '
        Me.LayoutControlItem24.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem24.Control = Me.btnGbApply
        Me.LayoutControlItem24.Location = New System.Drawing.Point(192, 0)
        Me.LayoutControlItem24.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem24.MinSize = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem24.Name = "LayoutControlItem24"
        Me.LayoutControlItem24.Size = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem24.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem24.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem24.TextVisible = False
        '
        'LayoutControlItem25
        '
        Me.LayoutControlItem25.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem25.Control = Me.btnOilApply
        Me.LayoutControlItem25.Location = New System.Drawing.Point(192, 26)
        Me.LayoutControlItem25.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem25.MinSize = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem25.Name = "LayoutControlItem25"
        Me.LayoutControlItem25.Size = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem25.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem25.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem25.TextVisible = False
        '
        'LayoutControlItem26
        '
        Me.LayoutControlItem26.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem26.Control = Me.btnStaticApply
        Me.LayoutControlItem26.Location = New System.Drawing.Point(192, 52)
        Me.LayoutControlItem26.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem26.MinSize = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem26.Name = "LayoutControlItem26"
        Me.LayoutControlItem26.Size = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem26.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem26.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem26.TextVisible = False
        '
        'LayoutControlItem27
        '
        Me.LayoutControlItem27.Control = Me.btnBrightApply
        Me.LayoutControlItem27.Location = New System.Drawing.Point(192, 78)
        Me.LayoutControlItem27.MaxSize = New System.Drawing.Size(42, 0)
        Me.LayoutControlItem27.MinSize = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem27.Name = "LayoutControlItem27"
        Me.LayoutControlItem27.Size = New System.Drawing.Size(42, 26)
        Me.LayoutControlItem27.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem27.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem27.TextVisible = False
        '
        'EmptySpaceItem7
        '
        Me.EmptySpaceItem7.AllowHotTrack = False
        Me.EmptySpaceItem7.Location = New System.Drawing.Point(0, 104)
        Me.EmptySpaceItem7.Name = "EmptySpaceItem7"
        Me.EmptySpaceItem7.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem7.TextSize = New System.Drawing.Size(0, 0)
        '
        'chkInnerShadow
        '
        Me.chkInnerShadow.Location = New System.Drawing.Point(10, 160)
        Me.chkInnerShadow.Name = "chkInnerShadow"
        Me.chkInnerShadow.Properties.Caption = "Inner Shadow"
        Me.chkInnerShadow.Size = New System.Drawing.Size(230, 20)
        Me.chkInnerShadow.StyleController = Me.LayoutControl1
        Me.chkInnerShadow.TabIndex = 14
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.chkInnerShadow
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 124)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(234, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        Me.LayoutControlItem2.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 114)
        Me.EmptySpaceItem1.MaxSize = New System.Drawing.Size(0, 10)
        Me.EmptySpaceItem1.MinSize = New System.Drawing.Size(10, 10)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(234, 10)
        Me.EmptySpaceItem1.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.EmptySpaceItem1.Visibility = DevExpress.XtraLayout.Utils.LayoutVisibility.Never
        '
        'ucFiltersProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 150)
        Me.Name = "ucFiltersProperties"
        Me.Size = New System.Drawing.Size(250, 448)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtBrightness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtStatic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOilPainting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtGausianBlur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBrightness.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbBrightness, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtLuminance.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStatic.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbStatic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShadowBlur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceShadowColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtY.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtX.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkShadow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbOilPainting.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbOilPainting, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtSaturation.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHue.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGausianBlur.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tbGausianBlur, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtShadowOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem28, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem16, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem17, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem18, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem20, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem21, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem22, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem23, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem24, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem25, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem26, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem27, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkInnerShadow.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents txtSaturation As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtHue As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents cpShadowColor As FENTEDOR.BaseTools.ColorPicker
    Friend WithEvents txtShadowOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents chkShadow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents txtBrightness As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtStatic As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtOilPainting As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtGausianBlur As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tbBrightness As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents txtLuminance As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tbStatic As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents txtShadowBlur As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents ceShadowColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents txtY As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtX As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents tbOilPainting As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents tbGausianBlur As DevExpress.XtraEditors.TrackBarControl
    Friend WithEvents LayoutControlItem16 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem17 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem18 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem20 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem21 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem22 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem23 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnGbApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnApplyShadow As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnBrightApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnStaticApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnOilApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents LayoutControlItem28 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem24 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem25 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem26 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem27 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem5 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem6 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents EmptySpaceItem7 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents chkInnerShadow As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem

End Class
