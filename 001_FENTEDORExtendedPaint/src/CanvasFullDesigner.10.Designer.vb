Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

End Class
