' Stand-in for vCardLib's enums: only the values that frmBarCode casts.
Namespace Enums

    Public Enum vCardVersion
        ''' <summary>vCard 3.0 (RFC 2426), the form that vCard.ToString writes.</summary>
        V3 = 2
    End Enum

    <Flags>
    Public Enum EmailAddressType
        None = 0
        Internet = 1
    End Enum

    <Flags>
    Public Enum TelephoneNumberType
        None = 0
        Work = 512
    End Enum

End Namespace
