Partial Public Class CanvasFullDesigner

    Public Delegate Sub OpenDocumentEventHandler()
    ''' <summary>path is where the host is to save the document.</summary>
    Public Delegate Sub SaveMyDocumentEventHandler(path As Object)

    ''' <summary>
    ''' A bar item that InitializeComponent adds to bmMain without creating it, so it is created here:
    ''' it has no link on any bar.
    ''' </summary>
    Friend WithEvents btnMSTECH As New DevExpress.XtraBars.BarButtonItem

End Class
