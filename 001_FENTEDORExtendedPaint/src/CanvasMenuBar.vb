' Declares one part of a partial user control built on the DevExpress XtraUserControl, holding
' menu items and separators as fields, a reference to a canvas designer, a view-mode value, and a
' set of events for its host to handle. The DesignerGenerated attribute marks the class as
' belonging to the Windows Forms designer, so these fields need to stay in step with what the
' designer writes and reads.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class CanvasMenuBar
    Inherits DevExpress.XtraEditors.XtraUserControl

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each item is declared WithEvents so that methods with a Handles clause on these fields are
    ''' attached automatically, and attached again whenever a field is given a new item. Friend lets
    ''' other code in the same assembly reach them.
    ''' </summary>
    Friend WithEvents btnTelvaLin As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpeechBubble As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpeechRect As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSpeechEllipse As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator19 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuSpeechBalloon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBanner As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBannerType_1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBannerType_2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRasterize As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit_03 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents btnOptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFolderIcon As ToolStripMenuItem
    Friend WithEvents FlatContextMenuItem2 As ToolStripMenuItem
    Friend WithEvents FlatContextMenuItem3 As ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As ToolStripSeparator
    Friend WithEvents FlatContextMenuItem4 As ToolStripMenuItem
    Friend WithEvents FlatContextMenuItem5 As ToolStripMenuItem
    Friend WithEvents mnuView As ToolStripMenuItem
    Friend WithEvents btnZoomIn As ToolStripMenuItem
    Friend WithEvents btnZoomOut As ToolStripMenuItem
    Friend WithEvents btnZoom100 As ToolStripMenuItem
    Friend WithEvents btnZoomFit As ToolStripMenuItem
    Friend WithEvents Zoom100ToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ZoomFirToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RestoreOriginalSizeToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents RatingProgressToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem2 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem3 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem4 As ToolStripSeparator
    Friend WithEvents ToolStripMenuItem5 As ToolStripSeparator

    ''' <summary>
    ''' Holds the canvas designer the control works with. It stays Nothing until some code assigns
    ''' it.
    ''' </summary>
    Private _cvCanvas As CanvasFullDesigner
    Private _ViewMode As Enums.ViewModes

    ''' <summary>
    ''' Each event is declared with its own delegate type. RaiseEvent on an event with no
    ''' subscribers does nothing, so the host must subscribe to react.
    ''' </summary>
    Public Event AddShape As AddShapeEventHandler
    Public Event RunUpdate As RunUpdateEventHandler
    Public Event AboutMe As AboutMeEventHandler
    Public Event Activate As ActivateEventHandler
    Public Event Details As DetailsEventHandler
    Public Event CallOptions As CallOptionsEventHandler
    Public Event CloseApplication As CloseApplicationEventHandler

End Class
