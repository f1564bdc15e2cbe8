' Dialog for starting work: it either defines a blank image by width, height, unit and background
' colour, or picks a recent project file to reopen. Load fills the recent-size list from a
' semicolon-separated text file beside the executable, and the project grid from Recent.
' _Dimensions tracks the typed size and unit and converts it to pixels for the labels and the
' bitmap. MakePreview reads the selected project, trying three stored formats, to show its
' thumbnail. OK closes with DialogResult.OK after setting NewImage on the first tab or ProjectPath
' on the other, so the caller reads whichever matches the tab that was used.
Imports DevExpress.Utils
Imports DevExpress.XtraEditors.Controls
Imports DevExpress.XtraTreeList.Columns
Imports DevExpress.XtraTreeList.Nodes
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ImageTools
Public Class frmNewImageDev
    ''' <summary>
    ''' Holds the blank bitmap that btnOK_Click builds on the first tab; it stays Nothing when a
    ''' project is chosen instead.
    ''' </summary>
    Public Property NewImage As Image
        Get
            Return _Image
        End Get
        Set(value As Image)
            _Image = value
        End Set
    End Property
    ''' <summary>
    ''' Full path of the chosen project file, set only when OK is pressed on the project tab and the
    ''' file exists.
    ''' </summary>
    Public Property ProjectPath As String
        Get
            Return _ProjectPath
        End Get
        Set(value As String)
            _ProjectPath = value
        End Set
    End Property
    Dim _Image As Image
    Dim _ProjectPath As String = ""
    ''' <summary>
    ''' Width, height and unit of the new image; every label and the final bitmap size come from its
    ''' SizeInPixels.
    ''' </summary>
    Public _Dimensions As New Dimensions
    ''' <summary>
    ''' True while Load fills the grid, so MakePreview does nothing during that time.
    ''' </summary>
    Dim _Loading As Boolean = False


    Public Sub New()
        MyBase.New()
        InitializeComponent()
        Me.Icon = LicenseCodes.SoftwareIcon
    End Sub


    ''' <summary>
    ''' Puts the cursor in the width box once the dialog is visible.
    ''' </summary>
    Private Sub frmNewImage_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        txtWidth.Focus()
    End Sub

    Private Sub frmNewImage_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        'Loading Dimention modes
        _Dimensions.BaseUnit = CType(cbDimentionMode.SelectedIndex, Enums.DimensionUnits)

        'Loading Recent sizes
        If FileIO.FileSystem.FileExists(My.Application.Info.DirectoryPath & "\sizes.dll") Then
            Dim lines As String() = IO.File.ReadAllLines(My.Application.Info.DirectoryPath & "\sizes.dll")
            For i As Integer = 0 To lines.Length() - 1
                If lines(i).Trim = "" Then
                Else
                    Dim parts As String() = lines(i).Split(";")
                    Dim Item As New ImageListBoxItem
                    ' The icon index is 1 when the size is taller than wide and 0 otherwise, e.g.
                    ' "600;800" gives 1 and "800;600" gives 0.
                    If CSng(parts(0)) < CSng(parts(1)) Then
                        Item.ImageOptions.ImageIndex = 1
                    Else
                        Item.ImageOptions.ImageIndex = 0
                    End If

                    Item.Description = "Image Size " & lines(i).Trim
                    Item.Value = New SizeF(parts(0), parts(1))
                    lstRecentSizes.Items.Add(Item)
                End If
                ' The count is checked after adding, so at most nine sizes are loaded.
                If lstRecentSizes.ItemCount > 8 Then
                    Exit For
                End If
            Next
        End If
        'Loading recent projects
        Dim r As New Recent
        _Loading = True
        For i As Integer = 0 To r.RecentItems.Count - 1
            ' Node columns are name without extension, full path and date; the rest of the form
            ' reads the path from column 1.
            dgv00.Nodes.Add(New Object() {IO.Path.GetFileNameWithoutExtension(r.RecentItems(i).Path), r.RecentItems(i).Path, r.RecentItems(i).Date})
        Next
        ' Called with Nothing to set the labels and edit masks before the first size is selected.
        cbDimentionMode_SelectedIndexChanged(Nothing, Nothing)
        pbBackColor.Color = Color.Transparent
        If lstRecentSizes.ItemCount > 0 Then
            ' Selecting the first, most recent size raises SelectedIndexChanged, which copies its
            ' values into the width and height boxes.
            lstRecentSizes.SelectedIndex = 0
        End If
        ' Cleared so no project counts as chosen until the user picks one.
        dgv00.FocusedNode = Nothing
        _Loading = False
    End Sub


    ''' <summary>
    ''' Recomputes both pixel labels whenever the unit changes, and sets how many decimals each unit
    ''' accepts: none for indexes 0 and 3, two for index 1, one for index 2. Any conversion error is
    ''' ignored, leaving the labels as they were.
    ''' </summary>
    Private Sub cbDimentionMode_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbDimentionMode.SelectedIndexChanged
        Try
            _Dimensions.BaseUnit = CType(cbDimentionMode.SelectedIndex, Enums.DimensionUnits)
            _Dimensions.Width = Convert.ToSingle(txtWidth.Value)
            lblWidth.Text = cbDimentionMode.Text & " ( " & _Dimensions.SizeInPixels.Width & " px )"
            _Dimensions.Height = Convert.ToSingle(txtHeight.Value)
            lblHeight.Text = cbDimentionMode.Text & " ( " & _Dimensions.SizeInPixels.Height & "px )"
            Select Case cbDimentionMode.SelectedIndex
                Case 0
                    txtWidth.Properties.EditMask = "f0"
                    txtHeight.Properties.EditMask = "f0"
                Case 1
                    txtWidth.Properties.EditMask = "f2"
                    txtHeight.Properties.EditMask = "f2"
                Case 2
                    txtWidth.Properties.EditMask = "f1"
                    txtHeight.Properties.EditMask = "f1"
                Case 3
                    txtWidth.Properties.EditMask = "f0"
                    txtHeight.Properties.EditMask = "f0"
            End Select
        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Copies a recent size into the boxes and picks the unit by searching the description for px,
    ''' in, cm or mm, in that order, defaulting to index 0. Resetting to index 0 first means the
    ''' final assignment changes the index, and so reruns the unit handler, whenever the stored unit
    ''' is not the first.
    ''' </summary>
    Private Sub lstRecentSizes_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lstRecentSizes.SelectedIndexChanged
        Try
            cbDimentionMode.SelectedIndex = 0
            txtWidth.Value = CType(lstRecentSizes.SelectedItem.Value, SizeF).Width
            txtHeight.Value = CType(lstRecentSizes.SelectedItem.Value, SizeF).Height
            If lstRecentSizes.SelectedItem.Description.Contains("px") Then
                cbDimentionMode.SelectedIndex = 0
            ElseIf lstRecentSizes.SelectedItem.Description.Contains("in") Then
                cbDimentionMode.SelectedIndex = 1
            ElseIf lstRecentSizes.SelectedItem.Description.Contains("cm") Then
                cbDimentionMode.SelectedIndex = 2
            ElseIf lstRecentSizes.SelectedItem.Description.Contains("mm") Then
                cbDimentionMode.SelectedIndex = 3
            Else
                cbDimentionMode.SelectedIndex = 0
            End If
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Keeps _Dimensions and the pixel label in step with the typed width; input that fails to
    ''' convert is ignored.
    ''' </summary>
    Private Sub txtWidth_EditValueChanged(sender As Object, e As EventArgs) Handles txtWidth.EditValueChanged
        Try
            _Dimensions.Width = Convert.ToSingle(txtWidth.Value)
            lblWidth.Text = cbDimentionMode.Text & "( " & _Dimensions.SizeInPixels.Width & "px )"
        Catch ex As Exception

        End Try
    End Sub
    ''' <summary>
    ''' Same as the width handler, for height.
    ''' </summary>
    Private Sub txtHeight_EditValueChanged(sender As Object, e As EventArgs) Handles txtHeight.EditValueChanged
        Try
            _Dimensions.Height = Convert.ToSingle(txtHeight.Value)
            lblHeight.Text = cbDimentionMode.Text & "( " & _Dimensions.SizeInPixels.Height & "px )"
        Catch ex As Exception

        End Try
    End Sub

    ''' <summary>
    ''' Transparent is the colour that makes btnOK_Click skip filling the bitmap.
    ''' </summary>
    Private Sub btnTransparent_Click(sender As Object, e As EventArgs) Handles btnTransparent.Click
        pbBackColor.Color = Color.Transparent
    End Sub

    ''' <summary>
    ''' Runs on key release, so moving through the grid with the arrow keys updates the preview.
    ''' </summary>
    Private Sub dgv00_KeyDown(sender As Object, e As KeyEventArgs) Handles dgv00.KeyUp
        MakePreview()

    End Sub

    Private Sub dgv00_RowCellClick(sender As Object, e As DevExpress.XtraTreeList.RowCellClickEventArgs) Handles dgv00.RowCellClick
        MakePreview()
    End Sub

    ''' <summary>
    ''' Shows the thumbnail of the focused project file. pbBackColor.Tag remembers the last
    ''' previewed path, so clicking the same row again does not read the file again. A missing file
    ''' shows the NotFound image; no focused node raises an exception that the outer Catch swallows.
    ''' </summary>
    Public Sub MakePreview()
        Try
            If _Loading = True Then
                dgv00.FocusedNode = Nothing
                Exit Sub
            End If
            If FileIO.FileSystem.FileExists(dgv00.FocusedNode.GetValue(1)) = True Then
                If pbBackColor.Tag <> dgv00.FocusedNode.GetValue(1) Then
                    Try
                        ssmSplash.ShowWaitForm()
                        Application.DoEvents()
                    Catch ex As Exception

                    End Try
                    pbBackColor.Tag = dgv00.FocusedNode.GetValue(1)
                    Dim imageAddress As String = dgv00.FocusedNode.GetValue(1)
                    ' First try: the file as a zip holding CanvasDataV2 XML, the current format.
                    Dim Data As CanvasDataV2 = New CanvasDataV2
                    Try
                        Using stream As IO.StreamReader = New IO.StreamReader(OpenZip(imageAddress))
                            Dim xmlSerializer As Xml.Serialization.XmlSerializer = New Xml.Serialization.XmlSerializer(GetType(CanvasDataV2))
                            Data = xmlSerializer.Deserialize(stream)
                            stream.Close()
                        End Using
                    Catch ex As Exception
                        Try
                            Using stream2 As IO.StreamReader = New IO.StreamReader(OpenZip(imageAddress))
                                ' Second try: a zip holding the older CanvasData. Its fields are
                                ' copied into CanvasDataV2, and the dimensions are rebuilt in
                                ' pixels at 96 DPI from the stored image's size.
                                Dim xmlSerializer2 As Xml.Serialization.XmlSerializer = New Xml.Serialization.XmlSerializer(GetType(CanvasData))
                                Dim data1 As CanvasData = xmlSerializer2.Deserialize(stream2)
                                stream2.Close()
                                With Data
                                    .BackColor = data1.BackColor
                                    .BaseColor = data1.BaseColor
                                    .CustomBack = data1.CustomBack
                                    .FileVersion = My.Application.Info.Version
                                    .FinalImage = data1.FinalImage
                                    .gAnnotates = data1.gAnnotates
                                    .ProjectDimensions = New Dimensions With {.BaseUnit = Enums.DimensionUnits.px,
                                                             .DPI = 96,
                                                             .Height = data1.Image.Height,
                                                             .Width = data1.Image.Width}
                                    .Template = data1.Template
                                    .Zoom = data1.Zoom
                                End With
                            End Using
                        Catch exx As Exception
                            Try
                                ' Third try: the older CanvasData as plain XML that is not zipped,
                                ' converted the same way.
                                Using stream3 As IO.StreamReader = New IO.StreamReader(imageAddress)
                                    Dim xmlSerializer As Xml.Serialization.XmlSerializer = New Xml.Serialization.XmlSerializer(GetType(CanvasData))
                                    Dim data2 As CanvasData = xmlSerializer.Deserialize(stream3)
                                    With Data
                                        .BackColor = data2.BackColor
                                        .BaseColor = data2.BaseColor
                                        .CustomBack = data2.CustomBack
                                        .FileVersion = My.Application.Info.Version
                                        .FinalImage = data2.FinalImage
                                        .gAnnotates = data2.gAnnotates
                                        .ProjectDimensions = New Dimensions With {.BaseUnit = Enums.DimensionUnits.px,
                                                                 .DPI = 96,
                                                                 .Height = data2.Image.Height,
                                                                 .Width = data2.Image.Width}
                                        .Template = data2.Template
                                        .Zoom = data2.Zoom
                                    End With
                                    stream3.Close()
                                End Using
                            Catch exxx As Exception
                                Try
                                    ' When all three reads fail, the wait form is closed before
                                    ' the message box so the two do not overlap; Exit Sub then
                                    ' skips the preview.
                                    Threading.Thread.Sleep(500)
                                    While ssmSplash.IsSplashFormVisible
                                        ssmSplash.CloseWaitForm()
                                    End While
                                Catch ex4 As Exception

                                End Try
                                MessageBoxMdu.ShowMessage(Me, "Invalid File Format", "The selected file is currupted or is not supported by TelvaLin EZ Graphic Designer.", MessageBoxButtons.OK)
                                Exit Sub
                            End Try

                        End Try

                    End Try
                    Try
                        ' A project without a stored final image, or one whose bytes fail to
                        ' decode, shows the ThumbnailNotFound picture.
                        If Data.FinalImage IsNot Nothing Then
                            pbPreview.Image = Convertor.ImageFromByte(Data.FinalImage)
                        Else
                            pbPreview.Image = My.Resources.ThumbnailNotFound
                        End If
                    Catch ex As Exception
                        pbPreview.Image = My.Resources.ThumbnailNotFound
                    End Try
                    Try
                        ' Waits half a second, then closes the wait form, looping until it is no
                        ' longer visible.
                        Threading.Thread.Sleep(500)
                        While ssmSplash.IsSplashFormVisible
                            ssmSplash.CloseWaitForm()
                        End While
                    Catch ex4 As Exception

                    End Try
                End If
            Else
                pbPreview.Image = My.Resources.NotFound
            End If
        Catch ex As Exception

        End Try
        ' Runs on every path except the invalid-file exit, so the wait form is also closed when an
        ' exception skipped the closing code above.
        Try
            Threading.Thread.Sleep(500)
            While ssmSplash.IsSplashFormVisible
                ssmSplash.CloseWaitForm()
            End While
        Catch ex4 As Exception

        End Try
    End Sub

    Private Sub lstRecentSizes_DoubleClick(sender As Object, e As EventArgs) Handles lstRecentSizes.DoubleClick
        ' Double-clicking a size acts like OK, with whichever tab is currently selected.
        btnOK_Click(btnOK, New EventArgs)
    End Sub

    Private Sub dgv00_CellDoubleClick(sender As Object, e As EventArgs) Handles dgv00.DoubleClick
        Try
            btnOK_Click(btnOK, New EventArgs)
        Catch ex As Exception

        End Try
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' On tab 0 this builds the blank bitmap and saves the recent sizes; on any other tab it
    ''' accepts the focused project. If no project is focused, or its file is gone, the dialog stays
    ''' open with no message.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Try
            If TabbedControlGroup1.SelectedTabPageIndex = 0 Then
                ' Pixel sizes are rounded by CInt; a zero or negative size makes the Bitmap
                ' constructor throw, which ends in the error message below.
                Dim b As New Bitmap(CInt(_Dimensions.SizeInPixels.Width), CInt(_Dimensions.SizeInPixels.Height))
                ' The bitmap is filled only when a real colour is chosen; otherwise it keeps the
                ' new bitmap's fully transparent pixels.
                If pbBackColor.Color <> Color.Transparent AndAlso pbBackColor.Text <> "Transparent" Then
                    Dim g As Graphics = Graphics.FromImage(b)
                    Using br As New SolidBrush(pbBackColor.Color)
                        g.FillRectangle(br, 0, 0, CInt(_Dimensions.SizeInPixels.Width), CInt(_Dimensions.SizeInPixels.Height))
                    End Using
                    g.Dispose()
                End If
                _Image = b
                Dim n As New Text.StringBuilder
                ' The size just used goes first, so it loads first and is auto-selected next time.
                n.AppendLine(txtWidth.Value & ";" & txtHeight.Value & ";" & cbDimentionMode.Text)
                For i As Integer = 0 To lstRecentSizes.ItemCount - 1
                    ' Wrapping both sides in line breaks means only a whole matching line counts
                    ' as a duplicate: "80;60;px" does not match inside "800;600;px".
                    If (Environment.NewLine & n.ToString).Contains(Environment.NewLine & lstRecentSizes.Items(i).Description.Replace("Image Size", "").Trim & Environment.NewLine) = False Then
                        n.AppendLine(lstRecentSizes.Items(i).Description.Replace("Image Size", "").Trim)
                    End If
                Next
                Try
                    ' Overwrites the sizes file; a failed write is ignored so the new image is
                    ' still returned.
                    FileIO.FileSystem.WriteAllText(My.Application.Info.DirectoryPath & "\sizes.dll", n.ToString, False)
                Catch ex As Exception

                End Try
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                If dgv00.FocusedNode IsNot Nothing Then
                    If FileIO.FileSystem.FileExists(dgv00.FocusedNode.GetValue(1)) = True Then
                        _ProjectPath = dgv00.FocusedNode.GetValue(1)
                        Me.DialogResult = DialogResult.OK
                        Me.Close()
                    End If
                End If
            End If
        Catch ex As Exception
            MessageBoxMdu.ShowMessage(Me, "Error Creating Project", ex.Message, MessageBoxButtons.OK)
        End Try
    End Sub
End Class
