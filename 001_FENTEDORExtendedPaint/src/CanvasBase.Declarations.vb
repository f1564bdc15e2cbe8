Partial Public Class CanvasBase

#Region "Delegates"
    Public Delegate Sub CanvasResizeEventHandler(w As Integer, h As Integer)
    Public Delegate Sub NoneSelectedEventHandler()
    Public Delegate Sub AddTextEventHandler()
    Public Delegate Sub AddImageEventHandler()
    ''' <summary>obj is the new layer, or Nothing when several layers were added at once.</summary>
    Public Delegate Sub ObjectAddedEventHandler(obj As Annotater)
    Public Delegate Sub DeleteObjectEventHandler(obj As Annotater)
    Public Delegate Sub CheckPropertiesEventHandler(obj As Annotater)
    Public Delegate Sub CoverStateChangedEventHandler()
    Public Delegate Sub ChangeImageEventHandler(obj As Annotater)
    Public Delegate Sub HistoryChangedEventHandler()
    Public Delegate Sub DuplicateLayerEventHandler(obj As Annotater)
    Public Delegate Sub ClearedEventHandler()
    Public Delegate Sub RefreshLayerListEventHandler()
    Public Delegate Sub EditShapeEventHandler()
    Public Delegate Sub EditTextContentEventHandler()
    Public Delegate Sub EditPropertiesEventHandler(obj As Annotater)
    Public Delegate Sub PolylineConfirmedEventHandler()
    Public Delegate Sub DrawModeChangedEventHandler(value As Boolean)
    Public Delegate Sub CursorPositionEventHandler(x As Integer, y As Integer)
    Public Delegate Sub AnnotatorResizeingEventHandler(w As Single, h As Single)
    Public Delegate Sub SaveStateChangedEventHandler(saved As Boolean)
    Public Delegate Sub ZoomFactorChangedEventHandler(sender As Object, e As EventArgs)
#End Region

#Region "Enums"
    ''' <summary>Where AlignToBoundries puts the selected layers inside the project.</summary>
    Public Enum Alignments
        TopLeft
        TopCenter
        TopRight
        MiddleLeft
        MiddleCenter
        MiddleRight
        BottomLeft
        BottomCenter
        BottomRight
        Top
        Middle
        Bottom
        Left
        Center
        Right
    End Enum

    ''' <summary>How AlignToAnnotator lines the selected layers up with the current one.</summary>
    Public Enum AnnotatorAlignments
        Left
        Center
        Right
        Top
        Middle
        Bottom
        MiddleCenter
        EqualHor
        EqualVer
        RemoveHor
        RemoveVer
    End Enum

    Public Enum DrawModes
        None
        Polyline
        Curve
        Path
        Arc
        Bezier
    End Enum

    ''' <summary>Which sides AlignSizes copies from the current layer.</summary>
    Public Enum SizeAlignment
        Width
        Height
        WidthHeight
    End Enum
#End Region

    ''' <summary>
    ''' The layer being rotated and its angle when the drag began; MouseUp records the rotation for
    ''' undo from them. oldRec is only cleared there.
    ''' </summary>
    Private MovingAnnoID As String
    Private oldRot As Integer
    Private oldRec As RectangleF

    ''' <summary>Rebuilds the layer buffers around the current layer.</summary>
    Public Sub Order()
        Order(CurrentAnnotator)
    End Sub

    Public Sub AddHistory(_action As Enums.ActionTypes)
        AddHistoryItem()
    End Sub

End Class
