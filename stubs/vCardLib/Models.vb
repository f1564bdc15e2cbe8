' Stand-in for vCardLib's models: the vCard and the parts of it that frmBarCode sets and reads.
Imports System.Text
Imports vCardLib.Enums

Namespace Models

    Public Structure Name
        Public Sub New(familyName As String, givenName As String, additionalNames As String, honorificPrefix As String, honorificSuffix As String)
            Me.FamilyName = familyName
            Me.GivenName = givenName
            Me.AdditionalNames = additionalNames
            Me.HonorificPrefix = honorificPrefix
            Me.HonorificSuffix = honorificSuffix
        End Sub
        Public Property FamilyName As String
        Public Property GivenName As String
        Public Property AdditionalNames As String
        Public Property HonorificPrefix As String
        Public Property HonorificSuffix As String
    End Structure

    Public Structure Organization
        Public Sub New(name As String, unit1 As String, unit2 As String)
            Me.Name = name
            Me.Unit1 = unit1
            Me.Unit2 = unit2
        End Sub
        Public Property Name As String
        Public Property Unit1 As String
        Public Property Unit2 As String
    End Structure

    Public Class EmailAddress
        Public Property Type As EmailAddressType
        Public Property Value As String
    End Class

    Public Class TelephoneNumber
        Public Property Type As TelephoneNumberType
        Public Property Value As String
    End Class

    Public Class vCard
        Public Sub New(version As vCardVersion)
            Me.Version = version
        End Sub

        Public Property Version As vCardVersion
        Public Property Name As Name?
        Public Property Title As String
        Public Property Organization As Organization?
        Public Property EmailAddresses As New List(Of EmailAddress)
        Public Property PhoneNumbers As New List(Of TelephoneNumber)

        ''' <summary>The card as vCard 3.0 text, CRLF line ends.</summary>
        Public Overrides Function ToString() As String
            Dim sb As New StringBuilder
            Dim n As Name = Name.GetValueOrDefault()
            sb.Append("BEGIN:VCARD" & vbCrLf & "VERSION:3.0" & vbCrLf)
            sb.Append("N:" & JoinEscaped(n.FamilyName, n.GivenName, n.AdditionalNames, n.HonorificPrefix, n.HonorificSuffix) & vbCrLf)
            sb.Append("FN:" & Escape(String.Join(" ", {n.HonorificPrefix, n.GivenName, n.AdditionalNames, n.FamilyName, n.HonorificSuffix}.Where(Function(s) Not String.IsNullOrEmpty(s)))) & vbCrLf)
            If Not String.IsNullOrEmpty(Title) Then sb.Append("TITLE:" & Escape(Title) & vbCrLf)
            If Organization.HasValue Then sb.Append("ORG:" & JoinEscaped(Organization.Value.Name, Organization.Value.Unit1, Organization.Value.Unit2) & vbCrLf)
            For Each e In EmailAddresses
                sb.Append("EMAIL" & TypeParam(e.Type) & ":" & Escape(e.Value) & vbCrLf)
            Next
            For Each p In PhoneNumbers
                sb.Append("TEL" & TypeParam(p.Type) & ":" & Escape(p.Value) & vbCrLf)
            Next
            sb.Append("END:VCARD" & vbCrLf)
            Return sb.ToString()
        End Function

        Private Shared Function TypeParam(type As [Enum]) As String
            If Convert.ToInt64(type) = 0 Then Return ""
            Return ";TYPE=" & type.ToString().Replace(", ", ",").ToUpperInvariant()
        End Function

        Private Shared Function JoinEscaped(ParamArray parts As String()) As String
            Return String.Join(";", parts.Select(AddressOf Escape))
        End Function

        ''' <summary>RFC 2426 text escaping: backslash, comma, semicolon and line breaks.</summary>
        Private Shared Function Escape(s As String) As String
            If s Is Nothing Then Return ""
            Return s.Replace("\", "\\").Replace(",", "\,").Replace(";", "\;").Replace(vbCrLf, "\n").Replace(vbLf, "\n")
        End Function
    End Class

End Namespace
