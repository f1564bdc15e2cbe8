<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class CanvasLayerManager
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
        Me.components = New System.ComponentModel.Container()
        Me.tlLayers = New DevExpress.XtraTreeList.TreeList()
        Me.clmIcon = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.clmTitle = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.clmVisible = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.clmLock = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.clmMask = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.clmSelected = New DevExpress.XtraTreeList.Columns.TreeListColumn()
        Me.cmsLayers = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuAddText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuAddImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuChangeImage = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuEditText = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuRename = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuDuplicate = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuMask = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuSeparator2 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.tlLayers, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.cmsLayers.SuspendLayout()
        Me.SuspendLayout()
        '
        'tlLayers
        '
        Me.tlLayers.Columns.AddRange(New DevExpress.XtraTreeList.Columns.TreeListColumn() {Me.clmIcon, Me.clmTitle, Me.clmVisible, Me.clmLock, Me.clmMask, Me.clmSelected})
        Me.tlLayers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.tlLayers.Location = New System.Drawing.Point(0, 0)
        Me.tlLayers.Name = "tlLayers"
        Me.tlLayers.OptionsBehavior.Editable = True
        Me.tlLayers.OptionsMenu.EnableColumnMenu = False
        Me.tlLayers.OptionsView.ShowColumns = False
        Me.tlLayers.OptionsView.ShowIndicator = False
        Me.tlLayers.OptionsView.ShowRoot = False
        Me.tlLayers.OptionsView.ShowVertLines = False
        Me.tlLayers.Size = New System.Drawing.Size(250, 198)
        Me.tlLayers.TabIndex = 0
        '
        'clmIcon
        '
        Me.clmIcon.Caption = "Type"
        Me.clmIcon.Name = "clmIcon"
        Me.clmIcon.OptionsColumn.AllowEdit = False
        Me.clmIcon.Visible = True
        Me.clmIcon.VisibleIndex = 0
        Me.clmIcon.Width = 24
        '
        'clmTitle
        '
        Me.clmTitle.Caption = "Layer"
        Me.clmTitle.Name = "clmTitle"
        Me.clmTitle.OptionsColumn.AllowEdit = False
        Me.clmTitle.Visible = True
        Me.clmTitle.VisibleIndex = 1
        Me.clmTitle.Width = 150
        '
        'clmVisible
        '
        Me.clmVisible.Caption = "Visible"
        Me.clmVisible.Name = "clmVisible"
        Me.clmVisible.OptionsColumn.AllowEdit = False
        Me.clmVisible.Visible = True
        Me.clmVisible.VisibleIndex = 2
        Me.clmVisible.Width = 24
        '
        'clmLock
        '
        Me.clmLock.Caption = "Locked"
        Me.clmLock.Name = "clmLock"
        Me.clmLock.OptionsColumn.AllowEdit = False
        Me.clmLock.Visible = True
        Me.clmLock.VisibleIndex = 3
        Me.clmLock.Width = 24
        '
        'clmMask
        '
        Me.clmMask.Caption = "Mask"
        Me.clmMask.Name = "clmMask"
        Me.clmMask.OptionsColumn.AllowEdit = False
        Me.clmMask.Visible = True
        Me.clmMask.VisibleIndex = 4
        Me.clmMask.Width = 24
        '
        'clmSelected
        '
        Me.clmSelected.Caption = "Selected"
        Me.clmSelected.Name = "clmSelected"
        Me.clmSelected.Visible = True
        Me.clmSelected.VisibleIndex = 5
        Me.clmSelected.Width = 24
        '
        'cmsLayers
        '
        Me.cmsLayers.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuAddText, Me.mnuAddImage, Me.mnuSeparator1, Me.mnuChangeImage, Me.mnuEditText, Me.mnuRename, Me.mnuDuplicate, Me.mnuMask, Me.mnuSeparator2, Me.mnuDelete})
        Me.cmsLayers.Name = "cmsLayers"
        Me.cmsLayers.Size = New System.Drawing.Size(170, 192)
        '
        'mnuAddText
        '
        Me.mnuAddText.Name = "mnuAddText"
        Me.mnuAddText.Size = New System.Drawing.Size(169, 22)
        Me.mnuAddText.Text = "Add Text Layer"
        '
        'mnuAddImage
        '
        Me.mnuAddImage.Name = "mnuAddImage"
        Me.mnuAddImage.Size = New System.Drawing.Size(169, 22)
        Me.mnuAddImage.Text = "Add Image Layer"
        '
        'mnuSeparator1
        '
        Me.mnuSeparator1.Name = "mnuSeparator1"
        Me.mnuSeparator1.Size = New System.Drawing.Size(166, 6)
        '
        'mnuChangeImage
        '
        Me.mnuChangeImage.Name = "mnuChangeImage"
        Me.mnuChangeImage.Size = New System.Drawing.Size(169, 22)
        Me.mnuChangeImage.Text = "Change Image"
        '
        'mnuEditText
        '
        Me.mnuEditText.Name = "mnuEditText"
        Me.mnuEditText.Size = New System.Drawing.Size(169, 22)
        Me.mnuEditText.Text = "Edit Text"
        '
        'mnuRename
        '
        Me.mnuRename.Name = "mnuRename"
        Me.mnuRename.Size = New System.Drawing.Size(169, 22)
        Me.mnuRename.Text = "Rename Layer"
        '
        'mnuDuplicate
        '
        Me.mnuDuplicate.Name = "mnuDuplicate"
        Me.mnuDuplicate.Size = New System.Drawing.Size(169, 22)
        Me.mnuDuplicate.Text = "Duplicate Layer"
        '
        'mnuMask
        '
        Me.mnuMask.Name = "mnuMask"
        Me.mnuMask.Size = New System.Drawing.Size(169, 22)
        Me.mnuMask.Text = "Apply Layer Mask"
        '
        'mnuSeparator2
        '
        Me.mnuSeparator2.Name = "mnuSeparator2"
        Me.mnuSeparator2.Size = New System.Drawing.Size(166, 6)
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.Size = New System.Drawing.Size(169, 22)
        Me.mnuDelete.Text = "Delete Layer"
        '
        'CanvasLayerManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.tlLayers)
        Me.MinimumSize = New System.Drawing.Size(250, 0)
        Me.Name = "CanvasLayerManager"
        Me.Size = New System.Drawing.Size(250, 198)
        CType(Me.tlLayers, System.ComponentModel.ISupportInitialize).EndInit()
        Me.cmsLayers.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents tlLayers As DevExpress.XtraTreeList.TreeList
    Friend WithEvents clmIcon As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents clmTitle As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents clmVisible As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents clmLock As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents clmMask As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents clmSelected As DevExpress.XtraTreeList.Columns.TreeListColumn
    Friend WithEvents cmsLayers As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuAddText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAddImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuChangeImage As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditText As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDuplicate As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMask As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSeparator2 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
End Class
