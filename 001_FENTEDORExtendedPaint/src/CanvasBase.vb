' Designer-side declarations for a Windows Forms user control. They cover its ToolStrip menu
' items, a DevExpress popup menu with its bar, sub and check items, a BarManager with four dock
' controls, and a tooltip. They also hold the control's state: mouse and resize flags, working
' bitmaps, source and destination rectangles, base colors, and three public events. Everything
' here is a declaration with no executable logic, so the fields start at their language defaults:
' False, Nothing, zero or empty structures.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.Utils.Svg
Imports FENTEDOR.ColorPicker
Imports DevExpress.XtraBars

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class CanvasBase
    Inherits System.Windows.Forms.UserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods subscribe to these items through Handles clauses, and assigning a
    ''' new object to one of these fields moves those subscriptions to it.
    ''' </summary>
    Friend WithEvents SaveLayerAsToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ClearTextToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ApplyMaskToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents mnuLayerMode As ToolStripMenuItem
    Friend WithEvents NoneToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Title1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Title2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Image1ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents Image2ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents BaseLayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MergeLayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ResetOriginalSizeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetAsRatingProgressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents SetAsStatusLogoBorderToolStripMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The DevExpress popup menu and bar items are declared beside BarManager1 and its dock
    ''' controls, which DevExpress bar items are normally registered with.
    ''' </summary>
    Friend WithEvents PopupMenu1 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem9 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem10 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem11 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem12 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem13 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem14 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem15 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarCheckItem1 As DevExpress.XtraBars.BarCheckItem
    Friend WithEvents BarButtonItem16 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem17 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents RasterizeLayerToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem7 As ToolStripSeparator
    Friend WithEvents ToolTip1 As ToolTip

#Region " Declarations "

    'Visual Perspective
    Public MouseMoving As Boolean
    ''' <summary>
    ''' PointF and the RectangleF fields below keep float coordinates, so fractional positions
    ''' survive until they are rounded for drawing.
    ''' </summary>
    Dim MovingOffset As PointF

    ''' <summary>
    ''' These Boolean flags start False and stay so until code assigns them.
    ''' </summary>
    Dim MouseRotating As Boolean
    Dim MouseOverObject As Boolean
    Dim MouseOverRotate As Boolean
    Dim MouseOverResize As Boolean
    Dim MouseOverResizeT, MouseOverResizeTL, MouseOverResizeBL As Boolean
    Dim MouseOverResizeH, MouseOverResizeHL As Boolean
    Dim PanStart As PointF
    Dim settingScrollBars As Boolean

    ''' <summary>
    ''' Every Bitmap field here starts as Nothing, so any code that reads one must check for Nothing
    ''' or assign it first, and must dispose a replaced bitmap to free its GDI memory.
    ''' </summary>
    Dim SelectionRectImage As Bitmap
    Dim _SelectionRectImage As Bitmap

    Dim _TempBit As Bitmap
    Dim _Pre, _Post As Bitmap
    Dim SrcRect As RectangleF
    ''' <summary>
    ''' Being Public, DestRect can be read or changed directly from outside the control.
    ''' </summary>
    Public DestRect As RectangleF
    Dim OuterRect As RectangleF
    Dim ptSelCenter As PointF
    Dim ptSelCenter_ As PointF

    ''' <summary>
    ''' Color fields default to Color.Empty until set.
    ''' </summary>
    Dim _BaseDrawColor As Color
    Dim _BaseFillColor As Color

#End Region

#Region " Variables "

    ''' <summary>
    ''' _Gr is Public, so outside code shares this Graphics; whoever creates it is responsible for
    ''' disposing it.
    ''' </summary>
    Public _Gr As Graphics

    ''' <summary>
    ''' Size defaults to 0 by 0 until assigned.
    ''' </summary>
    Dim _DocumentDefaultSize As Size

    Dim _Image As Bitmap
    Dim _annotatedImage As Bitmap
    Dim _OntimeDrawImage As Bitmap


#End Region

#Region " Events "

    ''' <summary>
    ''' RaiseEvent on any of these events does nothing when no handler is attached.
    ''' </summary>
    Public Event AnnotatorResizeing As AnnotatorResizeingEventHandler

    Public Event SaveStateChanged As SaveStateChangedEventHandler
    Public Event ZoomFactorChanged As ZoomFactorChangedEventHandler
#End Region

#Region "image Selction element "

    Dim _Left As Boolean


    Dim _PreAnnotatedImage As Image
#End Region

    ''' <summary>
    ''' Public flag that starts False; outside code can set it directly.
    ''' </summary>
    Public ChangingHistory As Boolean

End Class
