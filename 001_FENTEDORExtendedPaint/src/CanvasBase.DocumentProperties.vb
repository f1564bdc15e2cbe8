' Exposes the canvas control's document, editing and display state as properties over backing
' fields. Most are plain pass-throughs, but a few act on the control. IsDocSaved raises
' SaveStateChanged, and the Allow* flags show or hide context-menu items. Setting Image converts
' indexed bitmaps, then rebuilds the scroll bars, the composed bitmap and the offset, and hides or
' shows the control. Reading AnnotatedImage first clears the current selection.
Option Explicit On

Imports DevExpress.XtraBars
Imports FENTEDOR.ImageTools
Imports FENTEDOR.ExtendedPaint.Forms
Imports DevExpress.Utils.Drawing
Imports FENTEDOR.Colors
Imports System.ComponentModel
Imports System.Xml.Serialization
Imports System.Drawing.Imaging
Imports DevExpress.XtraGrid.Views.Tile.ViewInfo
Imports DevExpress.XtraGrid.Views.BandedGrid.ViewInfo
Imports System.ComponentModel.Design

Partial Public Class CanvasBase
    Inherits System.Windows.Forms.UserControl

#Region "Designer"

#End Region

#Region "Properties"

#Region "Editor Properties"

    ''' <summary>
    ''' WithEvents lets handlers in this class use Handles on this object's events. Assigning a new
    ''' annotator moves those handlers off the old object and onto the new one.
    ''' </summary>
    Public WithEvents CurrentAnnotator As Annotater

#End Region

#Region "Document Properties"

    Public Property IsInitialized() As Boolean
        Get
            Return _IsInitialized
        End Get
        Set(ByVal value As Boolean)
            _IsInitialized = value
        End Set
    End Property

    Public Property IsDocSaved() As Boolean
        Get
            Return _IsDocSaved
        End Get
        Set(ByVal value As Boolean)
            _IsDocSaved = value
            ' The event fires on every assignment, even when the value is unchanged, so listeners
            ' may see the same state twice.
            RaiseEvent SaveStateChanged(_IsDocSaved)
        End Set
    End Property

    Public Property HistoryList() As List(Of String)
        Get
            Return _HistoryList
        End Get
        Set(value As List(Of String))
            _HistoryList = value
        End Set
    End Property

    Public Property DeletedList() As List(Of String)
        Get
            Return _DeletedList
        End Get
        Set(value As List(Of String))
            _DeletedList = value
        End Set
    End Property

    Public Property MakingChange() As Boolean
        Get
            Return _MakingChange
        End Get
        Set(ByVal value As Boolean)
            _MakingChange = value
        End Set
    End Property

    Public Property SkipHistory() As Boolean
        Get
            Return _SkipHistory
        End Get
        Set(ByVal value As Boolean)
            _SkipHistory = value
        End Set
    End Property

    ''' <summary>
    ''' The selection is excluded from XML output, but the designer serializes the list's contents
    ''' rather than replacing the list reference.
    ''' </summary>
    <XmlIgnore>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
    Public Property SelectedList() As List(Of Annotater)
        Get
            Return _SelectedList
        End Get
        Set(value As List(Of Annotater))
            _SelectedList = value
        End Set
    End Property

    Public Property IsAlignBySlection() As Boolean
        Get
            Return _IsAlignBySlection
        End Get
        Set(ByVal value As Boolean)
            _IsAlignBySlection = value
        End Set
    End Property

    Public Property AllowDelete() As Boolean
        Get
            Return _AllowDelete
        End Get
        Set(ByVal value As Boolean)
            _AllowDelete = value
            ' Both delete-related menu items follow the flag. The stored flag is what the getter
            ' returns.
            ToolStripMenuItem3.Visible = _AllowDelete
            DeleteToolStripMenuItem.Visible = _AllowDelete
        End Set
    End Property

    Public Property AllowOrder() As Boolean
        Get
            Return _AllowOrder
        End Get
        Set(ByVal value As Boolean)
            _AllowOrder = value
            ' Both ordering menu items are toggled together.
            OrderToolStripMenuItem.Visible = _AllowOrder
            MoveCoverToFrontToolStripMenuItem.Visible = _AllowOrder
        End Set
    End Property

    Public Property AllowAddElements() As Boolean
        Get
            Return _AllowAddElements
        End Get
        Set(ByVal value As Boolean)
            _AllowAddElements = value
            ' Hiding these items does not stop code from adding elements directly. Only the menu
            ' entries disappear.
            AddNewImageToolStripMenuItem.Visible = _AllowAddElements
            AddNewTextToolStripMenuItem.Visible = _AllowAddElements
        End Set
    End Property

    Public Property AllowClearSelection() As Boolean
        Get
            Return _AllowClearSelection
        End Get
        Set(ByVal value As Boolean)
            _AllowClearSelection = value
            ClearSelectionToolStripMenuItem.Visible = _AllowClearSelection
        End Set
    End Property

#End Region

