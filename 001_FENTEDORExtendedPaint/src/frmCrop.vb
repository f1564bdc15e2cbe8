' Lets the user drag a rectangle over an image in the picture box and crops the image to it. Mouse
' handlers record the raw drag corners, sort them into a top-left and bottom-right pair, and
' outline that pair in red, while the Paint handler redraws it whenever the box repaints. The crop
' button uses TransformRect to map that pair from control coordinates to image pixels, then copies
' the region into a new bitmap, which replaces the shown image and becomes CroppedImaged. A caller
' must set BaseImage before showing the form and reads CroppedImaged after an OK result.
Imports FENTEDOR.BaseTools
Public Class frmCrop
    ' ----------------------------------------------------------------------------------------
    ' image to be cropped
    ' ----------------------------------------------------------------------------------------
    Dim _BaseImage As Image = Nothing
    ' ----------------------------------------------------------------------------------------
    ' Cropped image this will send back to main form
    ' ----------------------------------------------------------------------------------------
    Dim _CroppedImage As Image = Nothing
    ' ----------------------------------------------------------------------------------------
    ' Public Properties
    ' ----------------------------------------------------------------------------------------
    Public _Point_1 As New Point()
    ''' <summary>
    ''' _Point_1 and _Point_2 hold the raw press point and the current or release point in picture
    ''' box coordinates; the sorting code treats a coordinate of 0 as not set.
    ''' </summary>
    Public _Point_2 As New Point()
    ''' <summary>
    ''' True only between a left press and the following release; Paint draws the live outline while
    ''' it is set.
    ''' </summary>
    Public _MouseDown As Boolean = False
    ''' <summary>
    ''' _P_1 and _P_2 are the sorted corners, top-left and bottom-right; they stay in control
    ''' coordinates until TransformRect rewrites them in image pixels.
    ''' </summary>
    Public _P_1 As New Point()
    Public _P_2 As New Point()

    ''' <summary>
    ''' Main BaseImage
    ''' </summary>
    ''' <returns></returns>
    Public Property BaseImage As Image
        Get
            Return _BaseImage
        End Get
        Set(value As Image)
            _BaseImage = value
        End Set
    End Property
    ''' <summary>
    ''' Cropped image
    ''' </summary>
    ''' <returns></returns>
    Public Property CroppedImaged As Image
        Get
            Return _CroppedImage
        End Get
        Set(value As Image)
            _CroppedImage = value
        End Set
    End Property
#Region "Form Events"
    ' ----------------------------------------------------------------------------------------
    ' Loads image now
    ' ----------------------------------------------------------------------------------------
    Private Sub frmCrop_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' BaseImage must be set before the form loads, since its size is read here. An image
        ' larger than the box on either axis is zoomed to fit, and any other image is centred at
        ' full size; TransformRect undoes the same split.
        If _BaseImage.Width > pbImage.Width Or _BaseImage.Height > pbImage.Height Then
            pbImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            pbImage.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        pbImage.Image = _BaseImage
    End Sub
#End Region

#Region "Buttons"
    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        ' OK is returned only after a crop has produced an image, and Restore clears that image
        ' again.
        If Not _CroppedImage Is Nothing Then
            DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        Else
            BaseTools.MessageBoxMdu.ShowMessage(Me, "No Image Found", "Image is not cropped. Please First select the crop area and crop the image and then try again.", MessageBoxButtons.OK)
        End If
    End Sub
#End Region

