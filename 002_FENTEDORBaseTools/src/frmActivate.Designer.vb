<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class frmActivate

    Friend WithEvents lblHardwareKey As Label
    Friend WithEvents txtHardwareKey As TextBox
    Friend WithEvents lstTheList As ListBox

    ''' <summary>The hardware key (computed before this runs) over the list that GetTheList fills.</summary>
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.lblHardwareKey = New Label()
        Me.txtHardwareKey = New TextBox()
        Me.lstTheList = New ListBox()
        Me.SuspendLayout()
        '
        'lblHardwareKey
        '
        Me.lblHardwareKey.AutoSize = True
        Me.lblHardwareKey.Location = New Point(12, 15)
        Me.lblHardwareKey.Name = "lblHardwareKey"
        Me.lblHardwareKey.Text = "Hardware key"
        '
        'txtHardwareKey
        '
        Me.txtHardwareKey.Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right
        Me.txtHardwareKey.Location = New Point(100, 12)
        Me.txtHardwareKey.Name = "txtHardwareKey"
        Me.txtHardwareKey.ReadOnly = True
        Me.txtHardwareKey.Size = New Size(372, 20)
        Me.txtHardwareKey.Text = Me.HardwareKey
        '
        'lstTheList
        '
        Me.lstTheList.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        Me.lstTheList.IntegralHeight = False
        Me.lstTheList.Location = New Point(12, 44)
        Me.lstTheList.Name = "lstTheList"
        Me.lstTheList.Size = New Size(460, 305)
        '
        'frmActivate
        '
        Me.ClientSize = New Size(484, 361)
        Me.Controls.Add(Me.lstTheList)
        Me.Controls.Add(Me.txtHardwareKey)
        Me.Controls.Add(Me.lblHardwareKey)
        Me.Name = "frmActivate"
        Me.StartPosition = FormStartPosition.CenterScreen
        Me.Text = "Activate"
        Me.ResumeLayout(False)
        Me.PerformLayout()
    End Sub

End Class
