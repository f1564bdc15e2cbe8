<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmResizeImage
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnOK = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCancel = New DevExpress.XtraEditors.SimpleButton()
        Me.txtH = New DevExpress.XtraEditors.TextEdit()
        Me.txtW = New DevExpress.XtraEditors.TextEdit()
        Me.cbOutput = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtUnitHeight = New DevExpress.XtraEditors.SpinEdit()
        Me.txtUnitWidth = New DevExpress.XtraEditors.SpinEdit()
        Me.chkRatio = New DevExpress.XtraEditors.CheckEdit()
        Me.cbUnit = New DevExpress.XtraEditors.ComboBoxEdit()
        Me.txtHeight = New DevExpress.XtraEditors.TextEdit()
        Me.txtWidth = New DevExpress.XtraEditors.TextEdit()
        Me.txtBaseUnit = New DevExpress.XtraEditors.TextEdit()
        Me.ceColor = New DevExpress.XtraEditors.ColorPickEdit()
        Me.rbNewImage = New DevExpress.XtraEditors.CheckEdit()
        Me.rbCurImage = New DevExpress.XtraEditors.CheckEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup1 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup2 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem6 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem5 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem3 = New DevExpress.XtraLayout.EmptySpaceItem()
        Me.LayoutControlGroup4 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem7 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem8 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem9 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlGroup5 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem11 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem12 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem13 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem14 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem15 = New DevExpress.XtraLayout.LayoutControlItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtH.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtW.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbOutput.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtUnitWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRatio.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.cbUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtHeight.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtWidth.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtBaseUnit.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbNewImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.rbCurImage.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.Controls.Add(Me.btnOK)
        Me.LayoutControl1.Controls.Add(Me.btnCancel)
        Me.LayoutControl1.Controls.Add(Me.txtH)
        Me.LayoutControl1.Controls.Add(Me.txtW)
        Me.LayoutControl1.Controls.Add(Me.cbOutput)
        Me.LayoutControl1.Controls.Add(Me.txtUnitHeight)
        Me.LayoutControl1.Controls.Add(Me.txtUnitWidth)
        Me.LayoutControl1.Controls.Add(Me.chkRatio)
        Me.LayoutControl1.Controls.Add(Me.cbUnit)
        Me.LayoutControl1.Controls.Add(Me.txtHeight)
        Me.LayoutControl1.Controls.Add(Me.txtWidth)
        Me.LayoutControl1.Controls.Add(Me.txtBaseUnit)
        Me.LayoutControl1.Controls.Add(Me.ceColor)
        Me.LayoutControl1.Controls.Add(Me.rbNewImage)
        Me.LayoutControl1.Controls.Add(Me.rbCurImage)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(548, 357)
        Me.LayoutControl1.TabIndex = 0
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnOK
        '
        Me.btnOK.Location = New System.Drawing.Point(374, 323)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(79, 22)
        Me.btnOK.StyleController = Me.LayoutControl1
        Me.btnOK.TabIndex = 18
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.Location = New System.Drawing.Point(457, 323)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(79, 22)
        Me.btnCancel.StyleController = Me.LayoutControl1
        Me.btnCancel.TabIndex = 17
        Me.btnCancel.Text = "Cancel"
        '
        'txtH
        '
        Me.txtH.Enabled = False
        Me.txtH.Location = New System.Drawing.Point(427, 225)
        Me.txtH.Name = "txtH"
        Me.txtH.Size = New System.Drawing.Size(103, 20)
        Me.txtH.StyleController = Me.LayoutControl1
        Me.txtH.TabIndex = 16
        '
        'txtW
        '
        Me.txtW.Enabled = False
        Me.txtW.Location = New System.Drawing.Point(427, 201)
        Me.txtW.Name = "txtW"
        Me.txtW.Size = New System.Drawing.Size(103, 20)
        Me.txtW.StyleController = Me.LayoutControl1
        Me.txtW.TabIndex = 15
        '
        'cbOutput
        '
        Me.cbOutput.Location = New System.Drawing.Point(427, 177)
        Me.cbOutput.Name = "cbOutput"
        Me.cbOutput.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbOutput.Properties.Items.AddRange(New Object() {"px", "in", "cm", "mm"})
        Me.cbOutput.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbOutput.Size = New System.Drawing.Size(103, 20)
        Me.cbOutput.StyleController = Me.LayoutControl1
        Me.cbOutput.TabIndex = 14
        '
        'txtUnitHeight
        '
        Me.txtUnitHeight.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUnitHeight.Location = New System.Drawing.Point(204, 225)
        Me.txtUnitHeight.Name = "txtUnitHeight"
        Me.txtUnitHeight.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUnitHeight.Size = New System.Drawing.Size(160, 20)
        Me.txtUnitHeight.StyleController = Me.LayoutControl1
        Me.txtUnitHeight.TabIndex = 13
        '
        'txtUnitWidth
        '
        Me.txtUnitWidth.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtUnitWidth.Location = New System.Drawing.Point(204, 201)
        Me.txtUnitWidth.Name = "txtUnitWidth"
        Me.txtUnitWidth.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.txtUnitWidth.Size = New System.Drawing.Size(160, 20)
        Me.txtUnitWidth.StyleController = Me.LayoutControl1
        Me.txtUnitWidth.TabIndex = 12
        '
        'chkRatio
        '
        Me.chkRatio.Location = New System.Drawing.Point(274, 177)
        Me.chkRatio.Name = "chkRatio"
        Me.chkRatio.Properties.Caption = "Keep Ratio"
        Me.chkRatio.Size = New System.Drawing.Size(90, 20)
        Me.chkRatio.StyleController = Me.LayoutControl1
        Me.chkRatio.TabIndex = 11
        '
        'cbUnit
        '
        Me.cbUnit.Location = New System.Drawing.Point(204, 177)
        Me.cbUnit.Name = "cbUnit"
        Me.cbUnit.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        Me.cbUnit.Properties.Items.AddRange(New Object() {"px", "in", "cm", "mm"})
        Me.cbUnit.Properties.TextEditStyle = DevExpress.XtraEditors.Controls.TextEditStyles.DisableTextEditor
        Me.cbUnit.Size = New System.Drawing.Size(66, 20)
        Me.cbUnit.StyleController = Me.LayoutControl1
        Me.cbUnit.TabIndex = 10
        '
        'txtHeight
        '
        Me.txtHeight.Enabled = False
        Me.txtHeight.Location = New System.Drawing.Point(65, 225)
        Me.txtHeight.Name = "txtHeight"
        Me.txtHeight.Size = New System.Drawing.Size(76, 20)
        Me.txtHeight.StyleController = Me.LayoutControl1
        Me.txtHeight.TabIndex = 9
        '
        'txtWidth
        '
        Me.txtWidth.Enabled = False
        Me.txtWidth.Location = New System.Drawing.Point(65, 201)
        Me.txtWidth.Name = "txtWidth"
        Me.txtWidth.Size = New System.Drawing.Size(76, 20)
        Me.txtWidth.StyleController = Me.LayoutControl1
        Me.txtWidth.TabIndex = 8
        '
        'txtBaseUnit
        '
        Me.txtBaseUnit.Enabled = False
        Me.txtBaseUnit.Location = New System.Drawing.Point(65, 177)
        Me.txtBaseUnit.Name = "txtBaseUnit"
        Me.txtBaseUnit.Size = New System.Drawing.Size(76, 20)
        Me.txtBaseUnit.StyleController = Me.LayoutControl1
        Me.txtBaseUnit.TabIndex = 7
        '
        'ceColor
        '
        Me.ceColor.EditValue = System.Drawing.Color.Empty
        Me.ceColor.Location = New System.Drawing.Point(65, 120)
        Me.ceColor.Name = "ceColor"
        Me.ceColor.Properties.AutomaticColor = System.Drawing.Color.Black
        Me.ceColor.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo), New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "Transparent", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.ceColor.Size = New System.Drawing.Size(465, 20)
        Me.ceColor.StyleController = Me.LayoutControl1
        Me.ceColor.TabIndex = 6
        '
        'rbNewImage
        '
        Me.rbNewImage.Location = New System.Drawing.Point(18, 63)
        Me.rbNewImage.Name = "rbNewImage"
        Me.rbNewImage.Properties.Caption = "Create an Empty Image File"
        Me.rbNewImage.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Radio
        Me.rbNewImage.Properties.RadioGroupIndex = 0
        Me.rbNewImage.Size = New System.Drawing.Size(512, 20)
        Me.rbNewImage.StyleController = Me.LayoutControl1
        Me.rbNewImage.TabIndex = 5
        Me.rbNewImage.TabStop = False
        '
        'rbCurImage
        '
        Me.rbCurImage.Location = New System.Drawing.Point(18, 39)
        Me.rbCurImage.Name = "rbCurImage"
        Me.rbCurImage.Properties.Caption = "Resize Current Background Image"
        Me.rbCurImage.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.Radio
        Me.rbCurImage.Properties.RadioGroupIndex = 0
        Me.rbCurImage.Size = New System.Drawing.Size(512, 20)
        Me.rbCurImage.StyleController = Me.LayoutControl1
        Me.rbCurImage.TabIndex = 4
        Me.rbCurImage.TabStop = False
        '
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.EmptySpaceItem1, Me.LayoutControlGroup1, Me.LayoutControlGroup2, Me.LayoutControlGroup3, Me.EmptySpaceItem3, Me.LayoutControlGroup4, Me.LayoutControlGroup5, Me.LayoutControlItem14, Me.LayoutControlItem15})
        Me.Root.Name = "Root"
        Me.Root.Size = New System.Drawing.Size(548, 357)
        Me.Root.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 311)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(362, 26)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup1
        '
        Me.LayoutControlGroup1.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem1, Me.LayoutControlItem2})
        Me.LayoutControlGroup1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlGroup1.Name = "LayoutControlGroup1"
        Me.LayoutControlGroup1.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup1.Size = New System.Drawing.Size(528, 81)
        Me.LayoutControlGroup1.Text = "Resize Mode"
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.rbCurImage
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.rbNewImage
        Me.LayoutControlItem2.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlGroup2
        '
        Me.LayoutControlGroup2.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem3})
        Me.LayoutControlGroup2.Location = New System.Drawing.Point(0, 81)
        Me.LayoutControlGroup2.Name = "LayoutControlGroup2"
        Me.LayoutControlGroup2.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup2.Size = New System.Drawing.Size(528, 57)
        Me.LayoutControlGroup2.Text = "Back Color"
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.ceColor
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(516, 24)
        Me.LayoutControlItem3.Text = "Color:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem6, Me.LayoutControlItem5, Me.LayoutControlItem4})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 138)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(139, 105)
        Me.LayoutControlGroup3.Text = "Current Size (px)"
        '
        'LayoutControlItem6
        '
        Me.LayoutControlItem6.Control = Me.txtHeight
        Me.LayoutControlItem6.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem6.Name = "LayoutControlItem6"
        Me.LayoutControlItem6.Size = New System.Drawing.Size(127, 24)
        Me.LayoutControlItem6.Text = "Height:"
        Me.LayoutControlItem6.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem5
        '
        Me.LayoutControlItem5.Control = Me.txtWidth
        Me.LayoutControlItem5.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem5.Name = "LayoutControlItem5"
        Me.LayoutControlItem5.Size = New System.Drawing.Size(127, 24)
        Me.LayoutControlItem5.Text = "Width:"
        Me.LayoutControlItem5.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.txtBaseUnit
        Me.LayoutControlItem4.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(127, 24)
        Me.LayoutControlItem4.Text = "Unit:"
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(35, 13)
        '
        'EmptySpaceItem3
        '
        Me.EmptySpaceItem3.AllowHotTrack = False
        Me.EmptySpaceItem3.Location = New System.Drawing.Point(0, 243)
        Me.EmptySpaceItem3.Name = "EmptySpaceItem3"
        Me.EmptySpaceItem3.Size = New System.Drawing.Size(528, 68)
        Me.EmptySpaceItem3.TextSize = New System.Drawing.Size(0, 0)
        '
        'LayoutControlGroup4
        '
        Me.LayoutControlGroup4.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem7, Me.LayoutControlItem8, Me.LayoutControlItem9, Me.LayoutControlItem10})
        Me.LayoutControlGroup4.Location = New System.Drawing.Point(139, 138)
        Me.LayoutControlGroup4.Name = "LayoutControlGroup4"
        Me.LayoutControlGroup4.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup4.Size = New System.Drawing.Size(223, 105)
        Me.LayoutControlGroup4.Text = "New Size"
        '
        'LayoutControlItem7
        '
        Me.LayoutControlItem7.Control = Me.cbUnit
        Me.LayoutControlItem7.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem7.Name = "LayoutControlItem7"
        Me.LayoutControlItem7.Size = New System.Drawing.Size(117, 24)
        Me.LayoutControlItem7.Text = "Unit:"
        Me.LayoutControlItem7.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem8
        '
        Me.LayoutControlItem8.ContentVertAlignment = DevExpress.Utils.VertAlignment.Center
        Me.LayoutControlItem8.Control = Me.chkRatio
        Me.LayoutControlItem8.Location = New System.Drawing.Point(117, 0)
        Me.LayoutControlItem8.Name = "LayoutControlItem8"
        Me.LayoutControlItem8.Size = New System.Drawing.Size(94, 24)
        Me.LayoutControlItem8.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem8.TextVisible = False
        '
        'LayoutControlItem9
        '
        Me.LayoutControlItem9.Control = Me.txtUnitWidth
        Me.LayoutControlItem9.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem9.Name = "LayoutControlItem9"
        Me.LayoutControlItem9.Size = New System.Drawing.Size(211, 24)
        Me.LayoutControlItem9.Text = "Width:"
        Me.LayoutControlItem9.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtUnitHeight
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(211, 24)
        Me.LayoutControlItem10.Text = "Height:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlGroup5
        '
        Me.LayoutControlGroup5.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem11, Me.LayoutControlItem12, Me.LayoutControlItem13})
        Me.LayoutControlGroup5.Location = New System.Drawing.Point(362, 138)
        Me.LayoutControlGroup5.Name = "LayoutControlGroup5"
        Me.LayoutControlGroup5.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup5.Size = New System.Drawing.Size(166, 105)
        Me.LayoutControlGroup5.Text = "Dimentions"
        '
        'LayoutControlItem11
        '
        Me.LayoutControlItem11.Control = Me.cbOutput
        Me.LayoutControlItem11.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem11.Name = "LayoutControlItem11"
        Me.LayoutControlItem11.Size = New System.Drawing.Size(154, 24)
        Me.LayoutControlItem11.Text = "Unit:"
        Me.LayoutControlItem11.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem12
        '
        Me.LayoutControlItem12.Control = Me.txtW
        Me.LayoutControlItem12.Location = New System.Drawing.Point(0, 24)
        Me.LayoutControlItem12.Name = "LayoutControlItem12"
        Me.LayoutControlItem12.Size = New System.Drawing.Size(154, 24)
        Me.LayoutControlItem12.Text = "Width:"
        Me.LayoutControlItem12.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem13
        '
        Me.LayoutControlItem13.Control = Me.txtH
        Me.LayoutControlItem13.Location = New System.Drawing.Point(0, 48)
        Me.LayoutControlItem13.Name = "LayoutControlItem13"
        Me.LayoutControlItem13.Size = New System.Drawing.Size(154, 24)
        Me.LayoutControlItem13.Text = "Height:"
        Me.LayoutControlItem13.TextSize = New System.Drawing.Size(35, 13)
        '
        'LayoutControlItem14
        '
        Me.LayoutControlItem14.Control = Me.btnCancel
        Me.LayoutControlItem14.Location = New System.Drawing.Point(445, 311)
        Me.LayoutControlItem14.Name = "LayoutControlItem14"
        Me.LayoutControlItem14.Size = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem14.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem14.TextVisible = False
        '
        'LayoutControlItem15
        '
        Me.LayoutControlItem15.Control = Me.btnOK
        Me.LayoutControlItem15.Location = New System.Drawing.Point(362, 311)
        Me.LayoutControlItem15.Name = "LayoutControlItem15"
        Me.LayoutControlItem15.Size = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem15.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem15.TextVisible = False
        '
        'frmResizeImage
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(548, 357)
        Me.Controls.Add(Me.LayoutControl1)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmResizeImage"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Resize Image"
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtH.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtW.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbOutput.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtUnitWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRatio.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.cbUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtHeight.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtWidth.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtBaseUnit.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbNewImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.rbCurImage.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem8, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem11, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem12, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem13, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem14, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem15, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents rbNewImage As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents rbCurImage As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup1 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtH As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtW As DevExpress.XtraEditors.TextEdit
    Friend WithEvents cbOutput As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtUnitHeight As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents txtUnitWidth As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents chkRatio As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents cbUnit As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents txtHeight As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtWidth As DevExpress.XtraEditors.TextEdit
    Friend WithEvents txtBaseUnit As DevExpress.XtraEditors.TextEdit
    Friend WithEvents ceColor As DevExpress.XtraEditors.ColorPickEdit
    Friend WithEvents LayoutControlGroup2 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem6 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem5 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem3 As DevExpress.XtraLayout.EmptySpaceItem
    Friend WithEvents LayoutControlGroup4 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem7 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem8 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem9 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlGroup5 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem11 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem12 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem13 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem14 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem15 As DevExpress.XtraLayout.LayoutControlItem
End Class
