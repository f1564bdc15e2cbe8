Imports System.Text.RegularExpressions

''' <summary>
''' The colours of an SVG image (fill, stroke and stop-color values, as attributes or in style
''' text), once each, as From/To pairs in ColorList. To starts equal to From; changing To (for
''' example with Colors.SetColor) recolours the image through Apply.
''' </summary>
<Serializable>
Public Class SvgColorExtractor
    Private Shared ReadOnly ColorValue As New Regex("(\b(?:fill|stroke|stop-color)\s*(?:=\s*[""']|:\s*))(rgba?\([^)]*\)|[^""';}\s]+)", RegexOptions.IgnoreCase)

    Public Property ColorList As ColorsList = New ColorsList

    Public Sub New()
    End Sub

    Public Sub New(ByVal svg As String)
        If String.IsNullOrEmpty(svg) Then Exit Sub
        Dim seen As New HashSet(Of String)(StringComparer.OrdinalIgnoreCase)
        For Each m As Match In ColorValue.Matches(svg)
            Dim v As String = m.Groups(2).Value.Trim
            If IsPaint(v) AndAlso seen.Add(v) Then ColorList.Add(v, v)
        Next
    End Sub

    Private Shared Function IsPaint(ByVal v As String) As Boolean
        Select Case v.ToLowerInvariant
            Case "", "none", "transparent", "inherit", "currentcolor", "initial", "unset"
                Return False
        End Select
        Return Not v.StartsWith("url(", StringComparison.OrdinalIgnoreCase)
    End Function

    ''' <summary>
    ''' Returns the SVG text with every listed colour whose To differs from its From replaced, in one
    ''' pass (so a chain A to B, B to C does not turn A into C).
    ''' </summary>
    Public Function Apply(ByVal svg As String) As String
        If String.IsNullOrEmpty(svg) OrElse ColorList Is Nothing OrElse ColorList.Count = 0 Then Return svg
        Dim map As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)
        For Each c As Colors In ColorList
            If Not String.IsNullOrEmpty(c.From) AndAlso Not String.IsNullOrEmpty(c.ToColor) AndAlso Not String.Equals(c.From, c.ToColor, StringComparison.OrdinalIgnoreCase) Then map(c.From) = c.ToColor
        Next
        If map.Count = 0 Then Return svg
        Return ColorValue.Replace(svg, Function(m As Match)
                                           Dim v As String = m.Groups(2).Value.Trim
                                           Return If(map.ContainsKey(v), m.Groups(1).Value & map(v), m.Value)
                                       End Function)
    End Function
End Class
