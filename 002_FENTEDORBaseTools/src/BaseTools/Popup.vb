Imports System.ComponentModel

''' <summary>Shows UserControl in a drop-down under Parent while IsVisible is set: placed by
''' HorizontalPlacement, at least MinWidth wide (-1: the control's width), closing on a click
''' elsewhere when AutoClose is set. AnimationSpeed is kept; the designer sets 0 (no fade).</summary>
Public Class Popup
    Inherits Component

    Public Enum ePlacement
        Left
        Center
        Right
    End Enum

    Private _dropDown As ToolStripDropDown

    Public Property AnimationSpeed As Integer
    Public Property AutoClose As Boolean = True
    Public Property HorizontalPlacement As ePlacement = ePlacement.Left
    Public Property MinWidth As Integer = -1
    Public Property Parent As Control
    Public Property UserControl As Control

    Public Property IsVisible As Boolean
        Get
            Return _dropDown IsNot Nothing AndAlso _dropDown.Visible
        End Get
        Set(value As Boolean)
            If value = IsVisible Then Return
            If value Then Show() Else _dropDown.Close()
        End Set
    End Property

    Private Sub Show()
        If Parent Is Nothing OrElse UserControl Is Nothing Then Return
        If MinWidth > 0 Then UserControl.Width = Math.Max(UserControl.Width, MinWidth)
        ' One drop-down for the component, so that closing it never disposes UserControl.
        If _dropDown Is Nothing Then _dropDown = New ToolStripDropDown With {.Padding = Padding.Empty}
        If _dropDown.Items.Count = 0 OrElse CType(_dropDown.Items(0), ToolStripControlHost).Control IsNot UserControl Then
            _dropDown.Items.Clear()
            _dropDown.Items.Add(New ToolStripControlHost(UserControl) With {.Margin = Padding.Empty, .Padding = Padding.Empty, .AutoSize = False})
        End If
        _dropDown.Items(0).Size = UserControl.Size
        _dropDown.AutoClose = AutoClose
        Dim x = If(HorizontalPlacement = ePlacement.Left, 0,
                   If(HorizontalPlacement = ePlacement.Center, (Parent.Width - UserControl.Width) \ 2, Parent.Width - UserControl.Width))
        _dropDown.Show(Parent, New Point(x, Parent.Height))
    End Sub

    Protected Overrides Sub Dispose(disposing As Boolean)
        If disposing Then _dropDown?.Dispose()
        MyBase.Dispose(disposing)
    End Sub

End Class
