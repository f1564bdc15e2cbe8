<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ColorBox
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
Dim HSL1 As FENTEDOR.ColorPicker.HSL = New FENTEDOR.ColorPicker.HSL()
Dim HSL2 As FENTEDOR.ColorPicker.HSL = New FENTEDOR.ColorPicker.HSL()
Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
Me.CheckEdit1 = New DevExpress.XtraEditors.CheckEdit()
Me.CheckEdit2 = New DevExpress.XtraEditors.CheckEdit()
Me.CheckEdit3 = New DevExpress.XtraEditors.CheckEdit()
Me.CheckEdit4 = New DevExpress.XtraEditors.CheckEdit()
Me.CheckEdit5 = New DevExpress.XtraEditors.CheckEdit()
Me.CheckEdit6 = New DevExpress.XtraEditors.CheckEdit()
Me.Panel1 = New FENTEDOR.ColorPicker.ColorBox()
Me.Panel2 = New FENTEDOR.ColorPicker.VerticalColorSlider()
Me.TableLayoutPanel1.SuspendLayout()
CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
Me.SuspendLayout()
'
'TableLayoutPanel1
'
Me.TableLayoutPanel1.ColumnCount = 3
Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 33.0!))
Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 38.0!))
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit1, 2, 0)
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit2, 2, 1)
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit3, 2, 2)
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit4, 2, 3)
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit5, 2, 4)
Me.TableLayoutPanel1.Controls.Add(Me.CheckEdit6, 2, 5)
Me.TableLayoutPanel1.Controls.Add(Me.Panel1, 0, 0)
Me.TableLayoutPanel1.Controls.Add(Me.Panel2, 1, 0)
Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
Me.TableLayoutPanel1.RowCount = 7
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 25.0!))
Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
Me.TableLayoutPanel1.Size = New System.Drawing.Size(428, 342)
Me.TableLayoutPanel1.TabIndex = 0
'
'CheckEdit1
'
Me.CheckEdit1.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit1.Location = New System.Drawing.Point(393, 3)
Me.CheckEdit1.Name = "CheckEdit1"
Me.CheckEdit1.Properties.Caption = "H"
Me.CheckEdit1.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit1.Properties.RadioGroupIndex = 1
Me.CheckEdit1.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit1.TabIndex = 0
Me.CheckEdit1.TabStop = False
Me.CheckEdit1.ToolTip = "Hue"
'
'CheckEdit2
'
Me.CheckEdit2.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit2.Location = New System.Drawing.Point(393, 28)
Me.CheckEdit2.Name = "CheckEdit2"
Me.CheckEdit2.Properties.Caption = "S"
Me.CheckEdit2.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit2.Properties.RadioGroupIndex = 1
Me.CheckEdit2.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit2.TabIndex = 0
Me.CheckEdit2.TabStop = False
Me.CheckEdit2.ToolTip = "Saturation"
'
'CheckEdit3
'
Me.CheckEdit3.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit3.Location = New System.Drawing.Point(393, 53)
Me.CheckEdit3.Name = "CheckEdit3"
Me.CheckEdit3.Properties.Caption = "B"
Me.CheckEdit3.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit3.Properties.RadioGroupIndex = 1
Me.CheckEdit3.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit3.TabIndex = 0
Me.CheckEdit3.TabStop = False
Me.CheckEdit3.ToolTip = "Brightness"
'
'CheckEdit4
'
Me.CheckEdit4.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit4.Location = New System.Drawing.Point(393, 78)
Me.CheckEdit4.Name = "CheckEdit4"
Me.CheckEdit4.Properties.Caption = "R"
Me.CheckEdit4.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit4.Properties.RadioGroupIndex = 1
Me.CheckEdit4.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit4.TabIndex = 0
Me.CheckEdit4.TabStop = False
Me.CheckEdit4.ToolTip = "Red"
'
'CheckEdit5
'
Me.CheckEdit5.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit5.Location = New System.Drawing.Point(393, 103)
Me.CheckEdit5.Name = "CheckEdit5"
Me.CheckEdit5.Properties.Caption = "G"
Me.CheckEdit5.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit5.Properties.RadioGroupIndex = 1
Me.CheckEdit5.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit5.TabIndex = 0
Me.CheckEdit5.TabStop = False
Me.CheckEdit5.ToolTip = "Green"
'
'CheckEdit6
'
Me.CheckEdit6.Dock = System.Windows.Forms.DockStyle.Fill
Me.CheckEdit6.Location = New System.Drawing.Point(393, 128)
Me.CheckEdit6.Name = "CheckEdit6"
Me.CheckEdit6.Properties.Caption = "B"
Me.CheckEdit6.Properties.CheckBoxOptions.Style = DevExpress.XtraEditors.Controls.CheckBoxStyle.SvgCheckBox1
Me.CheckEdit6.Properties.RadioGroupIndex = 1
Me.CheckEdit6.Size = New System.Drawing.Size(32, 19)
Me.CheckEdit6.TabIndex = 0
Me.CheckEdit6.TabStop = False
Me.CheckEdit6.ToolTip = "Blue"
'
'Panel1
'
HSL1.H = 0R
HSL1.L = 1R
HSL1.S = 1R
Me.Panel1.cbHSL = HSL1
Me.Panel1.cbRGB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
Me.Panel1.DrawStyle = FENTEDOR.ColorPicker.ColorBox.eDrawStyle.RedChannel
Me.Panel1.Location = New System.Drawing.Point(1, 1)
Me.Panel1.Margin = New System.Windows.Forms.Padding(1)
Me.Panel1.MarkerColor = System.Drawing.Color.White
Me.Panel1.Name = "Panel1"
Me.TableLayoutPanel1.SetRowSpan(Me.Panel1, 7)
Me.Panel1.Size = New System.Drawing.Size(355, 340)
Me.Panel1.TabIndex = 1
'
'Panel2
'
HSL2.H = 0R
HSL2.L = 1R
HSL2.S = 1R
Me.Panel2.cbHSL = HSL2
Me.Panel2.Dock = System.Windows.Forms.DockStyle.Fill
Me.Panel2.DrawStyle = FENTEDOR.ColorPicker.VerticalColorSlider.eDrawStyle.HueChannel
Me.Panel2.Location = New System.Drawing.Point(358, 1)
Me.Panel2.Margin = New System.Windows.Forms.Padding(1)
Me.Panel2.Name = "Panel2"
Me.Panel2.RGB = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
Me.TableLayoutPanel1.SetRowSpan(Me.Panel2, 7)
Me.Panel2.Size = New System.Drawing.Size(31, 340)
Me.Panel2.TabIndex = 1
'
'ColorBox
'
Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
Me.Controls.Add(Me.TableLayoutPanel1)
Me.Name = "ColorBox"
Me.Size = New System.Drawing.Size(428, 342)
Me.TableLayoutPanel1.ResumeLayout(False)
CType(Me.CheckEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.CheckEdit2.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.CheckEdit3.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.CheckEdit4.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.CheckEdit5.Properties, System.ComponentModel.ISupportInitialize).EndInit()
CType(Me.CheckEdit6.Properties, System.ComponentModel.ISupportInitialize).EndInit()
Me.ResumeLayout(False)

End Sub

    Friend WithEvents TableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit2 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit3 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit4 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit5 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CheckEdit6 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Panel1 As FENTEDOR.ColorPicker.ColorBox
    Friend WithEvents Panel2 As FENTEDOR.ColorPicker.VerticalColorSlider

End Class
