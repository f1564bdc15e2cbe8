<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ucImageProperties
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.tlpButtons = New System.Windows.Forms.TableLayoutPanel()
        Me.btnChangeImage = New DevExpress.XtraEditors.SimpleButton()
        Me.btnReload = New DevExpress.XtraEditors.SimpleButton()
        Me.btnCrop = New DevExpress.XtraEditors.SimpleButton()
        Me.btnConvertSvg = New DevExpress.XtraEditors.SimpleButton()
        Me.btnRestoreSize = New DevExpress.XtraEditors.SimpleButton()
        Me.tlpButtons.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlpButtons
        '
        Me.tlpButtons.ColumnCount = 2
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpButtons.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.tlpButtons.Controls.Add(Me.btnChangeImage, 0, 0)
        Me.tlpButtons.Controls.Add(Me.btnReload, 1, 0)
        Me.tlpButtons.Controls.Add(Me.btnCrop, 0, 1)
        Me.tlpButtons.Controls.Add(Me.btnRestoreSize, 1, 1)
        Me.tlpButtons.Controls.Add(Me.btnConvertSvg, 0, 2)
        Me.tlpButtons.Dock = System.Windows.Forms.DockStyle.Top
        Me.tlpButtons.Location = New System.Drawing.Point(0, 0)
        Me.tlpButtons.Name = "tlpButtons"
        Me.tlpButtons.Padding = New System.Windows.Forms.Padding(3)
        Me.tlpButtons.RowCount = 3
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpButtons.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 32.0!))
        Me.tlpButtons.Size = New System.Drawing.Size(250, 102)
        Me.tlpButtons.TabIndex = 0
        '
        'btnChangeImage
        '
        Me.btnChangeImage.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnChangeImage.Name = "btnChangeImage"
        Me.btnChangeImage.TabIndex = 0
        Me.btnChangeImage.Text = "Change Image"
        '
        'btnReload
        '
        Me.btnReload.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnReload.Name = "btnReload"
        Me.btnReload.TabIndex = 1
        Me.btnReload.Text = "Reload Image"
        '
        'btnCrop
        '
        Me.btnCrop.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnCrop.Name = "btnCrop"
        Me.btnCrop.TabIndex = 2
        Me.btnCrop.Text = "Crop Image"
        '
        'btnRestoreSize
        '
        Me.btnRestoreSize.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnRestoreSize.Name = "btnRestoreSize"
        Me.btnRestoreSize.TabIndex = 3
        Me.btnRestoreSize.Text = "Restore Original Size"
        '
        'btnConvertSvg
        '
        Me.tlpButtons.SetColumnSpan(Me.btnConvertSvg, 2)
        Me.btnConvertSvg.Dock = System.Windows.Forms.DockStyle.Fill
        Me.btnConvertSvg.Name = "btnConvertSvg"
        Me.btnConvertSvg.TabIndex = 4
        Me.btnConvertSvg.Text = "Convert to Normal Image"
        '
        'ucImageProperties
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Controls.Add(Me.tlpButtons)
        Me.MinimumSize = New System.Drawing.Size(250, 102)
        Me.Name = "ucImageProperties"
        Me.Size = New System.Drawing.Size(250, 102)
        Me.tlpButtons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents tlpButtons As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents btnChangeImage As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnReload As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnCrop As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnConvertSvg As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents btnRestoreSize As DevExpress.XtraEditors.SimpleButton
End Class
