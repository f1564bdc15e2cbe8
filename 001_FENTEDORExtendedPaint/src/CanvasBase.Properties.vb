' Holds the canvas control's public settings and declares the events it raises to its host. Most
' properties simply read and write backing fields with no checks. ZoomFactor is the exception: it
' limits the value and re-centres the view. It recalculates the canvas rectangle, places the image
' offset around the old centre, and then updates the scroll bars and points before repainting.
Imports System.Math
Imports System.Drawing.Drawing2D
Imports FENTEDOR.BaseTools
Imports FENTEDOR.BaseTools.Drawing
Imports FENTEDOR.ColorPicker
Imports FENTEDOR.ExtendedPaint.Enums
Imports RtfPipe.Tokens

Partial Public Class CanvasBase
    Inherits UserControl

#Region "Properties"

#Region "Private Variables"

#End Region

#Region "Public Properties"

    Public Property ShowMenu As Boolean
        Get
            Return _ShowMenu
        End Get
        Set(ByVal value As Boolean)
            _ShowMenu = value
        End Set
    End Property

    Public Property Template As String
        Get
            Return _Template
        End Get
        Set(ByVal value As String)
            _Template = value
        End Set
    End Property

    Public Property ProjectMode As ProjectModes
        Get
            Return _ProjectMode
        End Get
        Set(ByVal value As ProjectModes)
            _ProjectMode = value
        End Set
    End Property


    Public Property BaseColor As String
        Get
            Return _BaseColor
        End Get
        Set(value As String)
            _BaseColor = value
        End Set
    End Property

    Public Property CustomBackColor() As String
        Get
            Return _CustomBackColor
        End Get
        Set(ByVal value As String)
            _CustomBackColor = value
        End Set
    End Property

    Public Property CustomColor() As Boolean
        Get
            Return _CustomColor
        End Get
        Set(ByVal Value As Boolean)
            _CustomColor = Value
        End Set
    End Property

    Public Property ZoomFactor As Double
        Get
            Return _zoomFactor
        End Get

        Set(ByVal value As Double)
            ' Any zoom below 0.1, including zero or a negative value, becomes 0.1. For example,
            ' 0.05 is stored as 0.1. This keeps the divisions by _zoomFactor further down finite
            ' and positive.
            If value < 0.1 Then value = 0.1
            _zoomFactor = value

            ' The centre of the visible image area is taken from SrcRect before
            ' CalculateCanvasRectangle runs. The view can then be re-centred on the same image
            ' point after the rectangles change.
            Dim oldImageCenter As PointF = New PointF(_imageXY.X + SrcRect.Width / 2, _imageXY.Y + SrcRect.Height / 2)
            CalculateCanvasRectangle()
            ' The new left edge is the old centre minus half the destination width in image units.
            ' For example, centre 500, DestRect.Width 800 and zoom 2 give 500 - 800/2/2 = 300. A
            ' centre of 100 would give -100, which Math.Max clamps to 0.
            _imageXY.X = Math.Max(CInt(oldImageCenter.X - Me.DestRect.Width / 2 / _zoomFactor), 0)
            _imageXY.Y = Math.Max(CInt(oldImageCenter.Y - Me.DestRect.Height / 2 / _zoomFactor), 0)

            ' The scroll bars are updated only after the new offset is set, so they reflect the
            ' re-centred view. Invalidate comes last so the repaint uses the updated offset and
            ' points.
            setScrollBars()
            ImageXYReset()
            SetPointsCurrent()
            Invalidate()
        End Set
    End Property
    Public Property Selectable As Boolean
        Get
            Return _Selectable
        End Get
        Set
            _Selectable = Value
        End Set
    End Property

    ''' <summary>
    ''' The getter hands out the list itself, not a copy. Changes a caller makes to it affect the
    ''' canvas's own list.
    ''' </summary>
    Public Property Points As List(Of PointF)
        Get
            Return _Points
        End Get

        Set
            _Points = Value
        End Set
    End Property

    ''' <summary>
    ''' The same path object is shared with callers. Setting the property replaces the reference
    ''' without disposing the previous path.
    ''' </summary>
    Public Property gPath As GraphicsPath
        Get
            Return _gPath
        End Get

        Set
            _gPath = Value
        End Set
    End Property


#End Region

#End Region 'Properties

#Region "Events"

    Public Event CanvasResize As CanvasResizeEventHandler
    Public Event IsSelected As Annotater.IsSelectedEventHandler
    Public Event NoneSelected As NoneSelectedEventHandler
    Public Event AddText As AddTextEventHandler
    Public Event AddImage As AddImageEventHandler
    Public Event ObjectAdded As ObjectAddedEventHandler
    Public Event DeleteObject As DeleteObjectEventHandler
    Public Event CheckProperties As CheckPropertiesEventHandler
    Public Event CoverStateChanged As CoverStateChangedEventHandler
    Public Event ChangeImage As ChangeImageEventHandler
    Public Event HistoryChanged As HistoryChangedEventHandler
    Public Event DuplicateLayer As DuplicateLayerEventHandler
    Public Event Cleared As ClearedEventHandler
    Public Event RefreshLayerList As RefreshLayerListEventHandler
    Public Event EditShape As EditShapeEventHandler
    Public Event EditTextContent As EditTextContentEventHandler
    Public Event EditProperties As EditPropertiesEventHandler
    Public Event PolylineConfirmed As PolylineConfirmedEventHandler
    Public Event DrawModeChanged As DrawModeChangedEventHandler
    Public Event CursorPosition As CursorPositionEventHandler

#End Region

End Class
