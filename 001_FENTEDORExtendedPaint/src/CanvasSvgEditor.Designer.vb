<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CanvasSvgEditor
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.pnlColors = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.Dock = System.Windows.Forms.DockStyle.Top
        Me.lblTitle.Location = New System.Drawing.Point(0, 0)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Padding = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTitle.Size = New System.Drawing.Size(283, 22)
        Me.lblTitle.TabIndex = 0
        Me.lblTitle.Text = "SVG Colours"
        Me.lblTitle.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'pnlColors
        '
        Me.pnlColors.AutoScroll = True
        Me.pnlColors.Dock = System.Windows.Forms.DockStyle.Fill
        Me.pnlColors.Location = New System.Drawing.Point(0, 22)
        Me.pnlColors.Name = "pnlColors"
        Me.pnlColors.Size = New System.Drawing.Size(283, 278)
        Me.pnlColors.TabIndex = 1
        '
        'CanvasSvgEditor
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlColors)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "CanvasSvgEditor"
        Me.Size = New System.Drawing.Size(283, 300)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents pnlColors As System.Windows.Forms.FlowLayoutPanel
End Class
