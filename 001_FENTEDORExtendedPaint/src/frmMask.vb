' Lets the user pick another canvas layer as a mask for the current annotator layer, previews the
' result, and stores the choice on that annotator. The list is filled from the canvas layers in
' order, so a list index is also a layer index. Selecting a layer, or switching between the cover
' and subtract options, rebuilds the preview through SetMask or SetMaskR. Both turn the mask layer
' into a black silhouette with doRecolorImage, then clear the matching pixels of a copy of the
' current layer in ApplyMask. Canvas must be assigned before the form loads.
Imports System.Drawing
Imports System.Drawing.Imaging
Imports DevExpress.Utils
Imports DevExpress.XtraEditors
Public Class frmMask
    Public Sub New()
        ' This call is required by the designer.
        InitializeComponent()
        Icon = BaseTools.LicenseCodes.SoftwareIcon

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    ''' <summary>
    ''' Backing field for Canvas; it stays Nothing until a caller assigns it, and the load and click
    ''' handlers read it without a check.
    ''' </summary>
    Private MainCanvas As CanvasBase = Nothing
    Public Property Canvas() As CanvasBase
        Get
            Return MainCanvas
        End Get
        Set(ByVal Value As CanvasBase)
            MainCanvas = Value
        End Set
    End Property

    Public Function SetMask(ByVal _MainImage As Image, ByVal _MaskImage As Image)
        ' Each intermediate image is disposed when its Using block ends; ApplyMask receives a new
        ' bitmap copied from the main image, so the caller's image is left unchanged and the
        ' returned image belongs to the caller.
        Using _Src As Image = DirectCast(_MaskImage.Clone, Image), _Ovl As Image = Overlay(Color.Blue, _Src), _NImg As Bitmap = doRecolorImage(_Ovl, Color.Black)
            ext_ImageFilters.Filters(_NImg).AlphaMask(Color.Transparent, Color.Red)
            Using _MaskCopy As Bitmap = DirectCast(_NImg.Clone, Bitmap)
                Return ApplyMask(New Bitmap(_MainImage), _MaskCopy, Color.Transparent)
            End Using
        End Using
    End Function
    Public Function SetMaskR(ByVal _MainImage As Image, ByVal _MaskImage As Image)
        Using _Src As Image = DirectCast(_MaskImage.Clone, Image), _Ovl As Image = Overlay(Color.Blue, _Src), _NImg As Bitmap = doRecolorImage(_Ovl, Color.Black)
            Using _MaskCopy As Bitmap = DirectCast(_NImg.Clone, Bitmap)
                ' Only mask pixels that end up exactly opaque black clear the image: a mask pixel
                ' with alpha 255 and any colour recolours to ARGB 255,0,0,0 and matches
                ' Color.Black, while one with alpha 128 becomes 128,0,0,0 and leaves the image
                ' pixel as it was.
                Return ApplyMask(New Bitmap(_MainImage), _MaskCopy, Color.Black)
            End Using
        End Using
    End Function

    Public Shared Function doRecolorImage(ByVal image As Image, _val As Color) As Bitmap
        ' The first three rows are all zeros and the alpha row keeps alpha at 1, so every pixel's
        ' red, green and blue become zero while its alpha is kept, giving a black silhouette of
        ' the image's shape.
        Dim colorMatrix As ColorMatrix = New ColorMatrix(New Single()() {New Single(4) {},
          New Single(4) {},
          New Single(4) {},
          New Single() {CSng(0), 0, 0, 1, 0},
          New Single() {0, 0, 0, 0, 1}})
        Dim attributes As ImageAttributes = New ImageAttributes()
        attributes.SetColorMatrix(colorMatrix)
        Dim x As Bitmap = New Bitmap(image.Width, image.Height)

        Using g As Graphics = Graphics.FromImage(x)
            g.DrawImage(image, New Rectangle(0, 0, image.Width, image.Height), 0, 0, image.Width, image.Height, GraphicsUnit.Pixel, attributes)
        End Using
        Return x
    End Function
    Public Function ApplyMask(ByVal bImg As Bitmap, ByVal bMask As Bitmap, ByVal maskColor As Color) As Image
        Dim imgW As Integer = bImg.Width
        Dim imgH As Integer = bImg.Height


        ' Mask
        Dim maskW As Integer = bMask.Width
        Dim maskH As Integer = bMask.Height


        ' Settings
        Dim maskColorArgb As Integer = maskColor.ToArgb()
        Dim transparentArgb As Integer = Color.Transparent.ToArgb()



        Using iWrapper As New FastPix(bImg, False), mWrapper As FastPix = New FastPix(bMask, False)
            Dim iData() As Integer = iWrapper.PixelArray
            Dim mData() As Integer = mWrapper.PixelArray

            ' For each pixel - make the image pixel transparent where the mask has the mask color
            For y As Integer = 0 To Math.Min(imgH, maskH) - 1
                For x As Integer = 0 To Math.Min(imgW, maskW) - 1

                    Dim iIdx As Integer = (y * imgW) + x
                    Dim mIdx As Integer = (y * maskW) + x


                    ' The comparison is on the whole ARGB value, so a pixel matches only if its
                    ' alpha and every colour channel are equal to maskColor.
                    If mData(mIdx) = maskColorArgb Then
                        iData(iIdx) = transparentArgb
                    End If
                Next
            Next
        End Using

        Return bImg
    End Function

    Public Function Overlay(ByVal _Color As Color, ByVal _builtImage As Image) As Image
        ' The clone is recoloured into a new bitmap and then disposed, so the caller disposes only
        ' the returned image.
        Dim curBmp As Bitmap = _builtImage.Clone
        Dim recolored As Bitmap = doRecolorImage(curBmp, _Color)
        curBmp.Dispose()
        Return recolored
    End Function

    Private Sub frmMask_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Newlines in titles become spaces so each layer takes one list row; the list keeps
        ' gAnnotates order, which the other handlers rely on when they index by SelectedIndex.
        For i As Integer = 0 To MainCanvas.gAnnotates.Count - 1
            lstLayers.Items.Add(MainCanvas.gAnnotates(i).Title.Replace(vbLf, " "))
        Next

    End Sub

    Private Sub LstLayers_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstLayers.SelectedIndexChanged
        Try
            Dim imgMaskSource As Bitmap = MainCanvas.gAnnotates(lstLayers.SelectedIndex).FinalBuiltImage(False)
            Dim imgFinalMask As Bitmap = MainCanvas.CurrentAnnotator.FinalBuiltImage(False)
            ' Keeps the current layer's image so it can be disposed after imgFinalMask is replaced
            ' by the masked result.
            Dim imgBuilt As Bitmap = imgFinalMask

            If rbCover.Checked = True Then
                imgFinalMask = SetMask(imgFinalMask, imgMaskSource)
            Else
                imgFinalMask = SetMaskR(imgFinalMask, imgMaskSource)
            End If
            imgMaskSource.Dispose()
            imgBuilt.Dispose()
            ' The old preview images are disposed before being replaced, so repeated selections do
            ' not hold earlier bitmaps.
            If pbMask.Image IsNot Nothing Then pbMask.Image.Dispose()
            pbMask.Image = imgFinalMask
            If pbPreview.Image IsNot Nothing Then pbPreview.Image.Dispose()
            pbPreview.Image = MainCanvas.gAnnotates(lstLayers.SelectedIndex).BuiltImage.Clone
        Catch ex As Exception
            ' On any failure, both previews are cleared rather than left showing a stale mask.
            pbPreview.Image = Nothing
            pbMask.Image = Nothing
        End Try

    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' With no layer selected, OK does nothing and the dialog stays open.
        If lstLayers.SelectedIndex < 0 Then
            Exit Sub
        End If
        If MainCanvas.gAnnotates(lstLayers.SelectedIndex).ID = MainCanvas.CurrentAnnotator.ID Then
            BaseTools.MessageBoxMdu.ShowMessage(Me, "Same Layer", "Please select a different layer to apply the mask, you can not use the same layer as mask.", MessageBoxButtons.OK)
            Exit Sub
        Else
            ' A layer that comes later in the list than the current one only triggers a warning;
            ' the mask is still applied.
            If MainCanvas.gAnnotates.IndexOf(MainCanvas.CurrentAnnotator) > lstLayers.SelectedIndex Then
                BaseTools.MessageBoxMdu.ShowMessage(Me, "Draw Order", "Please rearrenge the mask layer and move it under the current layer on the project so you can see the mask output.", MessageBoxButtons.OK)
            End If
            MainCanvas.CurrentAnnotator.MaskLayer = MainCanvas.gAnnotates(lstLayers.SelectedIndex).ID
            ' Cover keeps the mask layer drawn and uses Replace, while subtract uses Xor and sets
            ' the mask layer's SkipBuild.
            If rbCover.Checked = True Then
                MainCanvas.CurrentAnnotator.MaskStyle = Drawing2D.CombineMode.Replace
                MainCanvas.gAnnotates(lstLayers.SelectedIndex).SkipBuild = False
            Else
                MainCanvas.CurrentAnnotator.MaskStyle = Drawing2D.CombineMode.Xor
                MainCanvas.gAnnotates(lstLayers.SelectedIndex).SkipBuild = True
            End If
            MainCanvas.CurrentAnnotator.IsMaskActive = True
        End If
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub rbCover_CheckedChanged(sender As Object, e As EventArgs) Handles rbSubstract.CheckedChanged, rbCover.CheckedChanged
        If lstLayers.SelectedIndex >= 0 Then
            ' Both option buttons share this handler; the preview is rebuilt only when a layer is
            ' selected, and the selection handler ignores its arguments.
            LstLayers_SelectedIndexChanged(Nothing, Nothing)
        End If
    End Sub
End Class
