' Stand-in for the DevExpress WinForms control suite, which can't be had here: TrackBarControl, ZoomTrackBarControl and ProgressBarControl.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository

Namespace DevExpress.XtraEditors.Repository

    Public Enum TrackBarAutoSizeMode
        [Default]
        Both
    End Enum

    Public Enum SmallChangeUseMode
        ArrowKeys
        [Set]
    End Enum

    Public Class RepositoryItemTrackBar
        Inherits RepositoryItem

        Private _minimum As Integer
        Private _maximum As Integer = 10
        Private _smallChange As Integer = 1
        Private _largeChange As Integer = 5
        Private _tickFrequency As Integer = 1
        Private _tickStyle As TickStyle = TickStyle.BottomRight

        ''' <summary>
        ''' LabelAppearance, Alignment, AutoSize, AutoSizeMode and SmallChangeUseMode are only
        ''' stored, and nothing in the control reads them; the inner bar always keeps AutoSize off
        ''' and takes its size from the control, whereas in DevExpress these settings change the
        ''' track bar's size, layout or key handling.
        ''' </summary>
        Public ReadOnly Property LabelAppearance As New AppearanceObject
        Public Property Alignment As VertAlignment
        Public Property AutoSize As Boolean = True
        Public Property AutoSizeMode As TrackBarAutoSizeMode
        Public Property SmallChangeUseMode As SmallChangeUseMode

        Public Property Minimum As Integer
            Get
                Return _minimum
            End Get
            Set(value As Integer)
                _minimum = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property Maximum As Integer
            Get
                Return _maximum
            End Get
            Set(value As Integer)
                _maximum = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property SmallChange As Integer
            Get
                Return _smallChange
            End Get
            Set(value As Integer)
                _smallChange = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property LargeChange As Integer
            Get
                Return _largeChange
            End Get
            Set(value As Integer)
                _largeChange = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property TickFrequency As Integer
            Get
                Return _tickFrequency
            End Get
            Set(value As Integer)
                _tickFrequency = value
                OnPropertiesChanged()
            End Set
        End Property

        Public Property TickStyle As TickStyle
            Get
                Return _tickStyle
            End Get
            Set(value As TickStyle)
                _tickStyle = value
                OnPropertiesChanged()
            End Set
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New TrackBarControl()
        End Function
    End Class

    ''' <summary>A zoom track bar: the left half of the track runs from Minimum to Middle, the right half from Middle to Maximum.</summary>
    Public Class RepositoryItemZoomTrackBar
        Inherits RepositoryItemTrackBar

        Private _middle As Integer

        Public Property Middle As Integer
            Get
                Return _middle
            End Get
            Set(value As Integer)
                _middle = value
                OnPropertiesChanged()
            End Set
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ZoomTrackBarControl()
        End Function
    End Class

    Public Class RepositoryItemProgressBar
        Inherits RepositoryItem

        ''' <summary>
        ''' These are plain properties that raise no OnPropertiesChanged, so a new Minimum or
        ''' Maximum set after construction reaches the inner ProgressBar only when something else
        ''' next calls OnPropertiesChanged; a DevExpress progress bar follows such a change at once.
        ''' </summary>
        Public Property Minimum As Integer
        Public Property Maximum As Integer = 100

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ProgressBarControl()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A slider (a WinForms TrackBar); Value and EditValue are its Integer position.</summary>
    <DefaultEvent("ValueChanged")>
    Public Class TrackBarControl
        Inherits BaseEdit

        Protected ReadOnly Bar As WheelTrackBar

        ''' <summary>A TrackBar that leaves the mouse wheel alone unless the settings allow it.</summary>
        Protected Class WheelTrackBar
            Inherits TrackBar
            Public Property AllowMouseWheel As Boolean = True
            Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
                If AllowMouseWheel Then MyBase.OnMouseWheel(e)
            End Sub
        End Class
        Private _syncing As Boolean

        Public Event ValueChanged As EventHandler

        Public Sub New()
            Bar = New WheelTrackBar With {.AutoSize = False}
            HostControl(Bar)
            AddHandler Bar.ValueChanged, Sub()
                                             If Not _syncing Then TakeEditValue(PositionToValue(Bar.Value))
                                         End Sub
            Size = New Size(104, 45)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemTrackBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemTrackBar
            Get
                Return CType(MyBase.Properties, RepositoryItemTrackBar)
            End Get
        End Property

        ''' <summary>The inner bar's range; the zoom bar maps it onto its values.</summary>
        Protected Overridable Function PositionToValue(position As Integer) As Integer
            Return position
        End Function

        Protected Overridable Function ValueToPosition(value As Integer) As Integer
            Return value
        End Function

        Protected Overridable Sub SetRange()
            Bar.Minimum = Math.Min(Properties.Minimum, Properties.Maximum)
            Bar.Maximum = Properties.Maximum
            Bar.SmallChange = Properties.SmallChange
            Bar.LargeChange = Properties.LargeChange
            Bar.TickFrequency = Math.Max(1, Properties.TickFrequency)
        End Sub

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If Bar Is Nothing Then Return
            _syncing = True
            SetRange()
            Bar.TickStyle = Properties.TickStyle
            Bar.AllowMouseWheel = Properties.AllowMouseWheel
            Bar.Enabled = Not Properties.ReadOnly
            _syncing = False
            ShowEditValue(EditValue)
        End Sub

        Public Property Value As Integer
            Get
                Return If(EditValue Is Nothing OrElse TypeOf EditValue Is DBNull, Properties.Minimum, Convert.ToInt32(EditValue))
            End Get
            Set(value As Integer)
                EditValue = value
            End Set
        End Property

        Public Overrides Property EditValue As Object
            Get
                Return MyBase.EditValue
            End Get
            Set(value As Object)
                If value IsNot Nothing AndAlso Not TypeOf value Is DBNull AndAlso Not Properties.IsLoading Then
                    value = Math.Max(Properties.Minimum, Math.Min(Properties.Maximum, Convert.ToInt32(value)))
                End If
                MyBase.EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If Bar Is Nothing Then Return
            Dim pos = ValueToPosition(If(value Is Nothing OrElse TypeOf value Is DBNull, Properties.Minimum, Convert.ToInt32(value)))
            _syncing = True
            Bar.Value = Math.Max(Bar.Minimum, Math.Min(Bar.Maximum, pos))
            _syncing = False
        End Sub

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            RaiseEvent ValueChanged(Me, EventArgs.Empty)
        End Sub
    End Class

    ''' <summary>A zoom slider: Middle sits at the centre of the track.</summary>
    Public Class ZoomTrackBarControl
        Inherits TrackBarControl

        Private Const Half As Integer = 100

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemZoomTrackBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemZoomTrackBar
            Get
                Return CType(MyBase.Properties, RepositoryItemZoomTrackBar)
            End Get
        End Property

        Private ReadOnly Property HasMiddle As Boolean
            Get
                Dim p = Properties
                Return p.Middle > p.Minimum AndAlso p.Middle < p.Maximum
            End Get
        End Property

        Protected Overrides Sub SetRange()
            MyBase.SetRange()
            If HasMiddle Then
                Bar.Minimum = 0
                Bar.Maximum = 2 * Half
                Bar.TickFrequency = Half
            End If
        End Sub

        Protected Overrides Function PositionToValue(position As Integer) As Integer
            If Not HasMiddle Then Return position
            Dim p = Properties
            If position <= Half Then Return p.Minimum + CInt(Math.Round((p.Middle - p.Minimum) * position / Half))
            Return p.Middle + CInt(Math.Round((p.Maximum - p.Middle) * (position - Half) / Half))
        End Function

        Protected Overrides Function ValueToPosition(value As Integer) As Integer
            If Not HasMiddle Then Return value
            Dim p = Properties
            If value <= p.Middle Then Return CInt(Math.Round(Half * (value - p.Minimum) / (p.Middle - p.Minimum)))
            Return Half + CInt(Math.Round(Half * (value - p.Middle) / (p.Maximum - p.Middle)))
        End Function
    End Class

    ''' <summary>A progress bar (a WinForms ProgressBar); EditValue is its position.</summary>
    Public Class ProgressBarControl
        Inherits BaseEdit

        Private ReadOnly _bar As ProgressBar

        Public Sub New()
            _bar = New ProgressBar()
            HostControl(_bar)
            Size = New Size(100, 18)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemProgressBar()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemProgressBar
            Get
                Return CType(MyBase.Properties, RepositoryItemProgressBar)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _bar Is Nothing Then Return
            _bar.Minimum = Properties.Minimum
            _bar.Maximum = Properties.Maximum
            ShowEditValue(EditValue)
        End Sub

        Protected Overrides Sub ShowEditValue(value As Object)
            If _bar Is Nothing Then Return
            Dim v = If(value Is Nothing OrElse TypeOf value Is DBNull, _bar.Minimum, Convert.ToInt32(value))
            _bar.Value = Math.Max(_bar.Minimum, Math.Min(_bar.Maximum, v))
        End Sub
    End Class

End Namespace