#Region "Layer and beyond"

    ''' <summary>
    ''' Content visibility makes the designer write the annotations in the list, not a new list
    ''' assignment.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Content)>
    Public Property gAnnotates() As List(Of Annotater)
        Get
            Return _gAnnotates
        End Get
        Set(ByVal value As List(Of Annotater))
            _gAnnotates = value
        End Set
    End Property

#End Region

#Region "Size Properties"

    Public Property DocumentDefaultSize As Size
        Get
            Return _DocumentDefaultSize
        End Get
        Set(value As Size)
            _DocumentDefaultSize = value
        End Set
    End Property

    Public Property ProjectUnit As String
        Get
            Return _ProjectUnit
        End Get
        Set(ByVal value As String)
            _ProjectUnit = value
        End Set
    End Property

    ''' <summary>
    ''' The value is stored as given, with no range check and no redraw.
    ''' </summary>
    Public Property Zoom() As Single
        Get
            Return _Zoom
        End Get
        Set(ByVal value As Single)
            _Zoom = value
        End Set
    End Property

    ''' <summary>
    ''' Kept out of both XML and designer serialization, so it must be rebuilt after loading.
    ''' </summary>
    <XmlIgnore>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)>
    Public Property ProjectDimensions() As Dimensions
        Get
            Return _ProjectDimensions
        End Get
        Set(ByVal value As Dimensions)
            _ProjectDimensions = value
        End Set
    End Property

#End Region

#Region "Other Properties"

    Public Property CanvasDrawMode() As DrawModes
        Get
            Return _DrawMode
        End Get
        Set(ByVal value As DrawModes)
            _DrawMode = value
        End Set
    End Property

#End Region

#Region "Read-onlys"

    Public ReadOnly Property IsProjectOpen() As Boolean
        Get
            ' A project counts as open exactly when a background image is set.
            If Me.Image Is Nothing Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public ReadOnly Property HasLayer() As Boolean
        Get
            ' The method returns False for a missing list or an empty list. It returns True once
            ' the list holds at least one annotation.
            If gAnnotates Is Nothing Then
                Return False
            ElseIf Not gAnnotates Is Nothing AndAlso gAnnotates.Count = 0 Then
                Return False
            ElseIf Not gAnnotates Is Nothing AndAlso gAnnotates.Count > 0 Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property

#End Region

#Region "Backing Images"

#Region "Base"

    ''' <summary>
    ''' Gets or sets the image behind annotations
    ''' </summary>
    Public Property Image() As Bitmap
        Get
            Return _Image
        End Get
        Set(ByVal value As Bitmap)

            If Not IsNothing(value) Then

                ' Graphics.FromImage cannot draw onto indexed-format bitmaps, so these are redrawn
                ' into a new Bitmap, which uses the default 32bpp ARGB format. For example, an
                ' 8bpp 640x480 image becomes a 640x480 32bpp copy. Other formats are kept by
                ' reference, not copied.
                Select Case value.PixelFormat
                    Case PixelFormat.Format1bppIndexed, PixelFormat.Format4bppIndexed, PixelFormat.Format8bppIndexed
                        _Image = New Bitmap(value.Width, value.Height)
                        Using g As Graphics = Graphics.FromImage(_Image)
                            g.DrawImage(value, 0, 0, value.Width, value.Height)
                        End Using
                    Case Else
                        _Image = value
                End Select

            Else
                _Image = Nothing
            End If

            ' For a non-null image, the scroll bars are recomputed from the new size before the
            ' annotated bitmap is assembled and the screen offset is reset.
            If Not IsNothing(_Image) Then
                Me.setScrollBars()
                Me.AssembleBitmap(False)
                Me.ImageXYReset()
            Else
                ' With no background, the composed bitmap is disposed and cleared, so
                ' AnnotatedImage then returns Nothing.
                If Not _annotatedImage Is Nothing Then _annotatedImage.Dispose()
                _annotatedImage = Nothing
            End If
            ' Visibility always follows the background image, so clearing Image hides the whole
            ' control.
            If Me._Image Is Nothing Then Me.Hide() Else Me.Show()
        End Set
    End Property

    ''' <summary>
    ''' Gets or sets the image with annotations drawn on the background.
    ''' </summary>
    Public Property AnnotatedImage() As Bitmap
        Get
            ' Every read clears the current annotation and any custom selection before returning.
            ' A read made only for display therefore also drops the user's selection.
            Me.UnselectCurrentAnotate()
            Me.ClearCustomSelection()
            Return _annotatedImage
        End Get
        Set(ByVal value As Bitmap)
            ' The bitmap is stored as given. Unlike the Image setter, this triggers no reassembly
            ' and no scroll-bar update.
            _annotatedImage = value
        End Set
    End Property

    ''' <summary>
    ''' point to translate from annotated image to screen coordinates
    ''' </summary>
    Public ReadOnly Property ImageXY() As Point
        Get
            ' Callers can only read this offset, because the property has no setter.
            Return _imageXY
        End Get
    End Property

    ''' <summary>
    ''' gets or sets image where annotations are drawn during ontimedraw events
    ''' </summary>
    Public Property OntimeDrawImage() As Bitmap
        Get
            Return _OntimeDrawImage
        End Get
        Set(ByVal value As Bitmap)
            ' The setter only replaces the reference. Nothing redraws or composes this bitmap
            ' here.
            _OntimeDrawImage = value
        End Set
    End Property

#End Region

#End Region

#End Region

End Class
