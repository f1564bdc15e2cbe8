' Stand-in for vCardLib's deserializer: reads the cards of vCard text (2.1, 3.0 or 4.0 lines) into
' the properties that the stand-in's vCard has (no TYPE parameters); other properties are skipped.
Imports System.Text
Imports vCardLib.Enums
Imports vCardLib.Models

Namespace Deserialization

    Public Class vCardDeserializer

        Public Shared Function FromContent(content As String) As IEnumerable(Of vCard)
            Dim cards As New List(Of vCard)
            Dim card As vCard = Nothing
            ' Folded lines (a line break followed by a space or tab) are joined first.
            Dim unfolded As String = content.Replace(vbCrLf, vbLf).Replace(vbLf & " ", "").Replace(vbLf & vbTab, "")
            For Each line In unfolded.Split({vbLf, vbCr}, StringSplitOptions.RemoveEmptyEntries)
                Dim colon As Integer = line.IndexOf(":"c)
                If colon < 0 Then Continue For
                Dim head As String() = line.Substring(0, colon).Split(";"c)
                Dim prop As String = head(0).Substring(head(0).LastIndexOf("."c) + 1).ToUpperInvariant()
                Dim value As String = line.Substring(colon + 1)
                If prop = "BEGIN" Then
                    ' Every card is created as V3 whatever its VERSION line says, while vCardLib
                    ' itself takes the version from that line.
                    card = New vCard(vCardVersion.V3)
                    Continue For
                End If
                If card Is Nothing Then Continue For
                Dim parts As List(Of String) = SplitValue(value)
                Select Case prop
                    Case "END"
                        cards.Add(card)
                        card = Nothing
                    Case "N"
                        card.Name = New Name(Part(parts, 0), Part(parts, 1), Part(parts, 2), Part(parts, 3), Part(parts, 4))
                    Case "TITLE"
                        card.Title = String.Join(";", parts)
                    Case "ORG"
                        card.Organization = New Organization(Part(parts, 0), Part(parts, 1), Part(parts, 2))
                    Case "EMAIL"
                        card.EmailAddresses.Add(New EmailAddress With {.Value = String.Join(";", parts)})
                    Case "TEL"
                        card.PhoneNumbers.Add(New TelephoneNumber With {.Value = String.Join(";", parts)})
                End Select
            Next
            Return cards
        End Function

        Private Shared Function Part(parts As List(Of String), index As Integer) As String
            Return If(index < parts.Count, parts(index), "")
        End Function

        ''' <summary>Splits a value at its unescaped semicolons and undoes the text escapes.</summary>
        Private Shared Function SplitValue(value As String) As List(Of String)
            Dim parts As New List(Of String)
            Dim sb As New StringBuilder
            Dim i As Integer = 0
            While i < value.Length
                Dim c As Char = value(i)
                If c = "\"c AndAlso i + 1 < value.Length Then
                    i += 1
                    sb.Append(If(value(i) = "n"c OrElse value(i) = "N"c, vbLf, value(i)))
                ElseIf c = ";"c Then
                    parts.Add(sb.ToString())
                    sb.Clear()
                Else
                    sb.Append(c)
                End If
                i += 1
            End While
            parts.Add(sb.ToString())
            Return parts
        End Function

    End Class

End Namespace
