<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CanvasShapes
    Inherits DevExpress.XtraEditors.XtraUserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim EditorButtonImageOptions1 As DevExpress.XtraEditors.Controls.EditorButtonImageOptions = New DevExpress.XtraEditors.Controls.EditorButtonImageOptions()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CanvasShapes))
        Dim SerializableAppearanceObject1 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject2 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject3 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Dim SerializableAppearanceObject4 As DevExpress.Utils.SerializableAppearanceObject = New DevExpress.Utils.SerializableAppearanceObject()
        Me.FlatTableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel()
        Me.cbPacks = New DevExpress.XtraEditors.LookUpEdit()
        Me.FlatLabelControl1 = New System.Windows.Forms.Label()
        Me.dgv00 = New DevExpress.XtraGrid.GridControl()
        Me.dgv01 = New DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView()
        Me.GridColumn1 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.GridColumn2 = New DevExpress.XtraGrid.Columns.GridColumn()
        Me.FlatTableLayoutPanel1.SuspendLayout()
        CType(Me.cbPacks.Properties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FlatTableLayoutPanel1
        '
        Me.FlatTableLayoutPanel1.ColumnCount = 2
        Me.FlatTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 95.0!))
        Me.FlatTableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FlatTableLayoutPanel1.Controls.Add(Me.cbPacks, 1, 0)
        Me.FlatTableLayoutPanel1.Controls.Add(Me.FlatLabelControl1, 0, 0)
        Me.FlatTableLayoutPanel1.Controls.Add(Me.dgv00, 0, 1)
        Me.FlatTableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatTableLayoutPanel1.Location = New System.Drawing.Point(0, 0)
        Me.FlatTableLayoutPanel1.Name = "FlatTableLayoutPanel1"
        Me.FlatTableLayoutPanel1.RowCount = 2
        Me.FlatTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 34.0!))
        Me.FlatTableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.FlatTableLayoutPanel1.Size = New System.Drawing.Size(542, 535)
        Me.FlatTableLayoutPanel1.TabIndex = 0
        '
        'cbPacks
        '
        Me.cbPacks.Dock = System.Windows.Forms.DockStyle.Fill
        Me.cbPacks.Location = New System.Drawing.Point(99, 4)
        Me.cbPacks.Margin = New System.Windows.Forms.Padding(4)
        Me.cbPacks.Name = "cbPacks"
        Me.cbPacks.Properties.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbPacks.Properties.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbPacks.Properties.Appearance.Options.UseFont = True
        Me.cbPacks.Properties.AutoHeight = False
        Me.cbPacks.Properties.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.[Default]
        EditorButtonImageOptions1.Image = CType(resources.GetObject("EditorButtonImageOptions1.Image"), System.Drawing.Image)
        Me.cbPacks.Properties.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Glyph, "", -1, True, True, False, EditorButtonImageOptions1, New DevExpress.Utils.KeyShortcut(System.Windows.Forms.Keys.None), SerializableAppearanceObject1, SerializableAppearanceObject2, SerializableAppearanceObject3, SerializableAppearanceObject4, "", Nothing, Nothing, DevExpress.Utils.ToolTipAnchor.[Default])})
        Me.cbPacks.Properties.Columns.AddRange(New DevExpress.XtraEditors.Controls.LookUpColumnInfo() {New DevExpress.XtraEditors.Controls.LookUpColumnInfo("clmPack", "Pack")})
        Me.cbPacks.Properties.ContextImageOptions.AllowGlyphSkinning = DevExpress.Utils.DefaultBoolean.[True]
        Me.cbPacks.Properties.DisplayMember = "clmPack"
        Me.cbPacks.Properties.ValueMember = "clmPack"
        Me.cbPacks.Size = New System.Drawing.Size(439, 26)
        Me.cbPacks.TabIndex = 0
        '
        'FlatLabelControl1
        '
        Me.FlatLabelControl1.AutoSize = True
        Me.FlatLabelControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlatLabelControl1.Location = New System.Drawing.Point(3, 3)
        Me.FlatLabelControl1.Margin = New System.Windows.Forms.Padding(3)
        Me.FlatLabelControl1.Name = "FlatLabelControl1"
        Me.FlatLabelControl1.Size = New System.Drawing.Size(89, 28)
        Me.FlatLabelControl1.TabIndex = 2
        Me.FlatLabelControl1.Text = "Shape Pack:"
        Me.FlatLabelControl1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'dgv00
        '
        Me.FlatTableLayoutPanel1.SetColumnSpan(Me.dgv00, 2)
        Me.dgv00.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv00.Location = New System.Drawing.Point(3, 37)
        Me.dgv00.MainView = Me.dgv01
        Me.dgv00.Name = "dgv00"
        Me.dgv00.Size = New System.Drawing.Size(536, 495)
        Me.dgv00.TabIndex = 3
        Me.dgv00.ViewCollection.AddRange(New DevExpress.XtraGrid.Views.Base.BaseView() {Me.dgv01})
        '
        'dgv01
        '
        Me.dgv01.Columns.AddRange(New DevExpress.XtraGrid.Columns.GridColumn() {Me.GridColumn1, Me.GridColumn2})
        Me.dgv01.ColumnSet.ExtraLargeImageColumn = Me.GridColumn2
        Me.dgv01.ColumnSet.LargeImageColumn = Me.GridColumn2
        Me.dgv01.ColumnSet.MediumImageColumn = Me.GridColumn2
        Me.dgv01.ColumnSet.SmallImageColumn = Me.GridColumn2
        Me.dgv01.ColumnSet.TextColumn = Me.GridColumn1
        Me.dgv01.GridControl = Me.dgv00
        Me.dgv01.Name = "dgv01"
        Me.dgv01.OptionsView.Style = DevExpress.XtraGrid.Views.WinExplorer.WinExplorerViewStyle.Medium
        Me.dgv01.OptionsViewStyles.Medium.ImageSize = New System.Drawing.Size(32, 32)
        '
        'GridColumn1
        '
        Me.GridColumn1.Caption = "Title"
        Me.GridColumn1.FieldName = "clmTitle"
        Me.GridColumn1.Name = "GridColumn1"
        Me.GridColumn1.OptionsColumn.AllowEdit = False
        Me.GridColumn1.Visible = True
        Me.GridColumn1.VisibleIndex = 0
        '
        'GridColumn2
        '
        Me.GridColumn2.Caption = "Preview"
        Me.GridColumn2.FieldName = "clmPreview"
        Me.GridColumn2.Name = "GridColumn2"
        Me.GridColumn2.OptionsColumn.AllowEdit = False
        Me.GridColumn2.Visible = True
        Me.GridColumn2.VisibleIndex = 0
        '
        'CanvasShapes
        '
        Me.Appearance.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.FlatTableLayoutPanel1)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "CanvasShapes"
        Me.Size = New System.Drawing.Size(542, 535)
        Me.FlatTableLayoutPanel1.ResumeLayout(False)
        Me.FlatTableLayoutPanel1.PerformLayout()
        CType(Me.cbPacks.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv01, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FlatTableLayoutPanel1 As TableLayoutPanel
    Friend WithEvents cbPacks As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents FlatLabelControl1 As Label
    Friend WithEvents dgv00 As DevExpress.XtraGrid.GridControl
    Friend WithEvents dgv01 As DevExpress.XtraGrid.Views.WinExplorer.WinExplorerView
    Friend WithEvents GridColumn1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridColumn2 As DevExpress.XtraGrid.Columns.GridColumn
End Class
