' Stand-in for the DevExpress WinForms control suite, which can't be had here: the list behind its item collections.
Imports System.Collections.ObjectModel

Namespace DevExpress.Utils

    ''' <summary>A collection that the designers fill with AddRange. The owner's added action runs for
    ''' each item put in; Changed is raised after each change, once for a whole AddRange.</summary>
    Public Class ItemList(Of T)
        Inherits Collection(Of T)

        Private ReadOnly _added As Action(Of T)
        Private _adding As Boolean

        Public Event Changed As EventHandler

        Friend Sub New(Optional added As Action(Of T) = Nothing)
            _added = added
        End Sub

        Public Sub AddRange(items As IEnumerable(Of T))
            _adding = True
            Try
                For Each i In items
                    Add(i)
                Next
            Finally
                _adding = False
            End Try
            OnChanged()
        End Sub

        Protected Overrides Sub InsertItem(index As Integer, item As T)
            MyBase.InsertItem(index, item)
            _added?.Invoke(item)
            If Not _adding Then OnChanged()
        End Sub

        Protected Overrides Sub RemoveItem(index As Integer)
            MyBase.RemoveItem(index)
            OnChanged()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            OnChanged()
        End Sub

        Protected Sub OnChanged()
            RaiseEvent Changed(Me, EventArgs.Empty)
        End Sub
    End Class

End Namespace
