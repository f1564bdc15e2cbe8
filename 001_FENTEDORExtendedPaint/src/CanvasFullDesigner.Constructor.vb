Partial Class CanvasFullDesigner
    Inherits DevExpress.XtraEditors.XtraUserControl

    Public Sub New()
        _ShapesPath = "smcc.db"
        _DefaultProjectBackColor = Color.Transparent
        _CanvasBackColor = Color.FromKnownColor(KnownColor.Control)
        _CanvasAreaColor = Color.DarkGray
        _CanvasTransparent = False
        _ViewMode = Enums.ViewModes.EGD
        _DocumentPath = ""
        _ProjectTitle = ""
        _InitialPath = ""
        _LockObj = New Object()
        _oldObject = Nothing
        _IsOpen = False
        _Obj = Nothing
        _IsLoading = False
        InitializeComponent()
        tbMainMenu.cvCanvas = Me
        tbDrawBar.cvCanvas = Me
        ' dgv01 sits inside CanvasShapes1, so its click is wired by hand here; DgvShapes_ItemClick
        ' has no Handles clause.
        AddHandler CanvasShapes1.dgv01.ItemClick, AddressOf DgvShapes_ItemClick
        Me.Text = My.Application.Info.Title & " " & My.Application.Info.Version.ToString(2)
        ' Every selection tool group starts disabled, and the canvas is put in its no-selection
        ' state.
        MultiSelectTools(False)
        SingleSelectTools(False)
        TextSelectTools(False)
        CvPaint_NoneSelected()
    End Sub

End Class
