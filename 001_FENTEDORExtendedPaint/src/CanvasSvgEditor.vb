Imports DevExpress.XtraEditors
Imports FENTEDOR.DataBase

''' <summary>
''' Edits the colours of an SVG layer: one row per colour of Obj.SvgObject.ColorList, the original
''' colour beside an editor for the colour it is drawn in. A change recolours the layer, redraws the
''' canvas and records the change for undo.
''' </summary>
Public Class CanvasSvgEditor

    Private _BaseCanvas As CanvasBase = Nothing
    Private _Obj As Annotater = Nothing
    Private _Loading As Boolean = False

    Public Property BaseCanvas() As CanvasBase
        Get
            Return _BaseCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _BaseCanvas = value
        End Set
    End Property

    ''' <summary>The SVG layer whose colours are listed; Nothing (or a layer without SVG) empties the list.</summary>
    Public Property Obj() As Annotater
        Get
            Return _Obj
        End Get
        Set(ByVal value As Annotater)
            _Obj = value
            LoadColors()
        End Set
    End Property

    ''' <summary>Set by the designer (always False): the colour list stays open.</summary>
    Public Property IsCollapsable As Boolean

    Private Sub LoadColors()
        _Loading = True
        pnlColors.SuspendLayout()
        For Each c As Control In pnlColors.Controls.Cast(Of Control).ToList()
            c.Dispose()
        Next
        pnlColors.Controls.Clear()
        If _Obj IsNot Nothing AndAlso _Obj.IsSVG AndAlso _Obj.SvgObject IsNot Nothing Then
            For Each col As Colors In _Obj.SvgObject.ColorList
                Dim swatch As New Label With {.Size = New Size(40, 22), .Margin = New Padding(3), .BorderStyle = BorderStyle.FixedSingle, .BackColor = SvgColor(col.From)}
                Dim edit As New ColorPickEdit With {.Size = New Size(pnlColors.ClientSize.Width - 60, 22), .Margin = New Padding(3), .Tag = col}
                edit.Color = SvgColor(col.ToColor)
                AddHandler edit.ColorChanged, AddressOf ColorEdit_ColorChanged
                pnlColors.Controls.Add(swatch)
                pnlColors.Controls.Add(edit)
                pnlColors.SetFlowBreak(edit, True)
            Next
        End If
        lblTitle.Text = If(pnlColors.Controls.Count = 0, "No SVG colour", "SVG Colours")
        pnlColors.ResumeLayout()
        _Loading = False
    End Sub

    ''' <summary>An SVG colour value (#hex, a name or rgb()), or Empty when it can't be read.</summary>
    Private Shared Function SvgColor(ByVal value As String) As Color
        Try
            Return HexToColor(value)
        Catch ex As Exception
            Return Color.Empty
        End Try
    End Function

    Private Sub ColorEdit_ColorChanged(sender As Object, e As EventArgs)
        If _Loading OrElse _Obj Is Nothing Then Exit Sub
        Dim edit As ColorPickEdit = DirectCast(sender, ColorPickEdit)
        DirectCast(edit.Tag, Colors).SetColor(edit.Color)
        _Obj.ColorCol = Serialization.SerializeObject(_Obj.SvgObject.ColorList)
        _Obj.RefreshSVG()
        If _BaseCanvas IsNot Nothing Then
            _BaseCanvas.Order(_BaseCanvas.CurrentAnnotator)
            _BaseCanvas.AssembleBitmap(False)
            _BaseCanvas.AddHistory()
        End If
    End Sub

End Class
