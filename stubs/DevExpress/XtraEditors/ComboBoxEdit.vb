' Stand-in for the DevExpress WinForms control suite, which can't be had here: ComboBoxEdit, ImageComboBoxEdit and LookUpEdit.
Imports System.ComponentModel
Imports DevExpress.XtraEditors.Repository
Imports XC = DevExpress.XtraEditors.Controls

Namespace DevExpress.XtraEditors.Controls

    ''' <summary>An item of an ImageComboBoxEdit: the text shown, the value it stands for and its image's index.</summary>
    Public Class ImageComboBoxItem
        Public Sub New()
        End Sub
        Public Sub New(description As String, value As Object, imageIndex As Integer)
            Me.Description = description
            Me.Value = value
            Me.ImageIndex = imageIndex
        End Sub
        Public Sub New(description As String, value As Object)
            Me.New(description, value, -1)
        End Sub
        Public Sub New(description As String, imageIndex As Integer)
            Me.New(description, description, imageIndex)
        End Sub
        Public Property Description As String = ""
        Public Property Value As Object
        Public Property ImageIndex As Integer = -1
        Public Overrides Function ToString() As String
            Return Description
        End Function
    End Class

    Public Class LookUpColumnInfo
        Public Sub New()
        End Sub
        Public Sub New(fieldName As String, caption As String)
            Me.FieldName = fieldName
            Me.Caption = caption
        End Sub
        Public Property FieldName As String = ""
        Public Property Caption As String = ""
        Public Property Visible As Boolean = True
    End Class

End Namespace

Namespace DevExpress.XtraEditors.Repository

    Public Class RepositoryItemComboBox
        Inherits RepositoryItemPopupBase

        Public Sub New()
            AddHandler Items.Changed, Sub() OnPropertiesChanged()
        End Sub

        Public ReadOnly Property Items As New Utils.ItemList(Of Object)
        ''' <summary>The image lists (WinForms ImageList) the items' ImageIndex points into.</summary>
        Public Property SmallImages As Object
        ''' <summary>
        ''' LargeImages is only stored and never read here: the box and the drop-down both take
        ''' their images from SmallImages, whereas DevExpress draws the drop-down items from
        ''' LargeImages when it is set.
        ''' </summary>
        Public Property LargeImages As Object

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ComboBoxEdit()
        End Function
    End Class

    Public Class RepositoryItemImageComboBox
        Inherits RepositoryItemComboBox

        Public Sub New()
            TextEditStyle = XC.TextEditStyles.DisableTextEditor
        End Sub

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New ImageComboBoxEdit()
        End Function
    End Class

    Public Class RepositoryItemLookUpEdit
        Inherits RepositoryItemComboBox

        Private _dataSource As Object

        Public Sub New()
            TextEditStyle = XC.TextEditStyles.DisableTextEditor
        End Sub

        ''' <summary>
        ''' Columns is only kept. The drop-down here is a plain list of each row's DisplayMember
        ''' text, whereas the DevExpress LookUpEdit shows these columns, with their captions, in its
        ''' drop-down.
        ''' </summary>
        Public ReadOnly Property Columns As New Utils.ItemList(Of XC.LookUpColumnInfo)
        Public Property DisplayMember As String = ""
        Public Property ValueMember As String = ""

        Public Property DataSource As Object
            Get
                Return _dataSource
            End Get
            Set(value As Object)
                _dataSource = value
                OnPropertiesChanged()
            End Set
        End Property

        ''' <summary>The rows of DataSource (a DataTable's DataRowViews, or the list's items).</summary>
        Public Function GetRows() As IList
            If _dataSource Is Nothing Then Return New Object() {}
            Return ListBindingHelper.GetList(_dataSource)
        End Function

        Public Shared Function GetMember(row As Object, member As String) As Object
            If row Is Nothing OrElse String.IsNullOrEmpty(member) Then Return row
            Dim p = TypeDescriptor.GetProperties(row).Find(member, True)
            Return If(p Is Nothing, row, p.GetValue(row))
        End Function

        Protected Overrides Function CreateEditorInstance() As BaseEdit
            Return New LookUpEdit()
        End Function
    End Class

End Namespace

Namespace DevExpress.XtraEditors

    ''' <summary>A text box with a drop-down list of Properties.Items; EditValue is the chosen item (or the typed text).</summary>
    <DefaultEvent("SelectedIndexChanged")>
    Public Class ComboBoxEdit
        Inherits PopupBaseEdit

        Private _list As ListBox
        Private _lastIndex As Integer = -1

        Public Event SelectedIndexChanged As EventHandler

        Public Sub New()
            AddHandler Box.MouseDown, Sub()
                                          If Properties.TextEditStyle <> XC.TextEditStyles.Standard Then ShowPopup()
                                      End Sub
            AddHandler Box.KeyDown, AddressOf Box_KeyDown
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemComboBox()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemComboBox)
            End Get
        End Property

        ''' <summary>How many entries the list holds.</summary>
        Protected Overridable ReadOnly Property EntryCount As Integer
            Get
                Return Properties.Items.Count
            End Get
        End Property

        ''' <summary>The EditValue choosing entry i gives.</summary>
        Protected Overridable Function EntryValue(i As Integer) As Object
            Return Properties.Items(i)
        End Function

        ''' <summary>The text shown for entry i.</summary>
        Protected Overridable Function EntryText(i As Integer) As String
            Return Convert.ToString(Properties.Items(i))
        End Function

        Protected Overridable Function EntryImage(i As Integer) As Image
            Return Nothing
        End Function

        Protected Shared Function SameValue(a As Object, b As Object) As Boolean
            If Object.Equals(a, b) Then Return True
            Return a IsNot Nothing AndAlso b IsNot Nothing AndAlso Not TypeOf a Is DBNull AndAlso Not TypeOf b Is DBNull AndAlso a.ToString() = b.ToString()
        End Function

        Public Property SelectedIndex As Integer
            Get
                Dim v = EditValue
                For i = 0 To EntryCount - 1
                    If SameValue(EntryValue(i), v) Then Return i
                Next
                Return -1
            End Get
            Set(value As Integer)
                EditValue = If(value >= 0 AndAlso value < EntryCount, EntryValue(value), Nothing)
            End Set
        End Property

        Public Property SelectedItem As Object
            Get
                Dim i = SelectedIndex
                Return If(i >= 0, EntryValue(i), Nothing)
            End Get
            Set(value As Object)
                EditValue = value
            End Set
        End Property

        Protected Overrides Sub ShowEditValue(value As Object)
            If Box Is Nothing Then Return
            Dim i = SelectedIndex
            Dim shown = If(i >= 0, EntryText(i), If(value Is Nothing OrElse TypeOf value Is DBNull, "", Convert.ToString(value)))
            If Box.Text <> shown Then Box.Text = shown
        End Sub

        Protected Overrides Function ParseText(text As String) As Object
            For i = 0 To EntryCount - 1
                If EntryText(i) = text Then Return EntryValue(i)
            Next
            Return If(Properties.TextEditStyle = XC.TextEditStyles.Standard, text, EditValue)
        End Function

        Protected Overrides Sub OnEditValueChanged()
            MyBase.OnEditValueChanged()
            Dim i = SelectedIndex
            If i <> _lastIndex Then
                _lastIndex = i
                RaiseEvent SelectedIndexChanged(Me, EventArgs.Empty)
            End If
        End Sub

        Protected Overrides Sub OnPropertiesChanged()
            MyBase.OnPropertiesChanged()
            If Box IsNot Nothing Then ShowEditValue(EditValue)
        End Sub

        Protected Overrides Function CreatePopupControl() As Control
            _list = New ListBox With {.BorderStyle = BorderStyle.None, .IntegralHeight = False, .DrawMode = DrawMode.OwnerDrawFixed}
            _list.ItemHeight = Math.Max(_list.Font.Height + 4, 18)
            AddHandler _list.DrawItem, AddressOf List_DrawItem
            AddHandler _list.MouseClick, Sub()
                                             If _list.SelectedIndex >= 0 Then
                                                 SelectedIndex = _list.SelectedIndex
                                                 ClosePopup()
                                             End If
                                         End Sub
            AddHandler _list.KeyDown, Sub(s, e)
                                          If e.KeyCode = Keys.Enter AndAlso _list.SelectedIndex >= 0 Then
                                              SelectedIndex = _list.SelectedIndex
                                              ClosePopup()
                                          ElseIf e.KeyCode = Keys.Escape Then
                                              ClosePopup()
                                          End If
                                      End Sub
            Return _list
        End Function

        Protected Overrides Sub OnPopupShowing()
            _list.Items.Clear()
            For i = 0 To EntryCount - 1
                _list.Items.Add(EntryText(i))
            Next
            _list.SelectedIndex = SelectedIndex
            ' The drop-down shows at most 7 rows here, a fixed count; DevExpress takes this count
            ' from the DropDownRows property, whose default is 7.
            _list.Height = _list.ItemHeight * Math.Max(1, Math.Min(EntryCount, 7)) + 2
            _list.Width = Width
        End Sub

        Private Sub List_DrawItem(sender As Object, e As DrawItemEventArgs)
            If e.Index < 0 Then Return
            e.DrawBackground()
            Dim x = e.Bounds.X + 2
            Dim img = EntryImage(e.Index)
            If img IsNot Nothing Then
                e.Graphics.DrawImage(img, x, e.Bounds.Y + (e.Bounds.Height - img.Height) \ 2, img.Width, img.Height)
                x += img.Width + 4
            End If
            TextRenderer.DrawText(e.Graphics, EntryText(e.Index), e.Font, New Rectangle(x, e.Bounds.Y, e.Bounds.Right - x, e.Bounds.Height),
                                  e.ForeColor, TextFormatFlags.VerticalCenter Or TextFormatFlags.Left)
            e.DrawFocusRectangle()
        End Sub

        Private Sub Box_KeyDown(sender As Object, e As KeyEventArgs)
            If e.Alt OrElse EntryCount = 0 Then Return
            If e.KeyCode = Keys.Up OrElse e.KeyCode = Keys.Down Then
                Dim i = SelectedIndex + If(e.KeyCode = Keys.Down, 1, -1)
                SelectedIndex = Math.Max(0, Math.Min(EntryCount - 1, i))
                e.Handled = True
            End If
        End Sub

        Protected Overrides Sub OnMouseWheel(e As MouseEventArgs)
            MyBase.OnMouseWheel(e)
            If Not Properties.AllowMouseWheel OrElse Not Focused OrElse EntryCount = 0 OrElse IsPopupOpen Then Return
            Dim i = SelectedIndex + If(e.Delta < 0, 1, -1)
            SelectedIndex = Math.Max(0, Math.Min(EntryCount - 1, i))
        End Sub
    End Class

    ''' <summary>A ComboBoxEdit over ImageComboBoxItems: shows each item's Description and image, EditValue is its Value.</summary>
    Public Class ImageComboBoxEdit
        Inherits ComboBoxEdit

        Private ReadOnly _picture As PictureBox

        Public Sub New()
            _picture = New PictureBox With {.Dock = DockStyle.Left, .Width = 0, .SizeMode = PictureBoxSizeMode.CenterImage}
            Controls.Add(_picture)
            Box.BringToFront()
        End Sub

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemImageComboBox()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemImageComboBox
            Get
                Return CType(MyBase.Properties, RepositoryItemImageComboBox)
            End Get
        End Property

        Private Function ItemAt(i As Integer) As XC.ImageComboBoxItem
            Return TryCast(Properties.Items(i), XC.ImageComboBoxItem)
        End Function

        Protected Overrides Function EntryValue(i As Integer) As Object
            Dim it = ItemAt(i)
            Return If(it Is Nothing, Properties.Items(i), it.Value)
        End Function

        Protected Overrides Function EntryText(i As Integer) As String
            Dim it = ItemAt(i)
            Return If(it Is Nothing, Convert.ToString(Properties.Items(i)), it.Description)
        End Function

        Protected Overrides Function EntryImage(i As Integer) As Image
            Dim it = ItemAt(i)
            Dim list = TryCast(Properties.SmallImages, ImageList)
            If it Is Nothing OrElse list Is Nothing OrElse it.ImageIndex < 0 OrElse it.ImageIndex >= list.Images.Count Then Return Nothing
            Return list.Images(it.ImageIndex)
        End Function

        Protected Overrides Sub ShowEditValue(value As Object)
            MyBase.ShowEditValue(value)
            If _picture Is Nothing Then Return
            Dim i = SelectedIndex
            _picture.Image = If(i >= 0, EntryImage(i), Nothing)
            _picture.Width = If(_picture.Image Is Nothing, 0, _picture.Image.Width + 4)
        End Sub
    End Class

    ''' <summary>A drop-down over the rows of Properties.DataSource: shows DisplayMember, EditValue is the ValueMember.</summary>
    Public Class LookUpEdit
        Inherits ComboBoxEdit

        Protected Overrides Function CreateProperties() As RepositoryItem
            Return New RepositoryItemLookUpEdit()
        End Function

        Public Shadows ReadOnly Property Properties As RepositoryItemLookUpEdit
            Get
                Return CType(MyBase.Properties, RepositoryItemLookUpEdit)
            End Get
        End Property

        Protected Overrides ReadOnly Property EntryCount As Integer
            Get
                Return Properties.GetRows().Count
            End Get
        End Property

        Protected Overrides Function EntryValue(i As Integer) As Object
            Return RepositoryItemLookUpEdit.GetMember(Properties.GetRows()(i), Properties.ValueMember)
        End Function

        Protected Overrides Function EntryText(i As Integer) As String
            Return Convert.ToString(RepositoryItemLookUpEdit.GetMember(Properties.GetRows()(i), Properties.DisplayMember))
        End Function
    End Class

End Namespace
