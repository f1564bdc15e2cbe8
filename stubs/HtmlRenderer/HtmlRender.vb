' Stand-in for HtmlRenderer.WinForms' HtmlRender (TheArtOfDev.HtmlRenderer.WinForms), which no
' registry here serves: only MeasureGdiPlus. It lays the HTML's text out with GDI+ in the given
' width: block tags and <br> break lines, words wrap at maxWidth, and each run is measured in the
' font that its tags and inline styles give (font-family, font-size, font-weight, font-style,
' text-decoration). Margins, padding, table columns and images take no room.
Imports System.Net
Imports System.Text.RegularExpressions

Namespace TheArtOfDev.HtmlRenderer.WinForms

    Public NotInheritable Class HtmlRender

        Private Shared ReadOnly BlockTags As String() = {"p", "div", "li", "ul", "ol", "h1", "h2", "h3", "h4", "h5", "h6", "tr", "table", "blockquote", "pre"}
        Private Shared ReadOnly VoidTags As String() = {"br", "img", "hr", "meta", "link", "input", "col", "wbr"}
        Private Shared ReadOnly Tokens As New Regex("<!--.*?-->|<(/?)([a-zA-Z][a-zA-Z0-9]*)([^>]*)>|([^<]+)", RegexOptions.Singleline)
        Private Shared ReadOnly StyleAttr As New Regex("style\s*=\s*(""([^""]*)""|'([^']*)')", RegexOptions.IgnoreCase)

        Private Class TextStyle
            Public Tag As String
            Public Family As String
            Public Size As Single
            Public Style As FontStyle
        End Class

        ''' <summary>
        ''' The size of the HTML laid out maxWidth pixels wide (no wrapping when 0 or less). The CSS
        ''' data and the stylesheet and image load handlers are not used.
        ''' </summary>
        Public Shared Function MeasureGdiPlus(g As Graphics, html As String, Optional maxWidth As Single = 0, Optional cssData As Object = Nothing, Optional stylesheetLoad As Object = Nothing, Optional imageLoad As Object = Nothing) As SizeF
            Dim stack As New List(Of TextStyle) From {New TextStyle With {.Tag = "", .Family = FontFamily.GenericSansSerif.Name, .Size = 11, .Style = FontStyle.Regular}}
            Dim fmt As StringFormat = CType(StringFormat.GenericTypographic.Clone(), StringFormat)
            fmt.FormatFlags = fmt.FormatFlags Or StringFormatFlags.MeasureTrailingSpaces
            Dim x, lineHeight, height, width, space As Single
            Dim lastHeight As Single = 0

            ' Ends the current line; an empty line counts only when forced (a <br> on its own).
            Dim endLine = Sub(forced As Boolean)
                              If x = 0 AndAlso lineHeight = 0 AndAlso Not forced Then Return
                              height += If(lineHeight > 0, lineHeight, lastHeight)
                              width = Math.Max(width, x)
                              x = 0 : lineHeight = 0 : space = 0
                          End Sub

            For Each m As Match In Tokens.Matches(If(html, ""))
                Dim cur As TextStyle = stack(stack.Count - 1)
                If m.Groups(4).Success Then
                    Using f As New Font(cur.Family, cur.Size, cur.Style, GraphicsUnit.Point)
                        lastHeight = f.GetHeight(g)
                        For Each word As Match In Regex.Matches(WebUtility.HtmlDecode(m.Value), "[^\s]+|\s+")
                            If Char.IsWhiteSpace(word.Value(0)) Then
                                If x > 0 Then space = g.MeasureString(" ", f, PointF.Empty, fmt).Width
                                Continue For
                            End If
                            Dim w As Single = g.MeasureString(word.Value, f, PointF.Empty, fmt).Width
                            If maxWidth > 0 AndAlso x > 0 AndAlso x + space + w > maxWidth Then endLine(False)
                            x += space + w
                            space = 0
                            lineHeight = Math.Max(lineHeight, lastHeight)
                        Next
                    End Using
                ElseIf m.Groups(2).Success Then
                    Dim tag As String = m.Groups(2).Value.ToLowerInvariant()
                    If tag = "br" Then
                        endLine(True)
                    ElseIf m.Groups(1).Value = "/" Then
                        Dim i As Integer = stack.FindLastIndex(Function(s) s.Tag = tag)
                        If i > 0 Then stack.RemoveRange(i, stack.Count - i)
                    ElseIf Not VoidTags.Contains(tag) Then
                        stack.Add(Opened(cur, tag, m.Groups(3).Value))
                    End If
                    If BlockTags.Contains(tag) Then endLine(False)
                End If
            Next
            endLine(False)
            fmt.Dispose()
            Return New SizeF(width, height)
        End Function

        ''' <summary>The style inside an opening tag: the tag's own effect, then its inline style.</summary>
        Private Shared Function Opened(parent As TextStyle, tag As String, attributes As String) As TextStyle
            Dim s As New TextStyle With {.Tag = tag, .Family = parent.Family, .Size = parent.Size, .Style = parent.Style}
            Select Case tag
                Case "b", "strong" : s.Style = s.Style Or FontStyle.Bold
                Case "i", "em" : s.Style = s.Style Or FontStyle.Italic
                Case "u" : s.Style = s.Style Or FontStyle.Underline
                Case "s", "strike", "del" : s.Style = s.Style Or FontStyle.Strikeout
                Case "h1", "h2", "h3", "h4", "h5", "h6"
                    s.Style = s.Style Or FontStyle.Bold
                    s.Size = parent.Size * {2.0F, 1.5F, 1.17F, 1.0F, 0.83F, 0.67F}(CInt(tag.Substring(1)) - 1)
            End Select
            Dim attr As Match = StyleAttr.Match(attributes)
            If Not attr.Success Then Return s
            For Each decl In WebUtility.HtmlDecode(attr.Groups(2).Value & attr.Groups(3).Value).Split(";"c)
                Dim colon As Integer = decl.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim value As String = decl.Substring(colon + 1).Trim().ToLowerInvariant()
                Select Case decl.Substring(0, colon).Trim().ToLowerInvariant()
                    Case "font-family"
                        s.Family = decl.Substring(colon + 1).Split(","c)(0).Trim().Trim(""""c, "'"c)
                    Case "font-size"
                        Dim n As Match = Regex.Match(value, "^(\d*\.?\d+)\s*(pt|px|em|%)?")
                        If n.Success Then
                            Dim v As Single = Single.Parse(n.Groups(1).Value, Globalization.CultureInfo.InvariantCulture)
                            Select Case n.Groups(2).Value
                                Case "px" : v *= 0.75F
                                Case "em" : v *= parent.Size
                                Case "%" : v *= parent.Size / 100
                            End Select
                            If v > 0 Then s.Size = v
                        End If
                    Case "font-weight"
                        Dim bold As Boolean = value.StartsWith("bold") OrElse (IsNumeric(value) AndAlso Val(value) >= 600)
                        s.Style = If(bold, s.Style Or FontStyle.Bold, s.Style And Not FontStyle.Bold)
                    Case "font-style"
                        s.Style = If(value = "normal", s.Style And Not FontStyle.Italic, s.Style Or FontStyle.Italic)
                    Case "text-decoration"
                        If value.Contains("underline") Then s.Style = s.Style Or FontStyle.Underline
                        If value.Contains("line-through") Then s.Style = s.Style Or FontStyle.Strikeout
                End Select
            Next
            Return s
        End Function

    End Class

End Namespace
