' Stand-in for the table of hidden strings that 002's frmActivate reads by id. The hidden text is
' not in this code and is not decoded: every id gives an empty string.
Namespace FENTEDOR.BaseTools

    Public NotInheritable Class StringLookup

        Public Shared Function GetString(id As Integer) As String
            Return ""
        End Function

    End Class

End Namespace
