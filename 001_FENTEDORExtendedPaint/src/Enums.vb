''' <summary>
''' Collects the program's enumerations in one module: drawable object kinds, project, file and view
''' types, layer modes, the property names that layer edits and undoable actions refer to, border,
''' cursor and resize kinds, text and barcode types, background flips and dimension units. Members
''' are numbered from 0 unless a value is given, so inserting or reordering a member changes the
''' integer behind every member after it.
''' </summary>
<Serializable> Public Module Enums

    Public Enum ObjectModes
        Text
        Image
        ''' <summary>
        ''' Line is fixed at 3, so the value 2 belongs to no member and later members count up from
        ''' here: Triangle_1 is 4, Rectangle 7, Barcode 33 and Rating 34.
        ''' </summary>
        Line = 3
        Triangle_1
        Triangle_2
        Triangle_3
        Rectangle
        Circle
        Ellipse
        Trapezius_1
        Trapezius_2
        Trapezius_3
        Star_5C1
        Star_4C
        Star_2
        Star_3
        Star_5C2
        Pentagon
        Hexagon
        Arrow_1
        PolyLine
        Diamond
        Parallelogram
        BalloonRectangle
        BalloonEllipse
        BalloonBubble
        Curve
        Bezier
        Path
        Point
        Banner_1
        Banner_2
        Barcode
        Rating
    End Enum

    Public Enum ProjectModes
        Template
        CustomImage
        Project
    End Enum

    Public Enum FileTypes
        EGD
        EDO
        FIP
        SSE
        PNG
        TIFF
        BMP
        JPG
        JPG2
        PDF
    End Enum

    Public Enum LayerModes
        None
        Title_1
        Title_2
        Image_1
        Image_2
        Proress
        LogoBorder
    End Enum

    ''' <summary>
    ''' Listed alphabetically with None at 0, so adding a name in its sorted place renumbers every
    ''' member after it.
    ''' </summary>
    Public Enum LayerProperties
        None
        Alignments
        AnnotatorType
        AutoResize
        BackColor
        BackgroundImage
        BackgroundImageFlip
        BackgroundImagePath
        BackOpacity
        Barcode
        BarcodeBackColor
        BarcodeType
        BaseImage
        BaseLocation
        BaseSize
        BorderColor
        BorderLine
        BorderOpacity
        BorderType
        BorderWidth
        BuiltImage
        ColorOverlay
        CustomSelected
        Distance
        EndCap
        Font
        gPath
        HorizontalSkew
        ImageOpacity
        Index
        IsBaseLayer
        IsCover
        IsMaskActive
        IsMerge
        IsOverlay
        IsResizing
        IsShadowEnabled
        Jitter
        KeepRatio
        Locked
        Mask
        MaskImage
        MaskImagePath
        MaskLayer
        MaskStyle
        ModuleCode
        ObjectHeight
        ObjectWidth
        Object_X
        Object_Y
        PictureByteArray
        PointType
        PolyLine
        PolylineList
        Radius
        Rect
        RotateAngle
        RtfText
        RTL
        Selected
        ShadowColor
        ShadowOpacity
        ShadowScale
        ShadowX
        ShadowY
        ShapeFillColor
        SkipBuild
        StartCap
        Stretch
        SvgColor
        SvgImage
        Template
        Text
        TextColor
        TextMargin
        TextOpacity
        TextOutline
        TextOutlineColor
        TextOutlineLineJoin
        TextOutlineOpacity
        TextType
        Title
        TransparentBackColor
        VerticalSkew
    End Enum

    ''' <summary>
    ''' Shares many names with LayerProperties but not their numbers: BackColor is 1 here and 4
    ''' there, and only this enum has Object_H, Object_W, ClipByCover, Svg, Location, NewLayer and
    ''' DeleteLayer.
    ''' </summary>
    Public Enum Properties
        None
        BackColor
        BackgroundImage
        BackgroundImageFlip
        BackOpacity
        BorderColor
        BorderLine
        BorderType
        BorderWidth
        ClipByCover
        Font
        HorizontalSkew
        IsCover
        IsMerge
        KeepRatio
        Locked
        Mask
        Object_X
        Object_Y
        Object_H
        Object_W
        Radius
        RotateAngle
        SkipBuild
        Text
        TextColor
        TextMargin
        TextOpacity
        TextOutline
        TextOutlineColor
        TextOutlineLineJoin
        TextOutlineOpacity
        TextType
        Title
        VerticalSkew
        Svg
        SvgColor
        Location
        NewLayer
        DeleteLayer
    End Enum

    Public Enum ActionTypes
        ChangeProperties
        ChangeDrawOrder
        AddedNewLayer
        DeleteSelectedLayer
        BatchChange_Move
        BatchChange_Resize
        DeleteSelectedLayers
        LayerConverted
        JoinLayers
        ResizeProject
    End Enum

    Public Enum eBorderType
        None
        Rectangle
        Ellipse
    End Enum

    Public Enum eCursorType
        Horz
        Vert
        Both
        BothTL
        BothBL
        Rot
    End Enum

    ''' <summary>
    ''' Starts with None, unlike eCursorType, so shared names differ by one: Horz is 1 here and 0
    ''' there, and VertT and HorzL have no cursor counterpart.
    ''' </summary>
    Public Enum eResizing
        None
        Horz
        Vert
        Both
        BothTL
        BothBL
        VertT
        HorzL
    End Enum

    Public Enum eTextType
        None
        Normal
        Fitted
        HTML
    End Enum

    Public Enum BarcodeTypes
        Text
        URL
        Email
        Phone
        vCard
    End Enum

    Public Enum BackgroundFlip
        None
        Vertical
        Horizontal
        VerticalHorizontal
    End Enum

    ''' <summary>
    ''' None takes 0, so EGD is 1 here but 0 in FileTypes, and EGDB and FIPM have no FileTypes
    ''' member.
    ''' </summary>
    Public Enum ViewModes
        None
        EGD
        FIP
        EDO
        SSE
        EGDB
        FIPM
    End Enum

    ''' <summary>
    ''' Each long name repeats a short name's value, so Pixels equals px (0) and Milimeters equals
    ''' mm (3), and turning such a value back into its name can give either spelling.
    ''' </summary>
    Public Enum DimensionUnits
        px
        ''' <summary>
        ''' Brackets let the keyword In serve as a member name.
        ''' </summary>
        [in]
        cm
        mm
        ''' <summary>The long names that frmResizeImage uses for the same units.</summary>
        Pixels = px
        Inches = [in]
        Centimeters = cm
        Milimeters = mm
    End Enum
End Module

''' <summary>
''' Declared outside the module with Ellipse at 0 and Rectangle at 1, numbers that differ from the
''' same names in eBorderType.
''' </summary>
Public Enum BalloonShape
    Ellipse
    Rectangle
End Enum
