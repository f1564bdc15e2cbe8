<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ucRichTextProperties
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
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ucRichTextProperties))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
        Me.btnReset = New DevExpress.XtraEditors.SimpleButton()
        Me.btnApply = New DevExpress.XtraEditors.SimpleButton()
        Me.txtText = New DevExpress.XtraRichEdit.RichEditControl()
        Me.txtMargin = New FENTEDOR.BaseTools.PaddingEditor()
        Me.chkRtl = New DevExpress.XtraEditors.CheckEdit()
        Me.txtOpacity = New DevExpress.XtraEditors.SpinEdit()
        Me.Root = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlGroup3 = New DevExpress.XtraLayout.LayoutControlGroup()
        Me.LayoutControlItem10 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem19 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.LayoutControlItem4 = New DevExpress.XtraLayout.LayoutControlItem()
        Me.EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LayoutControl1.SuspendLayout()
        CType(Me.txtMargin.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.chkRtl.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LayoutControl1
        '
        Me.LayoutControl1.AllowCustomization = False
        Me.LayoutControl1.AutoSize = True
        Me.LayoutControl1.Controls.Add(Me.btnReset)
        Me.LayoutControl1.Controls.Add(Me.btnApply)
        Me.LayoutControl1.Controls.Add(Me.txtText)
        Me.LayoutControl1.Controls.Add(Me.txtMargin)
        Me.LayoutControl1.Controls.Add(Me.chkRtl)
        Me.LayoutControl1.Controls.Add(Me.txtOpacity)
        Me.LayoutControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.LayoutControl1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControl1.Margin = New System.Windows.Forms.Padding(0)
        Me.LayoutControl1.MinimumSize = New System.Drawing.Size(250, 300)
        Me.LayoutControl1.Name = "LayoutControl1"
        Me.LayoutControl1.Root = Me.Root
        Me.LayoutControl1.Size = New System.Drawing.Size(250, 300)
        Me.LayoutControl1.TabIndex = 3
        Me.LayoutControl1.Text = "LayoutControl1"
        '
        'btnReset
        '
        Me.btnReset.Location = New System.Drawing.Point(62, 169)
        Me.btnReset.Name = "btnReset"
        Me.btnReset.Size = New System.Drawing.Size(100, 22)
        Me.btnReset.StyleController = Me.LayoutControl1
        Me.btnReset.TabIndex = 17
        Me.btnReset.Text = "Reset Changes"
        '
        'btnApply
        '
        Me.btnApply.Location = New System.Drawing.Point(166, 169)
        Me.btnApply.Name = "btnApply"
        Me.btnApply.Size = New System.Drawing.Size(79, 22)
        Me.btnApply.StyleController = Me.LayoutControl1
        Me.btnApply.TabIndex = 16
        Me.btnApply.Text = "Apply"
        '
        'txtText
        '
        Me.txtText.ActiveViewType = DevExpress.XtraRichEdit.RichEditViewType.Simple
        Me.txtText.LayoutUnit = DevExpress.XtraRichEdit.DocumentLayoutUnit.Pixel
        Me.txtText.Location = New System.Drawing.Point(5, 5)
        Me.txtText.MinimumSize = New System.Drawing.Size(0, 150)
        Me.txtText.Name = "txtText"
        Me.txtText.Options.DocumentSaveOptions.CurrentFormat = DevExpress.XtraRichEdit.DocumentFormat.PlainText
        Me.txtText.Size = New System.Drawing.Size(240, 160)
        Me.txtText.TabIndex = 0
        Me.txtText.Views.SimpleView.BackColor = System.Drawing.Color.Gainsboro
        '
        'txtMargin
        '
        Me.txtMargin.EditValue = "{Left=3,Top=3,Right=3,Bottom=3}"
        Me.txtMargin.Location = New System.Drawing.Point(63, 272)
        Me.txtMargin.Name = "txtMargin"
        Me.txtMargin.ObjectPadding = New System.Windows.Forms.Padding(3)
        Me.txtMargin.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        EditorButtonImageOptions1.SvgImageSize = New System.Drawing.Size(16, 16)
        Me.txtMargin.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.Default)})
        Me.txtMargin.Properties.PopupFormMinSize = New System.Drawing.Size(260, 250)
        Me.txtMargin.Properties.PopupFormSize = New System.Drawing.Size(260, 250)
        Me.txtMargin.Properties.PopupSizeable = False
        Me.txtMargin.Properties.ShowPopupCloseButton = False
        Me.txtMargin.Size = New System.Drawing.Size(177, 18)
        Me.txtMargin.StyleController = Me.LayoutControl1
        Me.txtMargin.TabIndex = 3
        '
        'chkRtl
        '
        Me.chkRtl.Location = New System.Drawing.Point(10, 248)
        Me.chkRtl.Name = "chkRtl"
        Me.chkRtl.Properties.Caption = "Is Right to Left"
        Me.chkRtl.Size = New System.Drawing.Size(230, 20)
        Me.chkRtl.StyleController = Me.LayoutControl1
        Me.chkRtl.TabIndex = 15
        '
        'txtOpacity
        '
        Me.txtOpacity.EditValue = New Decimal(New Integer() {0, 0, 0, 0})
        Me.txtOpacity.Location = New System.Drawing.Point(63, 226)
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
        'Root
        '
        Me.Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.[True]
        Me.Root.GroupBordersVisible = False
        Me.Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlGroup3, Me.LayoutControlItem1, Me.LayoutControlItem2, Me.LayoutControlItem4, Me.EmptySpaceItem1})
        Me.Root.Name = "Root"
        Me.Root.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.Root.Size = New System.Drawing.Size(250, 300)
        Me.Root.TextVisible = False
        '
        'LayoutControlGroup3
        '
        Me.LayoutControlGroup3.GroupStyle = DevExpress.Utils.GroupStyle.Light
        Me.LayoutControlGroup3.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {Me.LayoutControlItem10, Me.LayoutControlItem19, Me.LayoutControlItem3})
        Me.LayoutControlGroup3.Location = New System.Drawing.Point(0, 190)
        Me.LayoutControlGroup3.Name = "LayoutControlGroup3"
        Me.LayoutControlGroup3.Padding = New DevExpress.XtraLayout.Utils.Padding(3, 3, 3, 3)
        Me.LayoutControlGroup3.Size = New System.Drawing.Size(244, 104)
        Me.LayoutControlGroup3.Text = "Text Options"
        '
        'LayoutControlItem10
        '
        Me.LayoutControlItem10.Control = Me.txtOpacity
        Me.LayoutControlItem10.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem10.Name = "LayoutControlItem10"
        Me.LayoutControlItem10.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem10.Text = "Opacity:"
        Me.LayoutControlItem10.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem19
        '
        Me.LayoutControlItem19.Control = Me.chkRtl
        Me.LayoutControlItem19.Location = New System.Drawing.Point(0, 22)
        Me.LayoutControlItem19.Name = "LayoutControlItem19"
        Me.LayoutControlItem19.Size = New System.Drawing.Size(234, 24)
        Me.LayoutControlItem19.Text = " "
        Me.LayoutControlItem19.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem19.TextVisible = False
        '
        'LayoutControlItem3
        '
        Me.LayoutControlItem3.Control = Me.txtMargin
        Me.LayoutControlItem3.Location = New System.Drawing.Point(0, 46)
        Me.LayoutControlItem3.Name = "LayoutControlItem3"
        Me.LayoutControlItem3.Size = New System.Drawing.Size(234, 22)
        Me.LayoutControlItem3.Text = "Margin:"
        Me.LayoutControlItem3.TextSize = New System.Drawing.Size(41, 13)
        '
        'LayoutControlItem1
        '
        Me.LayoutControlItem1.Control = Me.txtText
        Me.LayoutControlItem1.Location = New System.Drawing.Point(0, 0)
        Me.LayoutControlItem1.Name = "LayoutControlItem1"
        Me.LayoutControlItem1.Size = New System.Drawing.Size(244, 164)
        Me.LayoutControlItem1.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem1.TextVisible = False
        '
        'LayoutControlItem2
        '
        Me.LayoutControlItem2.Control = Me.btnApply
        Me.LayoutControlItem2.Location = New System.Drawing.Point(161, 164)
        Me.LayoutControlItem2.MaxSize = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem2.MinSize = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem2.Name = "LayoutControlItem2"
        Me.LayoutControlItem2.Size = New System.Drawing.Size(83, 26)
        Me.LayoutControlItem2.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem2.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem2.TextVisible = False
        '
        'LayoutControlItem4
        '
        Me.LayoutControlItem4.Control = Me.btnReset
        Me.LayoutControlItem4.Location = New System.Drawing.Point(57, 164)
        Me.LayoutControlItem4.MaxSize = New System.Drawing.Size(104, 26)
        Me.LayoutControlItem4.MinSize = New System.Drawing.Size(104, 26)
        Me.LayoutControlItem4.Name = "LayoutControlItem4"
        Me.LayoutControlItem4.Size = New System.Drawing.Size(104, 26)
        Me.LayoutControlItem4.SizeConstraintsType = DevExpress.XtraLayout.SizeConstraintsType.Custom
        Me.LayoutControlItem4.TextSize = New System.Drawing.Size(0, 0)
        Me.LayoutControlItem4.TextVisible = False
        '
        'EmptySpaceItem1
        '
        Me.EmptySpaceItem1.AllowHotTrack = False
        Me.EmptySpaceItem1.Location = New System.Drawing.Point(0, 164)
        Me.EmptySpaceItem1.Name = "EmptySpaceItem1"
        Me.EmptySpaceItem1.Size = New System.Drawing.Size(57, 26)
        Me.EmptySpaceItem1.TextSize = New System.Drawing.Size(0, 0)
        '
        'ucRichTextProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.LayoutControl1)
        Me.MinimumSize = New System.Drawing.Size(250, 200)
        Me.Name = "ucRichTextProperties"
        Me.Size = New System.Drawing.Size(250, 300)
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.txtMargin.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkRtl.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.txtOpacity.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlGroup3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem10, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem19, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
    Friend WithEvents btnReset As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnApply As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents txtText As DevExpress.XtraRichEdit.RichEditControl
    Friend WithEvents txtMargin As FENTEDOR.BaseTools.PaddingEditor
    Friend WithEvents chkRtl As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents txtOpacity As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlGroup3 As DevExpress.XtraLayout.LayoutControlGroup
    Friend WithEvents LayoutControlItem10 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem19 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents LayoutControlItem4 As DevExpress.XtraLayout.LayoutControlItem
    Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
End Class