#Region "PictureBox Mouse Events"
    ' ----------------------------------------------------------------------------------------
    ' Defines that user is doing the action to draw rectangle
    ' ----------------------------------------------------------------------------------------
    Private Sub pbImage_MouseDown(sender As Object, e As MouseEventArgs) Handles pbImage.MouseDown
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' Only the left button starts a drag, and _Point_2 is reset so the new drag begins
            ' without an end point.
            _MouseDown = True
            _Point_1 = e.Location
            _Point_2 = New Point()
        End If
    End Sub
    Private Sub pbImage_MouseUp(sender As Object, e As MouseEventArgs) Handles pbImage.MouseUp
        ' A right release clears the sorted corners, leaving the crop button with no area to use.
        If e.Button = Windows.Forms.MouseButtons.Right Then

            _P_1 = New Point
            _P_2 = New Point
            pbImage.Invalidate()
        Else
            ' This size test measures from _Point_1 to the release point in e.Location.
            ' Drags under 50 px on either axis are dropped.
            If Math.Abs(_Point_1.X - e.Location.X) < 50 Or Math.Abs(_Point_1.Y - e.Location.Y) < 50 Then
                ' For a drag that is too small, both raw corners go back to (0,0), so Paint stops
                ' drawing an outline after release.
                _MouseDown = False
                _Point_1 = New Point
                _Point_2 = New Point
                pbImage.Refresh()
            Else
                _MouseDown = False
                _Point_2 = e.Location
                ' Drawing through CreateGraphics goes straight onto the control and is lost at the
                ' next repaint; Paint redraws it from _P_1 and _P_2.
                Dim g As Graphics = pbImage.CreateGraphics

                pbImage.Refresh()
                ' Each axis is sorted so that _P_1 holds the smaller value: a drag from (200,150)
                ' to (80,300) gives _P_1 = (80,150) and _P_2 = (200,300). If either raw value on
                ' an axis is 0, that axis keeps its previous values.
                If _Point_1.X < _Point_2.X And _Point_1.X <> 0 And _Point_2.X <> 0 Then
                    _P_1.X = _Point_1.X
                    _P_2.X = _Point_2.X
                ElseIf _Point_1.X <> 0 And _Point_2.X <> 0 Then
                    _P_1.X = _Point_2.X
                    _P_2.X = _Point_1.X
                End If

                If _Point_1.Y < _Point_2.Y And _Point_1.Y <> 0 And _Point_2.Y <> 0 Then
                    _P_1.Y = _Point_1.Y
                    _P_2.Y = _Point_2.Y
                ElseIf _Point_1.Y <> 0 And _Point_2.Y <> 0 Then
                    _P_1.Y = _Point_2.Y
                    _P_2.Y = _Point_1.Y
                End If
                g.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
                g.Dispose()
            End If
        End If
    End Sub
    Private Sub pbImage_MouseMove(sender As Object, e As MouseEventArgs) Handles pbImage.MouseMove
        If _MouseDown Then
            ' Refresh repaints the box synchronously before the new outline is drawn on top. The
            ' sorting below matches the MouseUp handler.
            pbImage.Refresh()
            _Point_2 = e.Location
            Dim g As Graphics = pbImage.CreateGraphics

            If _Point_1.X < _Point_2.X And _Point_1.X <> 0 And _Point_2.X <> 0 Then
                _P_1.X = _Point_1.X
                _P_2.X = _Point_2.X
            ElseIf _Point_1.X <> 0 And _Point_2.X <> 0 Then
                _P_1.X = _Point_2.X
                _P_2.X = _Point_1.X
            End If

            If _Point_1.Y < _Point_2.Y And _Point_1.Y <> 0 And _Point_2.Y <> 0 Then
                _P_1.Y = _Point_1.Y
                _P_2.Y = _Point_2.Y
            ElseIf _Point_1.Y <> 0 And _Point_2.Y <> 0 Then
                _P_1.Y = _Point_2.Y
                _P_2.Y = _Point_1.Y
            End If
            g.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
            g.Dispose()
        End If
    End Sub
