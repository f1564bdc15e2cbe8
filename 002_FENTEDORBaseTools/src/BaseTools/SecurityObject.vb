' Stand-in for the maker's decryption of licensed template-pack content (bound to a machine's
' hardware id and the pack's serial). Its cipher is the maker's and not known here, so this
' stand-in always refuses: nothing is decrypted.
Imports System.Security.Cryptography

Namespace Security

    Public NotInheritable Class SecurityObject

        Public Shared Function DecryptTextU(text As String, key As String) As String
            Throw New CryptographicException("Licensed template content can't be decrypted in this build.")
        End Function

    End Class

End Namespace
