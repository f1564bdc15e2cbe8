' Builds 370-by-370 preview tiles. Image files are decoded, then either padded to a square or
' resized, and centered on a white tile with a light gray frame. Other files get their shell icon
' scaled into the frame instead, and NewTrim measures that icon's visible content to choose
' between two icon sizes. Any failure returns an empty framed tile. The module also holds two
' shared DataTables and functions that return the first row matching a column value.
Imports System.IO
Imports FENTEDOR.ImageTools

<Serializable()>
Public Module IconPainter
    Public tblPacks As New DataTable
    Public tblPacksDetails As New DataTable


    Private _HardwareID As String = ""
    Public Property HardwareID As String
        Get
            Return _HardwareID
        End Get
        Set(ByVal value As String)
            _HardwareID = value
        End Set
    End Property

    ''' <summary>
    ''' Scans rows in order and returns the first row whose clm value equals value, or Nothing if no
    ''' row matches; with no declared return type the result is an Object.
    ''' </summary>
    Public Function ReturnRowByIndex(ByVal tbl As DataTable, ByVal clm As String, ByVal value As String)
        For n As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(n)(clm) = value Then Return tbl.Rows(n)
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Matches on the first column (index 0); ElementAtOrDefault(r) returns the same row as
    ''' Rows(r). Returns Nothing when no row matches.
    ''' </summary>
    Public Function FilterTable(ByVal tbl As DataTable, ByVal ID As Integer) As DataRow

        For r As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(r).Item(0) = ID Then Return tbl.AsEnumerable.ElementAtOrDefault(r)
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Same scan as FilterTable but keyed on the clmPackID column, so the table must contain that
    ''' column.
    ''' </summary>
    Public Function FilterTableD(ByVal tbl As DataTable, ByVal ID As Integer) As DataRow

        For r As Integer = 0 To tbl.Rows.Count - 1
            If tbl.Rows(r).Item("clmPackID") = ID Then Return tbl.AsEnumerable.ElementAtOrDefault(r)
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Get Thumbnail
    ''' </summary>
    ''' <param name="Path">the path of file</param>
    ''' <returns>Image</returns>
    Public Function GetThumbnail(ByVal Path As String) As Image
        ' The extension test is case-insensitive through ToLower; any other extension, or none,
        ' takes the icon branch.
        If Path.ToLower.EndsWith(".png") Or Path.ToLower.EndsWith(".jpg") Or Path.ToLower.EndsWith(".tif") Or
            Path.ToLower.EndsWith(".tiff") Or Path.ToLower.EndsWith(".bmp") Or Path.ToLower.EndsWith(".jpeg") Or Path.ToLower.EndsWith(".gif") Then

            Try
                Dim fileData() As Byte = FileIO.FileSystem.ReadAllBytes(Path)
                Dim ms As Image = Convertor.ImageFromByte(fileData)
                Dim src As Image = ms

                ' Only when both sides are under 370 is the image kept at native size and padded
                ' to a square; 200x100 becomes 200x200 and is drawn at 85,85.
                If ms.Width < 370 AndAlso ms.Height < 370 Then
                    ms = AlignImageForIcon(ms)
                Else
                    ms = ImageTools.Resize.ResizeImage(ms, New Size(370, 370), False)
                End If

                Dim bmp As New Bitmap(370, 370)
                Dim gr As Graphics = Graphics.FromImage(bmp)
                gr.FillRectangle(Brushes.White, 0, 0, 370, 370)
                ' CInt rounds halves to even, so a 201-pixel side gives (370-201)/2 = 84.5, which
                ' is drawn at 84.
                gr.DrawImage(ms, CInt((370 - ms.Width) / 2), CInt((370 - ms.Height) / 2))
                ' The 2-pixel pen is centered on the rectangle edge starting at 1,1, so the frame
                ' reaches the tile border.
                gr.DrawRectangle(New Pen(Color.LightGray, 2), New Rectangle(1, 1, 369, 369))
                gr.Dispose()
                ' When AlignImageForIcon returns the decoded image itself (a square input), ms and
                ' src are the same object and ms.Dispose releases it once.
                If ms IsNot src Then src.Dispose()
                ms.Dispose()
                Return bmp
            Catch ex As Exception
                Dim bmp As New Bitmap(370, 370)
                Dim gr As Graphics = Graphics.FromImage(bmp)
                gr.FillRectangle(Brushes.White, New RectangleF(0, 0, 370, 370))
                gr.DrawRectangle(New Pen(Color.LightGray, 2), New Rectangle(1, 1, 369, 369))
                gr.Dispose()
                Return bmp
            End Try

        Else

            Try
                Dim bmp As New Bitmap(370, 370)
                Dim gr As Graphics = Graphics.FromImage(bmp)
                gr.FillRectangle(New SolidBrush(Color.White), 0, 0, 370, 370)
                gr.DrawRectangle(New Pen(Color.LightGray, 2), 1, 1, 369, 369)

                ' The jumbo icon is tried first. If its visible content is under 128 pixels on
                ' either side, the ExtraLarge icon replaces it.
                Dim ic As Image = IconHelper.GetIconFrom(Path, IconSize.Jumbo, False).ToBitmap
                ' A fully transparent icon leaves NewTrim's lists empty, so Max throws and the
                ' Catch returns the blank framed tile.
                Dim test As Image = NewTrim(ic)

                If test.Width < 128 Or test.Height < 128 Then
                    ic.Dispose()
                    ic = IconHelper.GetIconFrom(Path, IconSize.ExtraLarge, False).ToBitmap
                End If

                Dim icSrc As Image = ic
                ' Scaled to 364 and drawn at 2,2 so the icon sits inside the 2-pixel frame.
                ic = ImageTools.Resize.ResizeImage(ic, New Size(364, 364), True)
                If ic IsNot icSrc Then icSrc.Dispose()

                test.Dispose()

                gr.DrawImage(ic, 2, 2)
                ic.Dispose()
                gr.Dispose()
                Return bmp
            Catch ex As Exception
                Dim bmp As New Bitmap(370, 370)
                Dim gr As Graphics = Graphics.FromImage(bmp)
                gr.FillRectangle(Brushes.White, New RectangleF(0, 0, 370, 370))
                gr.DrawRectangle(New Pen(Color.LightGray, 2), New Rectangle(0, 0, 369, 369))
                gr.Dispose()
                Return bmp
            End Try
        End If

    End Function
    ''' <summary>
    ''' Get Thumbnail
    ''' </summary>
    ''' <param name="Path">the image</param>
    ''' <returns>Image</returns>
    Public Function GetThumbnail(ByVal Path As Image) As Image

        ' Same layout as the file branch, but the caller keeps ownership of Path. Only an
        ' intermediate image created here is disposed.
        Try
            Dim ms As Image = Path
            If ms.Width < 370 AndAlso ms.Height < 370 Then
                ms = AlignImageForIcon(ms)
            Else
                ms = ImageTools.Resize.ResizeImage(ms, New Size(370, 370), False)
            End If

            Dim bmp As New Bitmap(370, 370)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            gr.FillRectangle(Brushes.White, 0, 0, 370, 370)
            gr.DrawImage(ms, CInt((370 - ms.Width) / 2), CInt((370 - ms.Height) / 2))
            gr.DrawRectangle(New Pen(Color.LightGray, 2), New Rectangle(1, 1, 369, 369))
            gr.Dispose()
            If ms IsNot Path Then ms.Dispose()
            Return bmp
        Catch ex As Exception
            Dim bmp As New Bitmap(370, 370)
            Dim gr As Graphics = Graphics.FromImage(bmp)
            gr.FillRectangle(Brushes.White, New RectangleF(0, 0, 370, 370))
            gr.DrawRectangle(New Pen(Color.LightGray, 2), New Rectangle(1, 1, 369, 369))
            gr.Dispose()
            Return bmp
        End Try

    End Function
    ''' <summary>
    ''' Finds the bounding box of every pixel whose ARGB is not exactly 0,0,0,0; a pixel with alpha
    ''' 0 but nonzero RGB still counts as content. GetPixel visits each pixel once, column by
    ''' column.
    ''' </summary>
    Public Function NewTrim(ByVal original As Bitmap) As Image
        Dim Xs As New List(Of Integer)(capacity:=0)
        Dim ys As New List(Of Integer)(capacity:=0)
        For x As Integer = 0 To original.Width - 1
            For y As Integer = 0 To original.Height - 1
                Dim pixelColor As Color = original.GetPixel(x, y)
                If pixelColor <> Color.FromArgb(0, 0, 0, 0) Then
                    Xs.Add(x)
                    ys.Add(y)
                End If
            Next
        Next
        ' The size is Max minus Min plus one, so content in columns 10 to 20 gives a width of 11.
        ' Content in a single column or row gives a size of one.
        Dim trimmed As Bitmap = New Bitmap(Xs.Max - Xs.Min + 1, ys.Max - ys.Min + 1)
        Using g As Graphics = Graphics.FromImage(trimmed)
            ' Copies the source region that starts at the minimum x and y to the origin of the new
            ' bitmap, cropping away the empty margins.
            g.DrawImage(original, New Rectangle(0, 0, trimmed.Width, trimmed.Height), New Rectangle(Xs.Min, ys.Min, trimmed.Width, trimmed.Height), GraphicsUnit.Pixel)
        End Using
        Return trimmed
    End Function


    ''' <summary>
    ''' Pads a non-square image to a square whose side is the longer dimension, centering the
    ''' shorter one; 100x60 becomes 100x100 with the image 20 pixels down. A square input is
    ''' returned as the same object, not a copy.
    ''' </summary>
    Public Function AlignImageForIcon(ByVal _SvgFile As Image) As Image

        If _SvgFile.Width < _SvgFile.Height Then

            Dim bmp As New Bitmap(_SvgFile.Height, _SvgFile.Height)
            Dim g As Graphics = Graphics.FromImage(bmp)
            ' An odd difference gives a half-pixel offset, such as 2.5, which RectangleF keeps
            ' instead of rounding.
            Dim offset As Double = (_SvgFile.Height - _SvgFile.Width) / 2.0
            g.DrawImage(_SvgFile, New RectangleF(offset, 0, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            g.Dispose()
            _SvgFile = bmp
        ElseIf _SvgFile.Width > _SvgFile.Height Then
            Dim bmp As New Bitmap(_SvgFile.Width, _SvgFile.Width)
            Dim g As Graphics = Graphics.FromImage(bmp)
            Dim offset As Double = (_SvgFile.Width - _SvgFile.Height) / 2.0
            g.DrawImage(_SvgFile, New RectangleF(0, offset, _SvgFile.Width, _SvgFile.Height), New RectangleF(0, 0, _SvgFile.Width, _SvgFile.Height), GraphicsUnit.Pixel)
            g.Dispose()
            _SvgFile = bmp
        End If
        Return _SvgFile
    End Function
End Module
