''' <summary>
''' Renderer for the canvas context menus: text, arrows, separators and the hovered item follow
''' mduCodes.GlobalForeColor, which the menus set from the host form before they open.
''' </summary>
Public Class MyRenderer
    Inherits ToolStripProfessionalRenderer

    Protected Overrides Sub OnRenderItemText(e As ToolStripItemTextRenderEventArgs)
        ' Disabled items keep the same fore colour at alpha 110 of 255, so they look dimmed.
        e.TextColor = If(e.Item.Enabled, mduCodes.GlobalForeColor, Color.FromArgb(110, mduCodes.GlobalForeColor))
        MyBase.OnRenderItemText(e)
    End Sub

    Protected Overrides Sub OnRenderArrow(e As ToolStripArrowRenderEventArgs)
        e.ArrowColor = mduCodes.GlobalForeColor
        MyBase.OnRenderArrow(e)
    End Sub

    Protected Overrides Sub OnRenderMenuItemBackground(e As ToolStripItemRenderEventArgs)
        ' Only an item that is both hovered and enabled gets the highlight; every other item keeps
        ' the base background.
        If e.Item.Selected AndAlso e.Item.Enabled Then
            Using b As New SolidBrush(Color.FromArgb(40, mduCodes.GlobalForeColor)), p As New Pen(Color.FromArgb(90, mduCodes.GlobalForeColor))
                ' The rectangle is inset 2 pixels at each side and ends one pixel short at the
                ' bottom, so the outline stays within the item.
                Dim r As New Rectangle(2, 0, e.Item.Width - 4, e.Item.Height - 1)
                e.Graphics.FillRectangle(b, r)
                e.Graphics.DrawRectangle(p, r)
            End Using
        Else
            MyBase.OnRenderMenuItemBackground(e)
        End If
    End Sub

    Protected Overrides Sub OnRenderSeparator(e As ToolStripSeparatorRenderEventArgs)
        Using p As New Pen(Color.FromArgb(80, mduCodes.GlobalForeColor))
            ' The base separator is not drawn; this line runs across the middle, 4 pixels in from
            ' each end.
            Dim y As Integer = e.Item.Height \ 2
            e.Graphics.DrawLine(p, 4, y, e.Item.Width - 4, y)
        End Using
    End Sub
End Class
