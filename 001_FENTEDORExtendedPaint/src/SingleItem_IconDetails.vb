' Holds one row of the tblPacksDetails table as plain fields so it can be passed around and
' binary-serialized. The ID constructor asks FilterTable for the row in tblPacksDetails and copies
' each column into its matching field. Database nulls become Nothing in byte-array columns and
' empty strings in text columns. When no row comes back, every field keeps its default, which is
' also what the parameterless constructor leaves, with ID and clmPackID at -1. Each property reads
' or writes its field directly with no checks.
Imports System.Runtime.Serialization.Formatters.Binary

''' <summary>
''' Serializable requires every field to be serializable; all fields here are Int32, String or
''' Byte(), so adding a field of a non-serializable type would make serializing an instance fail.
''' </summary>
<Serializable()> Public Class SingleItem_IconDetails
    ''' <summary>
    ''' -1 marks an object that did not come from a row: both the parameterless constructor and the
    ''' no-match branch leave it there.
    ''' </summary>
    Private _ID As Int32 = -1

    ''' <summary>
    ''' Also -1 until loaded; a found row must hold a non-null value here because the constructor
    ''' converts it with CInt.
    ''' </summary>
    Private _clmPackID As Int32 = -1

    ''' <summary>
    ''' Binary columns; Nothing stands for a database null or an unloaded object, so readers must
    ''' check for Nothing before using the bytes.
    ''' </summary>
    Private _clmImage As Byte() = Nothing
    Private _clmShell As Byte() = Nothing
    Private _clmIcon As Byte() = Nothing
    Private _clmLayer_0 As Byte() = Nothing
    ''' <summary>
    ''' Layers 1 and 3 are text while 0, 2 and 4 are byte arrays; the constructor reads the two
    ''' kinds differently, so changing a column's type means changing its line there too.
    ''' </summary>
    Private _clmLayer_1 As String = ""
    Private _clmLayer_2 As Byte() = Nothing
    Private _clmLayer_3 As String = ""
    Private _clmLayer_4 As Byte() = Nothing

    ''' <summary>
    ''' Text columns start as empty strings, the same value the constructor gives for a database
    ''' null, so an empty string cannot tell a null column from an empty one.
    ''' </summary>
    Private _clmNormal As String = ""
    Private _clmDouble As String = ""
    Private _clmTitle As String = ""

    Private _clmThumb_0 As String = ""
    Private _clmThumb_1 As String = ""
    Private _clmThumb_2 As String = ""

    Private _clmBackMask As String = ""
    Private _clmFrontMask As String = ""
    Private _clmColor As String = ""
    Private _clmColors As String = ""
    Private _clmNormalVariables As String = ""
    Private _clmDoubleVariables As String = ""
    Private _clmDefaultBackColor As String = ""
    Private _clmCoverTransform As String = ""
    Private _clmBackTransform As String = ""


    Sub New()

    End Sub

    Sub New(ByVal _mID As Int32)
        ' The row is whatever FilterTable returns for tblPacksDetails and this ID; Nothing sends
        ' control to the Else branch.
        Dim row As DataRow = FilterTable(tblPacksDetails, _mID)

        If Not row Is Nothing Then
            ' CInt throws on DBNull, so the ID and clmPackID columns must not be null in a row
            ' that is found.
            Me._ID = CInt(row("ID"))

            Me._clmPackID = CInt(row("clmPackID"))

            ' IIf evaluates both branches but returns one; the IsDBNull test matters because CType
            ' of DBNull.Value to Byte() throws InvalidCastException. A null clmImage gives
            ' Nothing, a stored blob gives its Byte().
            Me._clmImage = CType(IIf(IsDBNull(row("clmImage")), Nothing, row("clmImage")), Byte())
            Me._clmShell = CType(IIf(IsDBNull(row("clmShell")), Nothing, row("clmShell")), Byte())
            Me._clmIcon = CType(IIf(IsDBNull(row("clmIcon")), Nothing, row("clmIcon")), Byte())
            Me._clmLayer_0 = CType(IIf(IsDBNull(row("clmLayer_0")), Nothing, row("clmLayer_0")), Byte())
            ' Text columns use ToString, which turns DBNull into an empty string, so no null test
            ' is needed; a non-string column value comes back as its ToString text.
            Me._clmLayer_1 = row("clmLayer_1").ToString
            Me._clmLayer_2 = CType(IIf(IsDBNull(row("clmLayer_2")), Nothing, row("clmLayer_2")), Byte())
            Me._clmLayer_3 = row("clmLayer_3").ToString
            Me._clmLayer_4 = CType(IIf(IsDBNull(row("clmLayer_4")), Nothing, row("clmLayer_4")), Byte())

            Me._clmNormal = row("clmNormal").ToString
            Me._clmDouble = row("clmDouble").ToString
            Me._clmTitle = row("clmTitle").ToString
            Me._clmThumb_0 = row("clmThumb_0").ToString
            Me._clmThumb_1 = row("clmThumb_1").ToString
            Me._clmThumb_2 = row("clmThumb_2").ToString
            Me._clmBackMask = row("clmBackMask").ToString
            Me._clmFrontMask = row("clmFrontMask").ToString
            Me._clmColor = row("clmColor").ToString
            Me._clmColors = row("clmColors").ToString
            Me._clmNormalVariables = row("clmNormalVariables").ToString
            Me._clmDoubleVariables = row("clmDoubleVariables").ToString
            Me._clmDefaultBackColor = row("clmDefaultBackColor").ToString
            Me._clmCoverTransform = row("clmCoverTransform").ToString
            Me._clmBackTransform = row("clmBackTransform").ToString
        Else
            ' No row found: every field is set to the same defaults the field declarations give,
            ' so the object matches one built with New() and ID stays -1.
            Me._ID = -1

            Me._clmPackID = -1

            Me._clmImage = Nothing
            Me._clmShell = Nothing
            Me._clmIcon = Nothing
            Me._clmLayer_0 = Nothing
            Me._clmLayer_1 = ""
            Me._clmLayer_2 = Nothing
            Me._clmLayer_3 = ""
            Me._clmLayer_4 = Nothing

            Me._clmNormal = ""
            Me._clmDouble = ""
            Me._clmTitle = ""
            Me._clmThumb_0 = ""
            Me._clmThumb_1 = ""
            Me._clmThumb_2 = ""
            Me._clmBackMask = ""
            Me._clmFrontMask = ""
            Me._clmColor = ""
            Me._clmColors = ""
            Me._clmNormalVariables = ""
            Me._clmDoubleVariables = ""
            Me._clmDefaultBackColor = ""
            Me._clmCoverTransform = ""
            Me._clmBackTransform = ""
        End If
    End Sub

    ''' <summary>
    ''' Setting ID or clmPackID only changes the field; nothing is reloaded from the table.
    ''' </summary>
    Public Property ID() As Int32
        Get
            Return Me._ID
        End Get
        Set(ByVal value As Int32)
            Me._ID = value
        End Set
    End Property
    Public Property clmPackID() As Int32
        Get
            Return Me._clmPackID
        End Get
        Set(ByVal value As Int32)
            Me._clmPackID = value
        End Set
    End Property
    Public Property clmImage() As Byte()
        Get
            Return Me._clmImage
        End Get
        Set(ByVal value As Byte())
            Me._clmImage = value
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
    Public Property clmIcon() As Byte()
        Get
            Return Me._clmIcon
        End Get
        Set(ByVal value As Byte())
            Me._clmIcon = value
        End Set
    End Property
    Public Property clmLayer_0() As Byte()
        Get
            Return Me._clmLayer_0
        End Get
        Set(ByVal value As Byte())
            Me._clmLayer_0 = value
        End Set
    End Property
    ''' <summary>
    ''' Defaults to an empty string rather than Nothing, unlike the byte-array layers around it.
    ''' </summary>
    Public Property clmLayer_1() As String
        Get
            Return Me._clmLayer_1
        End Get
        Set(ByVal value As String)
            Me._clmLayer_1 = value
        End Set
    End Property
    Public Property clmLayer_2() As Byte()
        Get
            Return Me._clmLayer_2
        End Get
        Set(ByVal value As Byte())
            Me._clmLayer_2 = value
        End Set
    End Property
    Public Property clmLayer_3() As String
        Get
            Return Me._clmLayer_3
        End Get
        Set(ByVal value As String)
            Me._clmLayer_3 = value
        End Set
    End Property
    Public Property clmLayer_4() As Byte()
        Get
            Return Me._clmLayer_4
        End Get
        Set(ByVal value As Byte())
            Me._clmLayer_4 = value
        End Set
    End Property

    Public Property clmNormal() As String
        Get
            Return Me._clmNormal
        End Get
        Set(ByVal value As String)
            Me._clmNormal = value
        End Set
    End Property
    Public Property clmDouble() As String
        Get
            Return Me._clmDouble
        End Get
        Set(ByVal value As String)
            Me._clmDouble = value
        End Set
    End Property
    Public Property clmTitle() As String
        Get
            Return Me._clmTitle
        End Get
        Set(ByVal value As String)
            Me._clmTitle = value
        End Set
    End Property

    Public Property clmThumb_0() As String
        Get
            Return Me._clmThumb_0
        End Get
        Set(ByVal value As String)
            Me._clmThumb_0 = value
        End Set
    End Property
    Public Property clmThumb_1() As String
        Get
            Return Me._clmThumb_1
        End Get
        Set(ByVal value As String)
            Me._clmThumb_1 = value
        End Set
    End Property
    Public Property clmThumb_2() As String
        Get
            Return Me._clmThumb_2
        End Get
        Set(ByVal value As String)
            Me._clmThumb_2 = value
        End Set
    End Property

    Public Property clmBackMask() As String
        Get
            Return Me._clmBackMask
        End Get
        Set(ByVal value As String)
            Me._clmBackMask = value
        End Set
    End Property
    Public Property clmFrontMask() As String
        Get
            Return Me._clmFrontMask
        End Get
        Set(ByVal value As String)
            Me._clmFrontMask = value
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
    Public Property clmColors() As String
        Get
            Return Me._clmColors
        End Get
        Set(ByVal value As String)
            Me._clmColors = value
        End Set
    End Property
    Public Property clmNormalVariables() As String
        Get
            Return Me._clmNormalVariables
        End Get
        Set(ByVal value As String)
            Me._clmNormalVariables = value
        End Set
    End Property
    Public Property clmDoubleVariables() As String
        Get
            Return Me._clmDoubleVariables
        End Get
        Set(ByVal value As String)
            Me._clmDoubleVariables = value
        End Set
    End Property
    Public Property clmDefaultBackColor() As String
        Get
            Return Me._clmDefaultBackColor
        End Get
        Set(ByVal value As String)
            Me._clmDefaultBackColor = value
        End Set
    End Property
    Public Property clmCoverTransform() As String
        Get
            Return Me._clmCoverTransform
        End Get
        Set(ByVal value As String)
            Me._clmCoverTransform = value
        End Set
    End Property
    ''' <summary>
    ''' Like the other text properties, returns an empty string when the row's column was null or no
    ''' row was found, unless a caller has set another value.
    ''' </summary>
    Public Property clmBackTransform() As String
        Get
            Return Me._clmBackTransform
        End Get
        Set(ByVal value As String)
            Me._clmBackTransform = value
        End Set
    End Property

End Class