#End Region
    Private Sub btnCrop_Click(sender As Object, e As EventArgs) Handles btnCrop.Click
        Try
            ' TransformRect rewrites _P_1 and _P_2 in pixels of pbImage.Image. With no selection,
            ' the width or height is zero or negative, the Bitmap constructor throws, and the
            ' catch shows the prompt instead.
            TransformRect()
            Dim _newBmp As New Bitmap(_P_2.X - _P_1.X, _P_2.Y - _P_1.Y)
            Using g As Graphics = Graphics.FromImage(_newBmp)

            ' Copies the selected source rectangle one to one into the new bitmap. The source is
            ' the shown image, so after one crop a further crop cuts from that result.
            g.DrawImage(pbImage.Image, New Rectangle(0, 0, _newBmp.Width, _newBmp.Height), New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y), GraphicsUnit.Pixel)
            End Using

            If _newBmp.Width > pbImage.Width Or _newBmp.Height > pbImage.Height Then
                pbImage.SizeMode = PictureBoxSizeMode.Zoom
            Else
                pbImage.SizeMode = PictureBoxSizeMode.CenterImage
            End If

            ' The corners are cleared because they are now in image pixels and no longer match the
            ' control.
            _P_2 = New Point
            _P_1 = New Point
            pbImage.Image = _newBmp


            _CroppedImage = _newBmp
        Catch ex As Exception
            BaseTools.MessageBoxMdu.ShowMessage(Me, "Crop Area", "First select the crop area and then try again.", MessageBoxButtons.OK)
        End Try
    End Sub
    ''' <summary>
    ''' Converts _P_1 and _P_2 from picture box coordinates to image pixels by undoing the
    ''' CenterImage or Zoom placement chosen on load, crop and restore.
    ''' </summary>
    Sub TransformRect()

        Dim ImW As Integer = pbImage.Image.Width
        Dim ImH As Integer = pbImage.Image.Height
        Dim NewRect As Point = _P_1
        Dim NewRect2 As Point = _P_2


        ' In the centred case the image sits at full scale with equal margins, so only half the
        ' spare space is subtracted. The quotient is assigned back to an Integer and is therefore
        ' rounded, so a 99 pixel margin becomes 50.
        If ImW < pbImage.Width And ImH < pbImage.Height Then
            Dim Newh As Integer = ImW
            Dim Newt As Integer = pbImage.Width - ImW
            Newt /= 2

            Dim Newl As Integer = pbImage.Height - ImH
            Newl /= 2
            NewRect.X -= Newt
            NewRect2.X -= Newt
            NewRect.Y -= Newl
            NewRect2.Y -= Newl
        Else
            ' In the zoom case, an image that is relatively taller than the box fills the height
            ' and is centred across; the Else branch swaps the axes. For example, a 1000x500 image
            ' in a 400x300 box takes the Else branch and is shown 200 high, with a 50 pixel top
            ' margin and a scale of 0.4, so control point (100,150) maps to (100/0.4,
            ' (150-50)/0.4) = (250,250).
            If ImW / ImH <= pbImage.Width / pbImage.Height Then
                Dim Newh As Integer = pbImage.Height / ImH * ImW
                Dim Newt As Integer = pbImage.Width - Newh
                Newt /= 2
                Dim Newl As Integer = 0
                NewRect.X -= Newt
                NewRect.X /= Newh / ImW
                NewRect2.X -= Newt
                NewRect2.X /= Newh / ImW
                NewRect.Y /= pbImage.Height / ImH
                NewRect2.Y /= pbImage.Height / ImH
            Else
                Dim Newh As Integer = pbImage.Width / ImW * ImH
                Dim Newt As Integer = pbImage.Height - Newh
                Newt /= 2
                Dim Newl As Integer = 0
                NewRect.Y -= Newt
                NewRect.Y /= Newh / ImH
                NewRect2.Y -= Newt
                NewRect2.Y /= Newh / ImH
                NewRect.X /= pbImage.Width / ImW
                NewRect2.X /= pbImage.Width / ImW
            End If
        End If
        _P_1 = NewRect
        _P_2 = NewRect2
        ' The result is clipped to the image, but only the lower bound of _P_1 and the upper bound
        ' of _P_2 are checked.
        If _P_1.X < 0 Then _P_1.X = 0
        If _P_2.X > ImW Then _P_2.X = ImW
        If _P_1.Y < 0 Then _P_1.Y = 0
        If _P_2.Y > ImH Then _P_2.Y = ImH
    End Sub

    Private Sub btnRestore_Click(sender As Object, e As EventArgs) Handles btnRestore.Click
        ' Reverts to the untouched base image using the same size mode rule as on load, and clears
        ' the crop so that OK is refused until a new crop is made.
        If _BaseImage.Width > pbImage.Width Or _BaseImage.Height > pbImage.Height Then
            pbImage.SizeMode = PictureBoxSizeMode.Zoom
        Else
            pbImage.SizeMode = PictureBoxSizeMode.CenterImage
        End If

        pbImage.Image = _BaseImage
        _CroppedImage = Nothing
    End Sub

    Public Sub New()
        ' ----------------------------------------------------------------------------------------
        ' This call is required by the designer.
        ' ----------------------------------------------------------------------------------------
        InitializeComponent()

        ' ----------------------------------------------------------------------------------------
        ' Add any initialization after the InitializeComponent() call.
        ' ----------------------------------------------------------------------------------------
        Icon = BaseTools.LicenseCodes.SoftwareIcon
    End Sub

    Private Sub pbImage_Paint(sender As Object, e As PaintEventArgs) Handles pbImage.Paint
        ' Runs on every Refresh or Invalidate: it draws the live outline while dragging, and after
        ' release only while both raw corners are non-zero.
        If _MouseDown Then
            e.Graphics.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
        Else
            If Not _Point_1 = New Point(0, 0) AndAlso Not _Point_2 = New Point(0, 0) Then
                e.Graphics.DrawRectangle(Pens.Red, New Rectangle(_P_1.X, _P_1.Y, _P_2.X - _P_1.X, _P_2.Y - _P_1.Y))
            End If

        End If
    End Sub
End Class
