''' <summary>
''' The icon of a file at one of the IconSize sizes (Small 16, Large 32, ExtraLarge 48, Jumbo 256
''' pixels). An .ico file gives its own image closest to that size; any other file gives the icon
''' associated with it.
''' </summary>
Public Module IconHelper
    ''' <param name="checkDisk">Not read (every caller passes False): a missing path gives the generic application icon.</param>
    Public Function GetIconFrom(ByVal path As String, ByVal size As IconSize, ByVal checkDisk As Boolean) As Icon
        Dim px As Integer
        Select Case size
            Case IconSize.Small : px = 16
            Case IconSize.Large : px = 32
            Case IconSize.ExtraLarge : px = 48
            Case Else : px = 256
        End Select
        Dim source As Icon = Nothing
        If IO.File.Exists(path) Then
            If path.EndsWith(".ico", StringComparison.OrdinalIgnoreCase) Then Return New Icon(path, px, px)
            source = Icon.ExtractAssociatedIcon(path)
        End If
        If source Is Nothing Then source = SystemIcons.Application
        Return New Icon(source, px, px)
    End Function
End Module
