Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla con l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponentPart5()
        Dim resources As ComponentModel.ComponentResourceManager = New ComponentModel.ComponentResourceManager(GetType(CanvasFullDesigner))
        subStars.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnStar4), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStar51), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStar52), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStar6), New DevExpress.XtraBars.LinkPersistInfo(Me.btnStarCustom, True)})
        subStars.Name = "subStars"
        subStars.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        subPoint.AllowDrawArrow = DevExpress.Utils.DefaultBoolean.[False]
        subPoint.Caption = "Point"
        subPoint.Id = 157
        subPoint.ImageOptions.SvgImage = CType(resources.GetObject("subPoint.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        subPoint.ImageOptions.SvgImageSize = New Size(20, 20)
        subPoint.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint2), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint3), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint4), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint5), New DevExpress.XtraBars.LinkPersistInfo(Me.btnPoint6)})
        subPoint.Name = "subPoint"
        subPoint.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        subBalloon.AllowDrawArrow = DevExpress.Utils.DefaultBoolean.[False]
        subBalloon.Caption = "Balloon"
        subBalloon.Id = 171
        subBalloon.ImageOptions.SvgImage = CType(resources.GetObject("subBalloon.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        subBalloon.ImageOptions.SvgImageSize = New Size(20, 20)
        subBalloon.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnBalloonRec), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBalloonEllipse), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBalloonCloud)})
        subBalloon.Name = "subBalloon"
        subBalloon.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        subBanners.AllowDrawArrow = DevExpress.Utils.DefaultBoolean.[False]
        subBanners.Caption = "Banners"
        subBanners.Id = 181
        subBanners.ImageOptions.SvgImage = CType(resources.GetObject("subBanners.ImageOptions.SvgImage"), DevExpress.Utils.Svg.SvgImage)
        subBanners.ImageOptions.SvgImageSize = New Size(20, 20)
        subBanners.LinksPersistInfo.AddRange(New DevExpress.XtraBars.LinkPersistInfo() {New DevExpress.XtraBars.LinkPersistInfo(Me.btnBanner1), New DevExpress.XtraBars.LinkPersistInfo(Me.btnBanner2)})
        subBanners.Name = "subBanners"
        subBanners.PaintStyle = DevExpress.XtraBars.BarItemPaintStyle.CaptionInMenu
        Me.BarDockControl1.CausesValidation = False
        Me.BarDockControl1.Dock = System.Windows.Forms.DockStyle.Top
        Me.BarDockControl1.Location = New System.Drawing.Point(0, 0)
        Me.BarDockControl1.Manager = Me.bmMain
        Me.BarDockControl1.Size = New System.Drawing.Size(1596, 57)
        Me.BarDockControl2.CausesValidation = False
        Me.BarDockControl2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.BarDockControl2.Location = New System.Drawing.Point(0, 782)
        Me.BarDockControl2.Manager = Me.bmMain
        Me.BarDockControl2.Size = New System.Drawing.Size(1596, 22)
        Me.BarDockControl3.CausesValidation = False
        Me.BarDockControl3.Dock = System.Windows.Forms.DockStyle.Left
        Me.BarDockControl3.Location = New System.Drawing.Point(0, 57)
        Me.BarDockControl3.Manager = Me.bmMain
        Me.BarDockControl3.Size = New System.Drawing.Size(36, 725)
        Me.BarDockControl4.CausesValidation = False
        Me.BarDockControl4.Dock = System.Windows.Forms.DockStyle.Right
        Me.BarDockControl4.Location = New System.Drawing.Point(1596, 57)
        Me.BarDockControl4.Manager = Me.bmMain
        Me.BarDockControl4.Size = New System.Drawing.Size(0, 725)
        BarSubItem5.Caption = "BarSubItem5"
        BarSubItem5.Id = 180
        BarSubItem5.Name = "BarSubItem5"
        RepositoryItemSpinEdit3.AutoHeight = False
        RepositoryItemSpinEdit3.BorderStyle = DevExpress.XtraEditors.Controls.BorderStyles.NoBorder
        RepositoryItemSpinEdit3.Buttons.AddRange(New DevExpress.XtraEditors.Controls.EditorButton() {New DevExpress.XtraEditors.Controls.EditorButton(DevExpress.XtraEditors.Controls.ButtonPredefines.Combo)})
        RepositoryItemSpinEdit3.Name = "RepositoryItemSpinEdit3"
        RepositoryItemTrackBar1.LabelAppearance.Options.UseTextOptions = True
        RepositoryItemTrackBar1.LabelAppearance.TextOptions.HAlignment = DevExpress.Utils.HorzAlignment.Center
        RepositoryItemTrackBar1.Name = "RepositoryItemTrackBar1"
        Me.AllowDrop = True
        Me.Appearance.Font = New Drawing.Font("Tahoma", 8.25!, FontStyle.Regular, GraphicsUnit.Point, CType(0, Byte))
        Me.Appearance.Options.UseFont = True
        Me.AutoScaleMode = Windows.Forms.AutoScaleMode.None
        Me.Controls.Add(Me.LayoutControl1)
        Me.Controls.Add(Me.btnPopup)
        Me.Controls.Add(Me.ExtendedRichTextBox1)
        Me.Controls.Add(Me.TextEdit1)
        Me.Controls.Add(Me.barDockControlLeft)
        Me.Controls.Add(Me.barDockControlRight)
        Me.Controls.Add(Me.barDockControlBottom)
        Me.Controls.Add(Me.barDockControlTop)
        Me.Controls.Add(Me.BarDockControl3)
        Me.Controls.Add(Me.BarDockControl4)
        Me.Controls.Add(Me.BarDockControl2)
        Me.Controls.Add(Me.BarDockControl1)
        Me.Margin = New System.Windows.Forms.Padding(5)
        Me.Name = "CanvasFullDesigner"
        Me.Size = New System.Drawing.Size(1596, 804)
        Me.pnlCanvasContainer.ResumeLayout(False)
        CType(Me.DataSet1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.tblSelectedProjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TextEdit1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceBackColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SearchControl1.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.gcFolderIcon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dgv00, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkLockTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkCustomBackColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ceFolderColor.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkTemplate.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LayoutControl1.ResumeLayout(False)
        CType(Me.PanelControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelControl1.ResumeLayout(False)
        CType(Me.acSidebar, System.ComponentModel.ISupportInitialize).EndInit()
        Me.acSidebar.ResumeLayout(False)
        Me.AccordionContentContainer12.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel3.ResumeLayout(False)
        Me.TableLayoutPanel3.PerformLayout()
        CType(Me.chkFHFolderIcon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.chkFVFolderIcon.Properties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AccordionContentContainer2.ResumeLayout(False)
        Me.AccordionContentContainer2.PerformLayout()
        Me.AccordionContentContainer11.ResumeLayout(False)
        Me.AccordionContentContainer7.ResumeLayout(False)
        Me.AccordionContentContainer7.PerformLayout()
        Me.AccordionContentContainer3.ResumeLayout(False)
        Me.AccordionContentContainer3.PerformLayout()
        Me.AccordionContentContainer4.ResumeLayout(False)
        Me.AccordionContentContainer4.PerformLayout()
        Me.AccordionContentContainer5.ResumeLayout(False)
        Me.AccordionContentContainer5.PerformLayout()
        Me.AccordionContentContainer6.ResumeLayout(False)
        Me.AccordionContentContainer6.PerformLayout()
        Me.AccordionContentContainer9.ResumeLayout(False)
        Me.AccordionContentContainer9.PerformLayout()
        Me.AccordionContentContainer10.ResumeLayout(False)
        Me.AccordionContentContainer10.PerformLayout()
        Me.AccordionContentContainer8.ResumeLayout(False)
        Me.AccordionContentContainer8.PerformLayout()
        Me.AccordionContentContainer1.ResumeLayout(False)
        Me.AccordionContentContainer1.PerformLayout()
        Me.AccordionContentContainer13.ResumeLayout(False)
        CType(Me.XtraTabControl1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.XtraTabControl1.ResumeLayout(False)
        Me.XtraTabPage1.ResumeLayout(False)
        CType(Me.LayoutControlItem3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Root, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SimpleSeparator2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem7, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.LayoutControlItem9, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.EmptySpaceItem2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.BarManager1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bmMain, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit6, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemImageComboBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemZoomTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemProgressBar1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemSpinEdit3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.RepositoryItemTrackBar1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
