''' <summary>The product's icon and the activation state that the windows share.</summary>
Public NotInheritable Class LicenseCodes

    Public Enum ActivationResults
        None
    End Enum

    ''' <summary>What went wrong in an activation (none is made here: see frmActivate).</summary>
    Public Class ActivationError
    End Class

    Private Shared _icon As Icon

    ''' <summary>The icon of the product's windows: a blank placeholder until the host sets its own.</summary>
    Public Shared Property SoftwareIcon As Icon
        Get
            If _icon Is Nothing Then
                Using bmp As New Bitmap(32, 32)
                    _icon = Icon.FromHandle(bmp.GetHicon())
                End Using
            End If
            Return _icon
        End Get
        Set(value As Icon)
            _icon = value
        End Set
    End Property

    ''' <summary>True while an activation window has been constructed.</summary>
    Public Shared Property IsActivationWindowOpen As Boolean

End Class
