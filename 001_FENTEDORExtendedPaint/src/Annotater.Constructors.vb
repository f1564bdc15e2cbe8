' Constructs Annotater items, either as labelled boxes or as images. Text constructors centre Rect
' on the given point using the given size. Image constructors keep the full image as bytes in
' BaseImage and show a smaller BackgroundImage. Every constructor sets _IsLoading to True before
' assigning properties and clears it only after BuildImage(False) returns. Centred StringFormat
' alignment is applied before that call.
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Windows.Forms
Partial Class Annotater

    Sub New(ByVal name As String, startPoint As PointF, StartSize As SizeF)
        _IsLoading = True
        Me.Text = name
        _ID = NewID()
        ' Rect is centred on startPoint, so point (100,100) with size 50x40 gives a rectangle at
        ' (75,80), 50 wide and 40 high.
        Me.Rect = New RectangleF(startPoint.X - StartSize.Width / 2, startPoint.Y - StartSize.Height / 2, StartSize.Width, StartSize.Height)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center

        ' Called last, after Rect and the alignment are set, so it works from the finished values
        ' while _IsLoading is still True.
        BuildImage(False)
        _IsLoading = False
    End Sub

    ''' <summary>
    ''' This does the same as the PointF/SizeF overload, but integer inputs are widened to
    ''' RectangleF.
    ''' </summary>
    Public Sub New(ByVal name As String, startPoint As Point, StartSize As Size)
        _IsLoading = True
        Me.Text = name
        _ID = NewID()
        Me.Rect = New RectangleF(startPoint.X - StartSize.Width / 2, startPoint.Y - StartSize.Height / 2, StartSize.Width, StartSize.Height)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub

    ''' <summary>
    ''' This returns Object, so callers cast the result to Byte() before storing it in BaseImage.
    ''' </summary>
    Public Function _I_ByteFromImage(ByVal img As Image) As Object

        Return ImageTools.Convertor.ByteFromImage(img)

    End Function

    ''' <summary>
    ''' Both overloads forward to ImageTools.Resize with the flag True. Callers cast the Object
    ''' result to Bitmap.
    ''' </summary>
    Public Function ResizeImage(ByVal img As Image, sz As System.Drawing.Size) As Object

        Return ImageTools.Resize.ResizeImage(img, sz, True)
    End Function
    Public Function ResizeImage(ByVal img As Image, sz As System.Drawing.SizeF) As Object

        Return ImageTools.Resize.ResizeImage(img, sz, True)
    End Function

    Public Function _I_ImageFromByte(ByVal img As Byte()) As System.Drawing.Image
        Return ImageTools.Convertor.ImageFromByte(img)
    End Function

    ''' <summary>
    ''' The full-resolution bytes go to BaseImage, and only the scaled copy becomes BackgroundImage.
    ''' This overload does not assign Rect.
    ''' </summary>
    Public Sub New(ByVal img As Image)
        _IsLoading = True
        Me.Text = ""
        Me.BaseImage = CType(_I_ByteFromImage(img), Byte())
        Dim newIW As Integer
        Dim newIH As Integer
        ' The longer side becomes 200 and the other side keeps the ratio. For example, 400x300
        ' gives 200x150, and 300x600 gives 100x200.
        If img.Height = img.Width Then
            newIW = 200
            newIH = 200
        Else
            If img.Height > img.Width Then
                newIH = 200
                newIW = CInt(200 * img.Width / img.Height)
            Else
                newIW = 200
                ' CInt rounds halves to even, so the shorter side can differ by one from plain
                ' rounding.
                newIH = CInt(200 * img.Height / img.Width)
            End If
        End If
        Me.BackgroundImage = CType(ResizeImage(img, New Size(newIW, newIH)), Bitmap)
        Me.Title = "Image"

        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        _ID = NewID()
        BuildImage(False)
        _IsLoading = False

    End Sub

    Public Sub New(ByVal img As Drawing.Image, ByVal startPoint As PointF)
        _IsLoading = True
        Me.Text = ""
        Me.Title = "Image"
        Me.BaseImage = CType(_I_ByteFromImage(img), Byte())
        _ID = NewID()
        Dim newIW As Integer
        Dim newIH As Integer

        If img.Height = img.Width Then
            newIW = 200
            newIH = 200
        Else
            If img.Height > img.Width Then
                newIH = 200
                newIW = CInt(200 * img.Width / img.Height)
            Else
                newIW = 200
                newIH = CInt(200 * img.Height / img.Width)
            End If
        End If
        Me.BackgroundImage = CType(ResizeImage(img, New Size(newIW, newIH)), Bitmap)
        ' The box takes the preview's size and is centred on the point, so 200x150 at (300,300)
        ' gives origin (200,225).
        Me.Rect = New RectangleF(CSng(startPoint.X - (newIW / 2)), CSng(startPoint.Y - (newIH / 2)), newIW, newIH)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub

    Public Sub New(ByVal img As Drawing.Image, ByVal startPoint As Point)
        _IsLoading = True
        Me.Text = ""
        Me.Title = "Image"
        Me.BaseImage = CType(_I_ByteFromImage(img), Byte())
        _ID = NewID()
        Dim newIW As Integer
        Dim newIH As Integer

        If img.Height = img.Width Then
            newIW = 200
            newIH = 200
        Else
            If img.Height > img.Width Then
                newIH = 200
                newIW = CInt(200 * img.Width / img.Height)
            Else
                newIW = 200
                newIH = CInt(200 * img.Height / img.Width)
            End If
        End If
        Me.BackgroundImage = CType(ResizeImage(img, New Size(newIW, newIH)), Bitmap)
        ' This is the Point version of the PointF constructor, with the same 200-pixel fit and
        ' centring.
        Me.Rect = New RectangleF(CSng(startPoint.X - (newIW / 2)), CSng(startPoint.Y - (newIH / 2)), newIW, newIH)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub

    Public Sub New(ByVal img As Image, ByVal startPoint As PointF, StartSize As SizeF)
        _IsLoading = True
        Me.Text = ""
        Me.Title = "Image"
        Me.BaseImage = CType(_I_ByteFromImage(img), Byte())
        ' The preview is resized straight to StartSize rather than fitted to 200 pixels, and Rect
        ' uses that same size.
        Me.BackgroundImage = CType(ResizeImage(img, StartSize), System.Drawing.Bitmap)
        _ID = NewID()
        Me.Rect = New RectangleF(startPoint.X - StartSize.Width / 2, startPoint.Y - StartSize.Height / 2, StartSize.Width, StartSize.Height)
        sf.LineAlignment = StringAlignment.Center
        sf.Alignment = StringAlignment.Center
        BuildImage(False)
        _IsLoading = False
    End Sub


End Class
