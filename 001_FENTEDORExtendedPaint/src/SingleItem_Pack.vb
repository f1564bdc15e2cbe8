' Holds one row of tblPacks as serializable fields. The ID constructor sets the name of the shared
' tblPacks table, asks FilterTable for the row, and copies its columns into fields. With no row,
' or through New(), fields keep their defaults with ID at -1. Properties pass values straight
' through.
Imports System.Runtime.Serialization.Formatters.Binary

<Serializable()> Public Class SingleItem_Pack
    Private _ID As Int32 = -1

    Private _clmPackName As String = ""
    Private _clmLogo As Byte() = Nothing
    Private _clmShell As Byte() = Nothing
    Private _clmIsSvg As Boolean = False
    Private _clmSerial As String = ""
    Private _clmTemplate As Boolean = False
    Private _clmColor As String = ""

    Sub New()

    End Sub

    Sub New(ByVal _mID As Int32)
        ' This changes the shared table object each time a pack is loaded by ID, before the lookup
        ' runs.
        tblPacks.TableName = "tblPacks"
        Dim row As DataRow = FilterTable(tblPacks, _mID)

        If Not row Is Nothing Then
            Me._ID = CInt(row("ID"))
            ' CStr, the unchecked CType and CBool below throw on DBNull, so clmPackName, clmLogo
            ' and clmIsSvg must be non-null in any row found; only clmShell, clmTemplate and
            ' clmColor are tested for null.
            Me._clmPackName = CStr(row("clmPackName"))
            Me._clmLogo = CType(row("clmLogo"), Byte())
            Me._clmShell = CType(IIf(IsDBNull(row("clmShell")), Nothing, row("clmShell")), Byte())
            Me._clmIsSvg = CBool(row("clmIsSvg"))
            Me._clmSerial = row("clmSerial").ToString
            ' If short-circuits, unlike IIf on the line above, and yields False for a null
            ' clmTemplate and an empty string for a null clmColor.
            Me._clmTemplate = CType(If(IsDBNull(row("clmTemplate")), False, row("clmTemplate")), Boolean)
            Me._clmColor = CType(If(IsDBNull(row("clmColor")), "", row("clmColor")), String)
        Else
            ' No row: fields reset to their declared defaults, matching an object built with
            ' New().
            Me._ID = -1

            Me._clmPackName = ""
            Me._clmLogo = Nothing
            Me._clmShell = Nothing
            Me._clmIsSvg = False
            Me._clmSerial = ""
            Me._clmTemplate = False
            Me._clmColor = ""
        End If
    End Sub

    Public Property ID() As Int32
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Int32)
            Me._ID = value
        End Set
    End Property
    Public Property clmPackName() As String
        Get
            Return Me._clmPackName
        End Get
        Set(ByVal value As String)
            Me._clmPackName = value
        End Set
    End Property
    Public Property clmLogo() As Byte()
        Get
            Return Me._clmLogo
        End Get
        Set(ByVal value As Byte())
            Me._clmLogo = value
        End Set
    End Property
    Public Property clmShell() As Byte()
        Get
            Return Me._clmShell
        End Get
        Set(ByVal value As Byte())
            Me._clmShell = value
        End Set
    End Property
    Public Property clmIsSvg() As Boolean
        Get
            Return Me._clmIsSvg
        End Get
        Set(ByVal value As Boolean)
            Me._clmIsSvg = value
        End Set
    End Property
    Public Property clmSerial() As String
        Get
            Return Me._clmSerial
        End Get
        Set(ByVal value As String)
            Me._clmSerial = value
        End Set
    End Property
    Public Property clmTemplate() As Boolean
        Get
            Return Me._clmTemplate
        End Get
        Set(ByVal value As Boolean)
            Me._clmTemplate = value
        End Set
    End Property
    Public Property clmColor() As String
        Get
            Return Me._clmColor
        End Get
        Set(ByVal value As String)
            Me._clmColor = value
        End Set
    End Property
End Class
