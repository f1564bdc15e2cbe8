''' <summary>
''' Holds a width and height in one of four units (px, in, cm, mm), named by BaseUnit, and converts
''' between them. ChangeUnit rewrites the stored numbers into a new unit at a fixed 96 pixels per
''' inch. The SizeIn functions leave the stored numbers alone and convert on read using the DPI
''' property, so the two agree only while DPI is 96. The ratio functions scale one side to a
''' requested value, keep the aspect ratio, and leave the result in NewSize as well as returning it.
''' </summary>
<Serializable()>
Public Class Dimensions

    ''' <summary>
    ''' Unit that Width and Height are currently expressed in; a new instance starts in px.
    ''' </summary>
    Dim _BaseUnit As Enums.DimensionUnits = Enums.DimensionUnits.px
    ''' <summary>
    ''' Converts both sides from the current unit into _To and then records _To; choosing the
    ''' current unit leaves the values untouched. Results in px are rounded to whole numbers and all
    ''' others to two decimals, using Math.Round's default ties-to-even. Example: 192 px to cm gives
    ''' 192 / 96 * 2.54 = 5.08.
    ''' </summary>
    Public Sub ChangeUnit(_To As Enums.DimensionUnits)
        Select Case _BaseUnit
            Case Enums.DimensionUnits.px
                Select Case _To
                    Case Enums.DimensionUnits.px
                    Case Enums.DimensionUnits.in
                        Width = Math.Round(Width / 96, 2)
                        Height = Math.Round(Height / 96, 2)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.cm
                        Width = Math.Round(Width / 96 * 2.54, 2)
                        Height = Math.Round(Height / 96 * 2.54, 2)
                        _BaseUnit = _To

                    Case Enums.DimensionUnits.mm
                        Width = Math.Round(Width / 96 * 25.4, 2)
                        Height = Math.Round(Height / 96 * 25.4, 2)
                        _BaseUnit = _To
                End Select
            Case Enums.DimensionUnits.in
                Select Case _To
                    Case Enums.DimensionUnits.px
                        ' Going back to pixels rounds to zero decimals, so 2.5 in becomes 240 px
                        ' and 2.504 in also becomes 240.
                        Width = Math.Round(Width * 96, 0)
                        Height = Math.Round(Height * 96, 0)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.in
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.cm
                        Width = Math.Round(Width * 2.54, 2)
                        Height = Math.Round(Height * 2.54, 2)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.mm
                        Width = Math.Round(Width * 25.4, 2)
                        Height = Math.Round(Height * 25.4, 2)
                        _BaseUnit = _To
                End Select
            Case Enums.DimensionUnits.cm
                Select Case _To
                    Case Enums.DimensionUnits.px
                        Width = Math.Round(Width / 2.54 * 96, 0)
                        Height = Math.Round(Height / 2.54 * 96, 0)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.in
                        Width = Math.Round(Width / 2.54, 2)
                        Height = Math.Round(Height / 2.54, 2)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.cm
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.mm
                        Width = Math.Round(Width * 10, 2)
                        Height = Math.Round(Height * 10, 2)
                        _BaseUnit = _To
                End Select
            Case Enums.DimensionUnits.mm
                Select Case _To
                    Case Enums.DimensionUnits.px
                        Width = Math.Round(Width / 25.4 * 96, 0)
                        Height = Math.Round(Height / 25.4 * 96, 0)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.in
                        Width = Math.Round(Width / 25.4, 2)
                        Height = Math.Round(Height / 25.4, 2)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.cm
                        Width = Math.Round(Width / 10, 2)
                        Height = Math.Round(Height / 10, 2)
                        _BaseUnit = _To
                    Case Enums.DimensionUnits.mm
                        _BaseUnit = _To
                End Select
        End Select

    End Sub
    Public Property BaseUnit As Enums.DimensionUnits
        Get
            Return _BaseUnit
        End Get
        Set(value As Enums.DimensionUnits)
            ' Assigning BaseUnit only relabels the size: Width and Height keep their numbers, so
            ' ChangeUnit is the way to convert them.
            _BaseUnit = value


        End Set
    End Property

    Dim _Width As Single = 0
    Public Property Width As Single
        Get
            Return _Width
        End Get
        Set(value As Single)
            _Width = value
        End Set
    End Property
    Dim _Height As Single = 0
    Public Property Height As Single
        Get
            Return _Height
        End Get
        Set(value As Single)
            _Height = value
        End Set
    End Property
    ''' <summary>
    ''' Pixels per inch used by the SizeIn functions; ChangeUnit and SetSizeInPx ignore it and
    ''' always use 96.
    ''' </summary>
    Dim _DPI As Integer = 96
    Public Property DPI As Integer
        Get
            Return _DPI
        End Get
        Set(value As Integer)
            _DPI = value
        End Set
    End Property

    ''' <summary>
    ''' Last result of SetHeightWithRatio or SetWidthWithRatio, readable and writable through
    ''' NewSize.
    ''' </summary>
    Dim _NewSize As SizeF

    ''' <summary>
    ''' Returns the size whose width is _mWidth and whose height keeps the Height:Width ratio; Width
    ''' must be nonzero for a finite result. Example: 800 x 600 with _mWidth 400 gives 600 * 400 /
    ''' 800 = 300, so 400 x 300.
    ''' </summary>
    Public Function SetHeightWithRatio(_mWidth As Single) As SizeF
        ' In px or mm the pair passes through the integer Size, so both sides are rounded to whole
        ' numbers before widening back to SizeF; in and cm keep their fractions.
        If _BaseUnit = Enums.DimensionUnits.px Or _BaseUnit = Enums.DimensionUnits.mm Then
            _NewSize = New Size(_mWidth, _Height * _mWidth / _Width)

        Else
            _NewSize = New SizeF(_mWidth, _Height * _mWidth / _Width)

        End If
        Return _NewSize
    End Function
    ''' <summary>
    ''' Mirror of SetHeightWithRatio: fixes the height at _mHeight and scales the width by
    ''' Width:Height, so Height must be nonzero. Example: 800 x 600 with _mHeight 300 gives 400 x
    ''' 300.
    ''' </summary>
    Public Function SetWidthWithRatio(_mHeight As Single) As SizeF
        If _BaseUnit = Enums.DimensionUnits.px Or _BaseUnit = Enums.DimensionUnits.mm Then
            _NewSize = New Size(_Width * _mHeight / _Height, _mHeight)

        Else
            _NewSize = New SizeF(_Width * _mHeight / _Height, _mHeight)

        End If
        Return _NewSize
    End Function

    ''' <summary>
    ''' Takes a size measured in pixels and stores it in the current BaseUnit without changing that
    ''' unit, at a fixed 96 pixels per inch and two decimals. Example: 192 x 96 px while in cm
    ''' stores 5.08 x 2.54.
    ''' </summary>
    Public Sub SetSizeInPx(_size As SizeF)
        Select Case BaseUnit
            Case Enums.DimensionUnits.px
                Width = _size.Width
                Height = _size.Height
            Case Enums.DimensionUnits.in

                Width = Math.Round(_size.Width / 96, 2)
                Height = Math.Round(_size.Height / 96, 2)
            Case Enums.DimensionUnits.cm

                Width = Math.Round(_size.Width / 96 * 2.54, 2)
                Height = Math.Round(_size.Height / 96 * 2.54, 2)
            Case Enums.DimensionUnits.mm

                Width = Math.Round(_size.Width / 96 * 25.4, 2)
                Height = Math.Round(_size.Height / 96 * 25.4, 2)
        End Select
    End Sub

    ''' <summary>
    ''' Kept out of XML serialization, so only the unit, sides and DPI are persisted that way.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()>
    Public Property NewSize As SizeF
        Get
            Return _NewSize
        End Get
        Set(value As SizeF)
            _NewSize = value
        End Set
    End Property
    ''' <summary>
    ''' Converts the stored size to whole pixels using DPI, and the Integer locals round to the
    ''' nearest value. Example: 5.08 cm at DPI 96 gives 5.08 * 96 / 2.54 = 192. If BaseUnit is none
    ''' of the four units, no branch returns and the result is an empty SizeF.
    ''' </summary>
    Public Function SizeInPixels() As SizeF
        If BaseUnit = Enums.DimensionUnits.px Then
            Return New Size(Width, Height)
        ElseIf BaseUnit = Enums.DimensionUnits.in Then
            Dim x As Integer = Width * DPI
            Dim y As Integer = Height * DPI
            Return New Size(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.cm Then
            Dim x As Integer = Width * DPI / 2.54
            Dim y As Integer = Height * DPI / 2.54

            Return New Size(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.mm Then

            Dim x As Integer = Width * DPI / 25.4
            Dim y As Integer = Height * DPI / 25.4

            Return New Size(x, y)

        End If
    End Function

    ''' <summary>
    ''' Reports inches rounded to two decimals; from px it divides by DPI, so 150 px at DPI 300
    ''' gives 0.5.
    ''' </summary>
    Public Function SizeInInches() As SizeF
        If BaseUnit = Enums.DimensionUnits.px Then

            Dim x As Single = Math.Round(Width / DPI, 2)
            Dim y As Single = Math.Round(Height / DPI, 2)
            Return New SizeF(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.in Then
            Return New SizeF(Width, Height)
        ElseIf BaseUnit = Enums.DimensionUnits.cm Then
            Dim x As Single = Math.Round(Width / 2.54, 2)
            Dim y As Single = Math.Round(Height / 2.54, 2)
            Return New SizeF(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.mm Then

            Dim x As Single = Math.Round(Width / 25.4, 2)
            Dim y As Single = Math.Round(Height / 25.4, 2)
            Return New SizeF(x, y)

        End If
    End Function

    ''' <summary>
    ''' Reports centimetres rounded to one decimal only, so 2 in gives 5.08 and is returned as 5.1.
    ''' </summary>
    Public Function SizeInCentimeters() As SizeF
        If BaseUnit = Enums.DimensionUnits.px Then
            Dim x As Single = Math.Round(Width / DPI * 2.54, 1)
            Dim y As Single = Math.Round(Height / DPI * 2.54, 1)
            Return New SizeF(x, y)

        ElseIf BaseUnit = Enums.DimensionUnits.in Then
            Dim x As Single = Math.Round(Width * 2.54, 1)
            Dim y As Single = Math.Round(Height * 2.54, 1)
            Return New SizeF(x, y)

        ElseIf BaseUnit = Enums.DimensionUnits.cm Then
            Return New SizeF(Width, Height)
        ElseIf BaseUnit = Enums.DimensionUnits.mm Then

            Dim x As Single = Math.Round(Width / 10, 1)
            Dim y As Single = Math.Round(Height / 10, 1)
            Return New SizeF(x, y)

        End If
    End Function
    ''' <summary>
    ''' Reports whole millimetres through Integer locals and Size, so fractions are rounded away: 2
    ''' in gives 50.8, returned as 51.
    ''' </summary>
    Public Function SizeInMilimeters() As SizeF
        If BaseUnit = Enums.DimensionUnits.px Then
            Dim x As Integer = Width / DPI * 25.4
            Dim y As Integer = Height / DPI * 25.4

            Return New Size(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.in Then
            Dim x As Integer = Width * 25.4
            Dim y As Integer = Height * 25.4

            Return New Size(x, y)
        ElseIf BaseUnit = Enums.DimensionUnits.cm Then
            ' The Size constructor converts Width * 10 to Integer, so 2.54 cm becomes 25 mm rather
            ' than 25.4.
            Return New Size(Width * 10, Height * 10)
        ElseIf BaseUnit = Enums.DimensionUnits.mm Then
            Dim x As Integer = Width
            Dim y As Integer = Height

            Return New Size(x, y)
        End If
    End Function
End Class
