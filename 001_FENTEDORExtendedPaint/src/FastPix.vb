Imports System.Drawing.Imaging
Imports System.Runtime.InteropServices

''' <summary>
''' Fast pixel access: the bitmap is locked as 32-bit ARGB and its pixels are copied into
''' PixelArray, one Integer per pixel, row after row (index = y * Width + x). Unless it was opened
''' read-only, the array is written back to the bitmap when the wrapper is disposed.
''' </summary>
Public Class FastPix
    Implements IDisposable

    Private ReadOnly _bmp As Bitmap
    Private _data As BitmapData
    Private ReadOnly _readOnly As Boolean
    Private ReadOnly _pixels As Integer()

    Public Sub New(ByVal bmp As Bitmap, Optional ByVal readOnlyMode As Boolean = False)
        _bmp = bmp
        _readOnly = readOnlyMode
        _data = bmp.LockBits(New Rectangle(0, 0, bmp.Width, bmp.Height), If(readOnlyMode, ImageLockMode.ReadOnly, ImageLockMode.ReadWrite), PixelFormat.Format32bppArgb)
        ReDim _pixels(bmp.Width * bmp.Height - 1)
        For y As Integer = 0 To bmp.Height - 1
            Marshal.Copy(RowPtr(y), _pixels, y * bmp.Width, bmp.Width)
        Next
        ' A fully transparent pixel reads as Color.Transparent whatever its colour bytes, so such
        ' pixels compare equal on every platform (libgdiplus stores pixels premultiplied, which
        ' turns their colour to black).
        Dim clear As Integer = Color.Transparent.ToArgb
        For i As Integer = 0 To _pixels.Length - 1
            If ((_pixels(i) >> 24) And &HFF) = 0 Then _pixels(i) = clear
        Next
    End Sub

    Public ReadOnly Property PixelArray As Integer()
        Get
            Return _pixels
        End Get
    End Property

    Private Function RowPtr(ByVal y As Integer) As IntPtr
        Return New IntPtr(_data.Scan0.ToInt64 + CLng(y) * _data.Stride)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        If _data Is Nothing Then Exit Sub
        If Not _readOnly Then
            For y As Integer = 0 To _bmp.Height - 1
                Marshal.Copy(_pixels, y * _bmp.Width, RowPtr(y), _bmp.Width)
            Next
        End If
        _bmp.UnlockBits(_data)
        _data = Nothing
    End Sub
End Class
