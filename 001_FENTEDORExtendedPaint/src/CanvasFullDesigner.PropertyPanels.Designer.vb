Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public WithEvents CanvasShapes1 As CanvasShapes

    Public WithEvents ucSvgColorEdit As CanvasSvgEditor

    Public WithEvents UcBackgroundProperties1 As ucBackgroundProperties

    Public WithEvents UcBorderProperties1 As ucBorderProperties

    Public WithEvents UcBarcodeProperties1 As ucBarcodeProperties

    Public WithEvents UcImageProperties1 As ucImageProperties

    Public WithEvents UcLineProperties1 As ucLineProperties

    Public WithEvents UcPolygonProperties1 As ucPolygonProperties
    Public WithEvents UcPolylineProperties1 As ucPolylineProperties
    Public WithEvents UcRichTextProperties1 As ucRichTextProperties
    Public WithEvents UcSimpleText1 As ucSimpleText
    Public WithEvents UcFiltersProperties1 As ucFiltersProperties
End Class
