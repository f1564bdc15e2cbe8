' Stand-in for the DevExpress WinForms control suite, which can't be had here: ListBoxControl, ImageListBoxControl, PictureEdit and SearchControl.
Imports System.ComponentModel
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    Public Enum PictureSizeMode
        Clip
        Zoom
        Squeeze
    End Enum

    Public Enum CameraMenuItemVisibility
        Auto
    End Enum

    ''' <summary>An item of an ImageListBoxControl: its text, value and image.</summary>
    Public Class ImageListBoxItem
        Public Sub New()
        End Sub
        Public Sub New(value As Object, description As String, imageIndex As Integer)
            Me.Value = value
            Me.Description = description
            ImageOptions.ImageIndex = imageIndex
        End Sub
        Public Property Value As Object
        Public Property Description As String = ""
        Public ReadOnly Property ImageOptions As New ImageOptions
        Public Overrides Function ToString() As String
            Return If(Description <> "", Description, Convert.ToString(Value))
        End Function
    End Class

    Public Class ContextButtonOptions
        Public Property AllowGlyphSkinning As Boolean
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A list box (a WinForms ListBox) with an Appearance.</summary>
    Public Class ListBoxControl
        Inherits ListBox
        Implements ISupportInitialize

        Public Sub New()
            IntegralHeight = False
            AddHandler Appearance.Changed, Sub() Appearance.ApplyTo(Me)
        End Sub

        Public ReadOnly Property Appearance As New AppearanceObject
        ''' <summary>
        ''' StyleController is only stored and nothing here reads it, whereas in DevExpress an
        ''' assigned style controller sets the control's look.
        ''' </summary>
        Public Property StyleController As Object

        Public ReadOnly Property ItemCount As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
            BeginUpdate()
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
            EndUpdate()
        End Sub
    End Class

    ''' <summary>A list box of ImageListBoxItems drawn with their image from ImageList.</summary>
    Public Class ImageListBoxControl
        Inherits ListBoxControl

        Public Sub New()
            DrawMode = DrawMode.OwnerDrawFixed
            ItemHeight = 20
        End Sub

        Public Property ImageList As Object
        Public Property HtmlImages As Object
        Public ReadOnly Property ContextButtonOptions As New XC.ContextButtonOptions

        Public Shadows ReadOnly Property SelectedItem As XC.ImageListBoxItem
            Get
                Return TryCast(MyBase.SelectedItem, XC.ImageListBoxItem)
            End Get
        End Property

        Protected Overrides Sub OnDrawItem(e As DrawItemEventArgs)
            MyBase.OnDrawItem(e)
            If e.Index < 0 OrElse e.Index >= Items.Count Then Return
            e.DrawBackground()
            Dim item = TryCast(Items(e.Index), XC.ImageListBoxItem)
            Dim x = e.Bounds.X + 2
            Dim list = TryCast(ImageList, ImageList)
            If item IsNot Nothing AndAlso list IsNot Nothing AndAlso item.ImageOptions.ImageIndex >= 0 AndAlso item.ImageOptions.ImageIndex < list.Images.Count Then
                Dim img = list.Images(item.ImageOptions.ImageIndex)
                e.Graphics.DrawImage(img, x, e.Bounds.Y + (e.Bounds.Height - img.Height) \ 2, img.Width, img.Height)
                x += img.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, Convert.ToString(Items(e.Index)), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height),
                                  e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.DrawFocusRectangle()
        End Sub

        Protected Overrides Sub OnFontChanged(e As EventArgs)
            MyBase.OnFontChanged(e)
            Dim list = TryCast(ImageList, ImageList)
            ItemHeight = Math.Max(Font.Height + 4, If(list Is Nothing, 0, list.ImageSize.Height + 2))
        End Sub
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemPictureEdit
        Inherits RepositoryItem

        Private _sizeMode As XC.PictureSizeMode

        ''' <summary>
        ''' ShowMenu and ShowCameraMenuItem are only stored and no context menu is built, whereas
        ''' the DevExpress PictureEdit offers a menu for cutting, copying, pasting, loading and
        ''' saving its image while ShowMenu is true.
        ''' </summary>
        Public Property ShowMenu As Boolean = True
        Public Property ShowCameraMenuItem As XC.CameraMenuItemVisibility

        Public Property SizeMode As XC.PictureSizeMode
            Get
                Return _sizeMode
            End Get
            Set(value As XC.PictureSizeMode)
                _sizeMode = value
                OnPropertiesChanged()
            End Set
        End Property

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New PictureEdit()
        End Function
    End Class

    Public Class RepositoryItemSearchControl
        Inherits RepositoryItemButtonEdit

        Public Property Client As Object

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New SearchControl()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>An image box (a WinForms PictureBox); Image and EditValue are its image.</summary>
    Public Class PictureEdit
        Inherits BaseEdit

        Private ReadOnly _picture As PictureBox

        Public Sub New()
            _picture = New PictureBox()
            HostControl(_picture)
            Size = New Size(100, 96)
            OnPropertiesChanged()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemPictureEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemPictureEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemPictureEdit)
            End Get
        End Property

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If _picture Is Nothing Then Return
            Select Case Properties.SizeMode
                ' Squeeze is shown as Zoom here, so a picture smaller than the box is enlarged;
                ' DevExpress Squeeze shrinks only pictures larger than the box and shows smaller
                ' ones at their own size.
                Case XC.PictureSizeMode.Zoom, XC.PictureSizeMode.Squeeze : _picture.SizeMode = PictureBoxSizeMode.Zoom
                Case XC.PictureSizeMode.Clip : _picture.SizeMode = PictureBoxSizeMode.Normal
                Case Else : _picture.SizeMode = PictureBoxSizeMode.StretchImage
            End Select
            _picture.BorderStyle = If(Properties.BorderStyle = XC.BorderStyles.NoBorder, BorderStyle.None, BorderStyle.FixedSingle)
        End Sub

        Public Property Image As Image
            Get
                Return TryCast(EditValue, Image)
            End Get
            Set(value As Image)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If _picture IsNot Nothing Then _picture.Image = TryCast(value, Image)
        End Sub
    End Class

    ''' <summary>A search box over a client control: each change of the text (after FindDelay) is passed to the
    ''' client as its find filter, when the client takes one (ISearchControlClient).</summary>
    Public Class SearchControl
        Inherits ButtonEdit

        Private ReadOnly _timer As New Timer()

        Public Sub New()
            AddHandler _timer.Tick, Sub()
                                        _timer.Stop()
                                        ApplyFilter()
                                    End Sub
            AddHandler Box.TextChanged, Sub()
                                            _timer.Stop()
                                            ' The delay is fixed at 300 ms here; DevExpress reads
                                            ' it from the FindDelay property of the search
                                            ' control's properties.
                                            _timer.Interval = 300
                                            _timer.Start()
                                        End Sub
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemSearchControl()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemSearchControl
            Get
                Return CType(MyBase.Properties, RepositoryItemSearchControl)
            End Get
        End Property

        Public Property Client As Object
            Get
                Return Properties.Client
            End Get
            Set(value As Object)
                Properties.Client = value
            End Set
        End Property

        Protected Overrides Sub OnButtonPressed(e As XC.ButtonPressedEventArgs)
            MyBase.OnButtonPressed(e)
            If e.Button.Kind = XC.ButtonPredefines.Clear Then
                Text = ""
                ApplyFilter()
            ElseIf e.Button.Kind = XC.ButtonPredefines.Search Then
                ApplyFilter()
            End If
        End Sub

        Private Sub ApplyFilter()
            Dim target = TryCast(Client, ISearchControlClient)
            If target IsNot Nothing Then target.ApplyFindFilter(Text)
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then _timer.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

    ''' <summary>A control that a SearchControl can filter (the grid stand-in implements it).</summary>
    Public Interface ISearchControlClient
        Sub ApplyFindFilter(text As String)
    End Interface

End Namespace
