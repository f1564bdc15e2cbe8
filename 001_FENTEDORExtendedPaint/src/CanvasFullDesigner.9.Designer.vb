Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors.Repository

Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

End Class
