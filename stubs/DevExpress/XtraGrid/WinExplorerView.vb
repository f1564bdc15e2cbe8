' Stand-in for the DevExpress WinForms control suite, which can't be had here: the explorer-style grid view (icons with captions, a ListView underneath).
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Base

Namespace DevExpress.XtraGrid.Views.WinExplorer

    ''' <summary>
    ''' Only these six styles exist here; DevExpress also has Tiles and Content styles.
    ''' </summary>
    Public Enum WinExplorerViewStyle
        [Default]
        ExtraLarge
        Large
        Medium
        Small
        List
    End Enum

    Public Class WinExplorerViewOptionsView
        Public Property Style As WinExplorerViewStyle
    End Class

    Public Class WinExplorerViewStyleOptions
        Public Property ImageSize As Size
        Public Property ImageToTextIndent As Integer = -1
        Public Property ItemWidth As Integer
    End Class

    Public Class WinExplorerViewOptionsViewStyles
        Public ReadOnly Property List As New WinExplorerViewStyleOptions With {.ImageSize = New Size(16, 16)}
        Public ReadOnly Property Medium As New WinExplorerViewStyleOptions With {.ImageSize = New Size(48, 48)}
        Public ReadOnly Property Content As New WinExplorerViewStyleOptions With {.ImageSize = New Size(32, 32)}
    End Class

    ''' <summary>Which columns give the item's caption and its image in each style.</summary>
    Public Class WinExplorerViewColumns
        Public Property TextColumn As GridColumn
        Public Property SmallImageColumn As GridColumn
        Public Property MediumImageColumn As GridColumn
        Public Property LargeImageColumn As GridColumn
        Public Property ExtraLargeImageColumn As GridColumn
    End Class

    ''' <summary>
    ''' These arguments carry nothing, not even which item was clicked, while the DevExpress
    ''' arguments describe the clicked item. Here the item under the mouse is passed to ChangeFocus
    ''' before the event is raised.
    ''' </summary>
    Public Class WinExplorerViewItemClickEventArgs
        Inherits EventArgs
    End Class

    Public Class WinExplorerViewItemDoubleClickEventArgs
        Inherits WinExplorerViewItemClickEventArgs
    End Class

    Public Delegate Sub WinExplorerViewItemClickEventHandler(sender As Object, e As WinExplorerViewItemClickEventArgs)
    Public Delegate Sub WinExplorerViewItemDoubleClickEventHandler(sender As Object, e As WinExplorerViewItemDoubleClickEventArgs)

    ''' <summary>Each row is an item: the image of the style's image column over (or beside) the text column.</summary>
    Public Class WinExplorerView
        Inherits ColumnView

        Private _list As ListView
        Private _filling As Boolean

        Public Event ItemClick As WinExplorerViewItemClickEventHandler
        Public Event ItemDoubleClick As WinExplorerViewItemDoubleClickEventHandler

        Public ReadOnly Property OptionsView As New WinExplorerViewOptionsView
        Public ReadOnly Property OptionsViewStyles As New WinExplorerViewOptionsViewStyles
        Public ReadOnly Property ColumnSet As New WinExplorerViewColumns

        Protected Overrides Function CreateViewControl() As Control
            _list = New ListView With {.MultiSelect = False, .HideSelection = False}
            AddHandler _list.SelectedIndexChanged,
                Sub()
                    If Not _filling AndAlso _list.SelectedIndices.Count > 0 Then ChangeFocus(_list.SelectedIndices(0))
                End Sub
            AddHandler _list.HandleCreated, Sub() If FocusedRowHandle >= 0 Then ShowFocusedRow(FocusedRowHandle)
            AddHandler _list.MouseClick,
                Sub(s, e)
                    Dim hit = _list.GetItemAt(e.X, e.Y)
                    If hit Is Nothing Then Return
                    ChangeFocus(hit.Index)
                    RaiseEvent ItemClick(Me, New WinExplorerViewItemClickEventArgs())
                End Sub
            AddHandler _list.MouseDoubleClick,
                Sub(s, e)
                    Dim hit = _list.GetItemAt(e.X, e.Y)
                    If hit Is Nothing Then Return
                    ChangeFocus(hit.Index)
                    RaiseEvent ItemDoubleClick(Me, New WinExplorerViewItemDoubleClickEventArgs())
                End Sub
            Return _list
        End Function

        Private Function ImageColumn() As GridColumn
            Select Case OptionsView.Style
                Case WinExplorerViewStyle.List, WinExplorerViewStyle.Small : Return If(ColumnSet.SmallImageColumn, ColumnSet.MediumImageColumn)
                Case WinExplorerViewStyle.Large : Return If(ColumnSet.LargeImageColumn, ColumnSet.MediumImageColumn)
                Case WinExplorerViewStyle.ExtraLarge : Return If(ColumnSet.ExtraLargeImageColumn, ColumnSet.LargeImageColumn)
                Case Else : Return If(ColumnSet.MediumImageColumn, ColumnSet.LargeImageColumn)
            End Select
        End Function

        ''' <summary>An Image, or the bytes of a bitmap file; anything else gives no image.</summary>
        Private Shared Function ToImage(value As Object) As Image
            If TypeOf value Is Image Then Return DirectCast(value, Image)
            Dim bytes = TryCast(value, Byte())
            If bytes Is Nothing Then Return Nothing
            Try
                Return Image.FromStream(New IO.MemoryStream(bytes))
            Catch ex As ArgumentException
                Return Nothing
            End Try
        End Function

        Protected Overrides Sub ShowRows()
            Dim list = DirectCast(ViewControl, ListView)
            Dim isList = OptionsView.Style = WinExplorerViewStyle.List
            ' Every style but List uses Medium's 48-pixel image size in large-icon view, so
            ' ExtraLarge, Large and Small look alike. DevExpress sizes each style from that
            ' style's own options. ImageToTextIndent is never read, and of the ItemWidth values
            ' only Content's is read, as the List column width.
            Dim styleOptions = If(isList, OptionsViewStyles.List, OptionsViewStyles.Medium)
            Dim images As New ImageList With {.ImageSize = styleOptions.ImageSize, .ColorDepth = ColorDepth.Depth32Bit}
            _filling = True
            Try
                list.BeginUpdate()
                list.Items.Clear()
                list.View = If(isList, View.Details, View.LargeIcon)
                list.Columns.Clear()
                If isList Then
                    ' One image-and-caption line per row.
                    list.HeaderStyle = ColumnHeaderStyle.None
                    list.FullRowSelect = True
                    list.Columns.Add("", If(OptionsViewStyles.Content.ItemWidth > 0, OptionsViewStyles.Content.ItemWidth, 250))
                End If
                list.LargeImageList = images
                list.SmallImageList = images
                Dim imageCol = ImageColumn()
                For Each row In Rows
                    Dim text = If(ColumnSet.TextColumn Is Nothing, "", Convert.ToString(CellValue(row, ColumnSet.TextColumn.FieldName)))
                    Dim item = list.Items.Add(text)
                    Dim img = If(imageCol Is Nothing, Nothing, ToImage(CellValue(row, imageCol.FieldName)))
                    If img IsNot Nothing Then
                        images.Images.Add(img)
                        item.ImageIndex = images.Images.Count - 1
                    End If
                Next
            Finally
                list.EndUpdate()
                _filling = False
            End Try
        End Sub

        Protected Overrides Sub ShowFocusedRow(rowHandle As Integer)
            Dim list = DirectCast(ViewControl, ListView)
            If rowHandle >= list.Items.Count Then Return
            _filling = True
            Try
                list.SelectedItems.Clear()
                list.Items(rowHandle).Selected = True
                list.Items(rowHandle).Focused = True
                list.EnsureVisible(rowHandle)
            Finally
                _filling = False
            End Try
        End Sub
    End Class

End Namespace
