<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmChangeTitle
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
    LayoutControl1 = New DevExpress.XtraLayout.LayoutControl()
    btnOK = New DevExpress.XtraEditors.SimpleButton()
    btnCancel = New DevExpress.XtraEditors.SimpleButton()
    txtName = New DevExpress.XtraEditors.TextEdit()
    Root = New DevExpress.XtraLayout.LayoutControlGroup()
    LayoutControlItem1 = New DevExpress.XtraLayout.LayoutControlItem()
    EmptySpaceItem1 = New DevExpress.XtraLayout.EmptySpaceItem()
    EmptySpaceItem2 = New DevExpress.XtraLayout.EmptySpaceItem()
    LayoutControlItem2 = New DevExpress.XtraLayout.LayoutControlItem()
    LayoutControlItem3 = New DevExpress.XtraLayout.LayoutControlItem()
    CType(LayoutControl1, System.ComponentModel.ISupportInitialize).BeginInit()
    LayoutControl1.SuspendLayout()
    CType(txtName.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Root, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LayoutControlItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(EmptySpaceItem1, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(EmptySpaceItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(LayoutControlItem3, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    ' 
    ' LayoutControl1
    ' 
    LayoutControl1.AllowCustomization = False
    LayoutControl1.Controls.Add(btnOK)
    LayoutControl1.Controls.Add(btnCancel)
    LayoutControl1.Controls.Add(txtName)
    LayoutControl1.Dock = DockStyle.Fill
    LayoutControl1.Location = New Point(0, 0)
    LayoutControl1.Name = "LayoutControl1"
    LayoutControl1.Root = Root
    LayoutControl1.Size = New Size(398, 115)
    LayoutControl1.TabIndex = 0
    LayoutControl1.Text = "LayoutControl1"
    ' 
    ' btnOK
    ' 
    btnOK.Location = New Point(224, 81)
    btnOK.Name = "btnOK"
    btnOK.Size = New Size(79, 22)
    btnOK.StyleController = LayoutControl1
    btnOK.TabIndex = 6
    btnOK.Text = "OK"
    ' 
    ' btnCancel
    ' 
    btnCancel.Location = New Point(307, 81)
    btnCancel.Name = "btnCancel"
    btnCancel.Size = New Size(79, 22)
    btnCancel.StyleController = LayoutControl1
    btnCancel.TabIndex = 5
    btnCancel.Text = "Cancel"
    ' 
    ' txtName
    ' 
    txtName.Location = New Point(12, 28)
    txtName.Name = "txtName"
    txtName.Size = New Size(374, 20)
    txtName.StyleController = LayoutControl1
    txtName.TabIndex = 4
    ' 
    ' Root
    ' 
    Root.EnableIndentsWithoutBorders = DevExpress.Utils.DefaultBoolean.True
    Root.GroupBordersVisible = False
    Root.Items.AddRange(New DevExpress.XtraLayout.BaseLayoutItem() {LayoutControlItem1, EmptySpaceItem1, EmptySpaceItem2, LayoutControlItem2, LayoutControlItem3})
    Root.Name = "Root"
    Root.Size = New Size(398, 115)
    Root.TextVisible = False
    ' 
    ' LayoutControlItem1
    ' 
    LayoutControlItem1.Control = txtName
    LayoutControlItem1.Location = New Point(0, 0)
    LayoutControlItem1.Name = "LayoutControlItem1"
    LayoutControlItem1.Size = New Size(378, 40)
    LayoutControlItem1.Text = "Layer Name:"
    LayoutControlItem1.TextLocation = DevExpress.Utils.Locations.Top
    LayoutControlItem1.TextSize = New Size(61, 13)
    ' 
    ' EmptySpaceItem1
    ' 
    EmptySpaceItem1.AllowHotTrack = False
    EmptySpaceItem1.Location = New Point(0, 69)
    EmptySpaceItem1.Name = "EmptySpaceItem1"
    EmptySpaceItem1.Size = New Size(212, 26)
    EmptySpaceItem1.TextSize = New Size(0, 0)
    ' 
    ' EmptySpaceItem2
    ' 
    EmptySpaceItem2.AllowHotTrack = False
    EmptySpaceItem2.Location = New Point(0, 40)
    EmptySpaceItem2.Name = "EmptySpaceItem2"
    EmptySpaceItem2.Size = New Size(378, 29)
    EmptySpaceItem2.TextSize = New Size(0, 0)
    ' 
    ' LayoutControlItem2
    ' 
    LayoutControlItem2.Control = btnCancel
    LayoutControlItem2.Location = New Point(295, 69)
    LayoutControlItem2.Name = "LayoutControlItem2"
    LayoutControlItem2.Size = New Size(83, 26)
    LayoutControlItem2.TextSize = New Size(0, 0)
    LayoutControlItem2.TextVisible = False
    ' 
    ' LayoutControlItem3
    ' 
    LayoutControlItem3.Control = btnOK
    LayoutControlItem3.Location = New Point(212, 69)
    LayoutControlItem3.Name = "LayoutControlItem3"
    LayoutControlItem3.Size = New Size(83, 26)
    LayoutControlItem3.TextSize = New Size(0, 0)
    LayoutControlItem3.TextVisible = False
    ' 
    ' frmChangeTitle
    ' 
    AutoScaleDimensions = New SizeF(6F, 13F)
    AutoScaleMode = AutoScaleMode.Font
    ClientSize = New Size(398, 115)
    Controls.Add(LayoutControl1)
    MaximizeBox = False
    MinimizeBox = False
    Name = "frmChangeTitle"
    StartPosition = FormStartPosition.CenterScreen
    Text = "Rename Layer"
    CType(LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
    LayoutControl1.ResumeLayout(False)
    CType(txtName.Properties, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Root, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
    CType(EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LayoutControlItem2, System.ComponentModel.ISupportInitialize).EndInit()
    CType(LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)

  End Sub

  Friend WithEvents LayoutControl1 As DevExpress.XtraLayout.LayoutControl
  Friend WithEvents btnOK As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents btnCancel As DevExpress.XtraEditors.SimpleButton
  Friend WithEvents txtName As DevExpress.XtraEditors.TextEdit
  Friend WithEvents Root As DevExpress.XtraLayout.LayoutControlGroup
  Friend WithEvents LayoutControlItem1 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents EmptySpaceItem1 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents EmptySpaceItem2 As DevExpress.XtraLayout.EmptySpaceItem
  Friend WithEvents LayoutControlItem2 As DevExpress.XtraLayout.LayoutControlItem
  Friend WithEvents LayoutControlItem3 As DevExpress.XtraLayout.LayoutControlItem
End Class
