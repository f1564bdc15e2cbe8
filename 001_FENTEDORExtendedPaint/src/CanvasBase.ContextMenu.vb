' Runs the canvas's right-click menu, keeps its special layers in order, records undo history and
' saves or loads documents. Each time the menu opens, the Opening handler takes its colours from
' the hosting form and enables, shows or ticks items based on gAnnotates, CurrentAnnotator and
' SelectedList. Clicks either call canvas operations directly or raise events for the host to
' handle. Cover, base, merge and mask layers are found by scanning gAnnotates for their flags.
' Every change is recorded through AddHistoryItem, which takes a full snapshot of the layers.
' Documents are written and read as XML through XmlSerializer, using CanvasData or CanvasDataV2.
Imports System.ComponentModel
Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.IO
Imports System.Xml.Serialization
Imports DevExpress.Utils.Menu
Imports DevExpress.XtraEditors

Partial Public Class CanvasBase
	Inherits UserControl

	''' <summary>
	''' Item states are worked out fresh every time the menu opens, so they always match the canvas
	''' at that moment. The colours are applied before the gAnnotates check, so they are set even
	''' when opening is then cancelled.
	''' </summary>
	Private Sub cmsMenu_Opening(ByVal sender As Object, ByVal e As CancelEventArgs) Handles cmsMenu.Opening

		cmsMenu.Renderer = New MyRenderer
		mduCodes.GlobalForeColor = Me.FindForm.ForeColor

		cmsMenu.BackColor = Me.FindForm.BackColor
		cmsMenu.ForeColor = Me.FindForm.ForeColor

		SelectToolStripMenuItem.DropDown.BackColor = Me.FindForm.BackColor
		SelectToolStripMenuItem.DropDown.ForeColor = Me.FindForm.ForeColor

		' Each item is handled as Object so the colour properties are set at run time, and the
		' empty Catch skips any item that rejects the assignment.
		For Each _item As Object In cmsMenu.Items
			Try
				_item.BackColor = Me.FindForm.BackColor
				_item.ForeColor = Me.FindForm.ForeColor
			Catch ex As Exception

			End Try
		Next


		' With no layer list there is nothing to act on, so the menu is not shown at all; every
		' later check assumes gAnnotates is not Nothing.
		If gAnnotates Is Nothing Then
			e.Cancel = True
			Exit Sub
		End If

		' Merging needs at least two selected layers.
		If SelectedList IsNot Nothing AndAlso SelectedList.Count > 1 Then
			MergeSelectedLayersToolStripMenuItem.Enabled = True
		Else
			MergeSelectedLayersToolStripMenuItem.Enabled = False
		End If

		If CurrentAnnotator IsNot Nothing AndAlso CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image Then
			ResetOriginalSizeToolStripMenuItem.Visible = True
		Else
			ResetOriginalSizeToolStripMenuItem.Visible = False
		End If

		If (gAnnotates.Count > 0) Then

			' The layer under the menu is added to the selection, creating the list the first
			' time, so commands that work on the selection include it.
			If CurrentAnnotator IsNot Nothing Then
				If SelectedList IsNot Nothing Then
					If SelectedList.Contains(CurrentAnnotator) Then
					Else
						AddToSelection(CurrentAnnotator)
					End If
				Else
					SelectedList = New List(Of Annotater)
					AddToSelection(CurrentAnnotator)
				End If
			End If

			SelectToolStripMenuItem.Enabled = True

			' The Select submenu is rebuilt on every opening, so each entry's Tag, which holds the
			' layer's index in gAnnotates, matches the list's current order.
			SelectToolStripMenuItem.DropDownItems.Clear()
			' Add Selecter
			For _i = 0 To gAnnotates.Count - 1

				If gAnnotates(_i).AnnotaterType <> Enums.ObjectModes.Text Then


					Dim _item = New ToolStripMenuItem With {
					  .Text = gAnnotates(_i).Title,
					  .Image = gAnnotates(_i).GetTypeImage(Me.FindForm.ForeColor)
					}
					_item.Tag = _i
					_item.ImageScaling = ToolStripItemImageScaling.None
					AddHandler _item.Click, AddressOf SelectLayer
					SelectToolStripMenuItem.DropDownItems.Add(_item)
				Else
					' Text layer titles can span several lines: CR is dropped and LF becomes a
					' space, so "Hi" CR LF "there" shows as "Hi there". Only titles longer than 50
					' characters are cut, and then to their first 30; a 45-character title stays
					' whole.
					Dim _Title As String = gAnnotates(_i).Title.Replace(Chr(13), "").Replace(Chr(10), " ")
					If _Title.Length > 50 Then
						_Title = Mid(_Title, 1, 30)
					End If
					Dim _item = New ToolStripMenuItem With {
						.Text = _Title,
						.Image = gAnnotates(_i).GetTypeImage(Me.FindForm.ForeColor)
					 }

					_item.Tag = _i
					_item.ImageScaling = ToolStripItemImageScaling.None
					AddHandler _item.Click, AddressOf SelectLayer
					SelectToolStripMenuItem.DropDownItems.Add(_item)

				End If


			Next


		Else
			SelectToolStripMenuItem.Enabled = False
		End If

		If Not IsNothing(CurrentAnnotator) Then
			ClearSelectionToolStripMenuItem.Enabled = True
		Else
			ClearSelectionToolStripMenuItem.Enabled = False
		End If

		If IsNothing(CurrentAnnotator) Then
			DuplicateToolStripMenuItem.Visible = False
			SaveLayerAsToolStripMenuItem.Visible = False

		Else
			DuplicateToolStripMenuItem.Visible = True
			SaveLayerAsToolStripMenuItem.Visible = True
		End If

		If CurrentAnnotator IsNot Nothing Then
			If CurrentAnnotator.Text <> "" Then
				ClearTextToolStripMenuItem.Visible = True
			Else
				ClearTextToolStripMenuItem.Visible = False
			End If
		End If

		' Alignment is only offered when more than one layer is selected.
		If SelectedList.Count > 1 Then
			AlignSelectionToolStripMenuItem.Visible = True
		Else
			AlignSelectionToolStripMenuItem.Visible = False
		End If

		MoveCoverToFrontToolStripMenuItem.Visible = False
		' The loop overwrites the Tag each time it finds a cover, so the Tag ends up holding the
		' index of the last cover in gAnnotates; MoveCoverToFrontToolStripMenuItem_Click reads it
		' back.
		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsCover Then
				MoveCoverToFrontToolStripMenuItem.Enabled = True
				MoveCoverToFrontToolStripMenuItem.Tag = _i
			End If
		Next

		If CurrentAnnotator IsNot Nothing Then
			' For an image layer, Edit Shape works only when the layer is SVG-backed and is
			' neither the cover nor the base layer, while Change Image is always allowed.
			If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image Then

				EditTextToolStripMenuItem.Enabled = False

				If CurrentAnnotator.SvgImage.Trim <> "" Then
					If CurrentAnnotator.IsCover Then
						EditShapeToolStripMenuItem.Enabled = False
					Else
						If CurrentAnnotator.IsBaseLayer Then
							EditShapeToolStripMenuItem.Enabled = False
						Else
							EditShapeToolStripMenuItem.Enabled = True
						End If

					End If

					ChangeImageToolStripMenuItem.Enabled = True
				Else
					EditShapeToolStripMenuItem.Enabled = False
					ChangeImageToolStripMenuItem.Enabled = True
				End If

			Else

				' Edit Text is enabled only for the shape types listed here, which carry text
				' content.
				If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Circle Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Diamond Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Ellipse Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Rectangle Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Text _
					 Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.BalloonBubble Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.BalloonEllipse Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.BalloonRectangle Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Banner_1 Or CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Banner_2 Then
					EditTextToolStripMenuItem.Enabled = True
				Else
					EditTextToolStripMenuItem.Enabled = False
				End If

				EditShapeToolStripMenuItem.Enabled = False
				ChangeImageToolStripMenuItem.Enabled = False
			End If


			OrderToolStripMenuItem.Enabled = True
			DeleteToolStripMenuItem.Enabled = True

			' Clear Text is enabled only for Text layers; its visibility was already set above
			' from whether the text is empty, so both conditions must hold before it can be used.
			If CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Text Then
				ClearTextToolStripMenuItem.Enabled = True
			Else
				ClearTextToolStripMenuItem.Enabled = False
			End If

		Else
			EditTextToolStripMenuItem.Enabled = False
			ChangeImageToolStripMenuItem.Enabled = False
			DeleteToolStripMenuItem.Enabled = False
			OrderToolStripMenuItem.Enabled = False
			ClearTextToolStripMenuItem.Enabled = False
		End If


		If CurrentAnnotator Is Nothing Then
			AspectRatioToolStripMenuItem.Enabled = False
		Else
			AspectRatioToolStripMenuItem.Enabled = True
			If CurrentAnnotator.KeepRatio = True Then
				AspectRatioToolStripMenuItem.Checked = True
			Else
				AspectRatioToolStripMenuItem.Checked = False
			End If
		End If

		UndoToolStripMenuItem.Enabled = CanUndo()
		RedoToolStripMenuItem.Enabled = CanRedo()

		' Every layer-mode check mark is cleared first, so the Select Case below leaves at most
		' one item marked.
		BaseLayerToolStripMenuItem.Image = Nothing
		NoneToolStripMenuItem.Image = Nothing
		Title1ToolStripMenuItem.Image = Nothing
		Title2ToolStripMenuItem.Image = Nothing
		Image1ToolStripMenuItem.Image = Nothing
		Image2ToolStripMenuItem.Image = Nothing
		MergeLayerToolStripMenuItem.Image = Nothing
		SetAsRatingProgressToolStripMenuItem.Image = Nothing
		SetAsStatusLogoBorderToolStripMenuItem.Image = Nothing

		If Not CurrentAnnotator Is Nothing Then
			' LayerModes.None is split further: the base-layer mark takes priority over the merge
			' mark, and a None layer with neither flag gets no mark. Modes not listed mark the
			' None item.
			Select Case CurrentAnnotator.LayerMode

				Case Enums.LayerModes.None

					If CurrentAnnotator.IsBaseLayer Then
						BaseLayerToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
					Else
						If CurrentAnnotator.IsMerge Then
							MergeLayerToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
						End If

					End If


				Case Enums.LayerModes.Title_1
					Title1ToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
				Case Enums.LayerModes.Title_2
					Title2ToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
				Case Enums.LayerModes.Image_1
					Image1ToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
				Case Enums.LayerModes.Image_2
					Image2ToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
				Case Enums.LayerModes.Proress
					SetAsRatingProgressToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x
				Case Enums.LayerModes.LogoBorder
					SetAsStatusLogoBorderToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x


				Case Else
					NoneToolStripMenuItem.Image = My.Resources.symbol_ok_small_1x

			End Select
		End If

	End Sub

	Private Sub AddNewTextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddNewTextToolStripMenuItem.Click
		RaiseEvent AddText()

	End Sub

	Private Sub AddNewImageToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles AddNewImageToolStripMenuItem.Click
		RaiseEvent AddImage()
	End Sub

	Private Sub EditTextToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles EditTextToolStripMenuItem.Click
		RaiseEvent EditTextContent()

	End Sub

	Private Sub ChangeImageToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ChangeImageToolStripMenuItem.Click
		Try

			If CurrentAnnotator IsNot Nothing AndAlso CurrentAnnotator.AnnotaterType = Enums.ObjectModes.Image Then
				RaiseEvent ChangeImage(CurrentAnnotator)

			End If
		Catch ex As Exception

		End Try

	End Sub

	Public Sub DeleteToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles DeleteToolStripMenuItem.Click
		' Cover and base layers are protected and only produce a message. Any other current layer
		' goes to DeleteAnnotation, which both inner branches call alike.
		If CurrentAnnotator IsNot Nothing AndAlso Not (CurrentAnnotator.IsCover Or CurrentAnnotator.IsBaseLayer) Then
			If gAnnotates.Count = 0 Then
				Exit Sub
			End If
			If SelectedList IsNot Nothing Then
				DeleteAnnotation()
			Else
				If CurrentAnnotator IsNot Nothing Then DeleteAnnotation()
			End If

		ElseIf Not IsNothing(CurrentAnnotator) AndAlso (CurrentAnnotator.IsCover Or CurrentAnnotator.IsBaseLayer) Then
			MessageBox.Show("The template layers can't be deleted.")
		Else

		End If

	End Sub

	Private Sub SendToBackToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SendToBackToolStripMenuItem.Click
		' Every reorder command raises ObjectAdded with Nothing once it has finished.
		SendToBackAnnotation()
		RaiseEvent ObjectAdded(Nothing)
	End Sub

	Private Sub BringToFrontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BringToFrontToolStripMenuItem.Click
		BringToFrontAnnotation()
		RaiseEvent ObjectAdded(Nothing)
	End Sub

	Protected Overrides Sub OnPreviewKeyDown(e As PreviewKeyDownEventArgs)

		' Arrow keys are marked as input keys so the control's own key handling receives them,
		' instead of WinForms using them to move focus to another control.
		e.IsInputKey = e.KeyCode = Keys.Left OrElse
					   e.KeyCode = Keys.Right OrElse
					   e.KeyCode = Keys.Up OrElse
					   e.KeyCode = Keys.Down
		MyBase.OnPreviewKeyDown(e)
	End Sub

	Private Sub SendBackwardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles SendBackwardToolStripMenuItem.Click
		SendBackward()
		RaiseEvent ObjectAdded(Nothing)
	End Sub

	Private Sub BringForewardToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BringForewardToolStripMenuItem.Click
		BringForeward()
		RaiseEvent ObjectAdded(Nothing)
	End Sub

	Private Sub MoveCoverToFrontToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles MoveCoverToFrontToolStripMenuItem.Click

		' The Tag was set in the Opening handler to a cover's index, so this relies on gAnnotates
		' keeping the same order between opening the menu and clicking.
		CurrentAnnotator = gAnnotates(CInt(sender.tag))
		CurrentAnnotator.Selected = True

		BringToFrontAnnotation()
		RaiseEvent ObjectAdded(Nothing)
	End Sub


	Private Sub ClearSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearSelectionToolStripMenuItem.Click
		' The current layer is unselected first, then each selected layer's CustomSelected flag is
		' cleared before the list is emptied and the canvas redrawn.
		UnselectCurrentAnotate()
		For i As Integer = 0 To SelectedList.Count - 1
			SelectedList(i).CustomSelected = False
		Next

		SelectedList.Clear()
		AssembleBitmap(False)
	End Sub

	Private Sub AspectRatioToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AspectRatioToolStripMenuItem.Click
		Try
			If CurrentAnnotator IsNot Nothing Then
				CurrentAnnotator.KeepRatio = Not CurrentAnnotator.KeepRatio
				RaiseEvent CheckProperties(CurrentAnnotator)
			End If
		Catch ex As Exception

		End Try
	End Sub

	Private Sub DuplicateToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DuplicateToolStripMenuItem.Click
		RaiseEvent DuplicateLayer(CurrentAnnotator)
	End Sub

	Private Sub EditShapeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles EditShapeToolStripMenuItem.Click
		RaiseEvent EditShape()
	End Sub

	Private Sub SaveLayerAsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaveLayerAsToolStripMenuItem.Click
		SaveLayerAsImage()
	End Sub

	Private Sub ClearTextToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClearTextToolStripMenuItem.Click
		If CurrentAnnotator Is Nothing Then
			Exit Sub
		End If

		' Text and RtfText are cleared together, so both the plain and the rich content are
		' removed. Then history is recorded, the layer rebuilt and reordered, and the canvas
		' recomposed.
		_MakingChange = True
		CurrentAnnotator.Text = ""
		CurrentAnnotator.RtfText = ""
		_MakingChange = False

		AddHistory()
		RebuildCurrent()
		Order(CurrentAnnotator)

		AssembleBitmap(False)
		RaiseEvent CheckProperties(CurrentAnnotator)

	End Sub

	''' <summary>
	''' If a cover already exists, only its BackgroundImage is replaced and _Size is ignored.
	''' Otherwise a new layer is added through AddAnnotation, and the lines after it assume that
	''' layer is now CurrentAnnotator; it is locked at 0,0 with size _Size and brought to the front.
	''' MakingChange is lowered before AddHistory because AddHistoryItem does nothing while it is
	''' set.
	''' </summary>
	Public Sub SetCoverImage(_img As Image, _Size As Size)
		MakingChange = True
		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsCover Then
				gAnnotates(_i).BackgroundImage = _img
				UnselectCurrentAnotate()
				AssembleBitmap(False)
				MakingChange = False
				AddHistory()
				Exit Sub

			End If

		Next

		AddAnnotation(_img, "Cover")
		CurrentAnnotator.IsCover = True
		CurrentAnnotator.Locked = True
		CurrentAnnotator.Object_X = 0
		CurrentAnnotator.Object_Y = 0
		CurrentAnnotator.ObjectHeight = _Size.Height
		CurrentAnnotator.ObjectWidth = _Size.Width

		BringToFrontAnnotation()
		UnselectCurrentAnotate()
		AssembleBitmap(False)
		MakingChange = False
		AddHistory()
	End Sub

	Public Sub RemoveCover()
		' Only the first cover found is removed. Exit Sub has to follow RemoveAt because the
		' loop's upper bound was fixed when the loop started, and the list shrinks after the
		' removal. RemoveBase follows the same pattern.
		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsCover Then
				gAnnotates.RemoveAt(_i)
				Exit Sub

			End If
		Next
	End Sub

	Public Sub RemoveBase()
		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsBaseLayer Then
				gAnnotates.RemoveAt(_i)
				Exit Sub

			End If
		Next
	End Sub

	Public Sub ChangeCoverState(_State As Boolean)
		' SkipBuild is set on every cover and each one is rebuilt and redrawn; the control is
		' refreshed once at the end.
		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsCover Then
				gAnnotates(_i).SkipBuild = _State
				gAnnotates(_i).BuildImage(False)
				CurrentAnnotator_NeedToReDraw(Me)
			End If
		Next
		Me.Refresh()
	End Sub
	Public Function HasCover() As Boolean
		If gAnnotates Is Nothing Then Return False
		If gAnnotates.Count = 0 Then Return False

		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsCover Then
				Return True
			End If
		Next

		Return False
	End Function

	''' <summary>
	''' Like MergeLayer and MaskLayer, this scans gAnnotates in order and returns the first layer
	''' with the flag, or Nothing when the list is missing, empty or has no such layer.
	''' </summary>
	Public Function CoverLayer() As Annotater
		If HasCover() Then
			For _i = 0 To gAnnotates.Count - 1
				If gAnnotates(_i).IsCover Then
					Return gAnnotates(_i)
				End If
			Next
			Return Nothing
		Else
			Return Nothing
		End If
	End Function

	Public Function HasMerge() As Boolean
		If gAnnotates Is Nothing Then Return False
		If gAnnotates.Count = 0 Then Return False

		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsMerge Then
				Return True
			End If
		Next

		Return False
	End Function

	Public Function MergeLayer() As Annotater
		If HasMerge() Then
			For _i = 0 To gAnnotates.Count - 1
				If gAnnotates(_i).IsMerge Then
					Return gAnnotates(_i)
				End If
			Next

			Return Nothing
		Else
			Return Nothing
		End If
	End Function

	Public Function HasMaskLayer() As Boolean
		If gAnnotates Is Nothing Then Return False
		If gAnnotates.Count = 0 Then Return False

		For _i = 0 To gAnnotates.Count - 1
			If gAnnotates(_i).IsMaskLayer Then
				Return True
			End If
		Next

		Return False
	End Function

	Public Function MaskLayer() As Annotater
		If HasMaskLayer() Then
			For _i = 0 To gAnnotates.Count - 1
				If gAnnotates(_i).IsMaskLayer Then
					Return gAnnotates(_i)
				End If
			Next

			Return Nothing
		Else
			Return Nothing
		End If
	End Function

	''' <summary>
	''' These handlers only map menu items onto AlignToAnnotator or AlignSizes. AlignSelectionSize
	''' and AlignSelectionMiddleCenter have no Handles clause.
	''' </summary>
	Public Sub AlignSelectionLeft() Handles AlignXToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Left)
	End Sub

	Public Sub AlignSelectionTop() Handles AlignYToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Top)
	End Sub

	Public Sub AlignSelectionWidth() Handles AlignWidthToolStripMenuItem.Click
		AlignSizes(SizeAlignment.Width)
	End Sub

	Public Sub AlignSelectionSize()
		AlignSizes(SizeAlignment.WidthHeight)
	End Sub

	Public Sub AlignSelectionMiddleCenter()
		AlignToAnnotator(AnnotatorAlignments.MiddleCenter)
	End Sub

	Public Sub AlignSelectionRight() Handles AlignRightToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Right)
	End Sub

	Public Sub AlignSelectionBottom() Handles AlignBottomToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Bottom)
	End Sub

	Public Sub AlignSelectionHeigth() Handles AlignHeightToolStripMenuItem.Click
		AlignSizes(
		SizeAlignment.Height)
	End Sub

	Public Sub AlignSelectionCenter() Handles AlignCenterToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Center)
	End Sub

	Public Sub AlignSelectionMiddle() Handles AlignCenterYToolStripMenuItem.Click
		AlignToAnnotator(AnnotatorAlignments.Middle)
	End Sub

	''' <summary>
	''' All three overloads ignore their arguments and record a full snapshot through
	''' AddHistoryItem.
	''' </summary>
	Public Sub AddHistory(_action As Enums.ActionTypes, _old As Annotater, _new As Annotater)
		AddHistoryItem()
	End Sub
	Public Sub AddHistory()
		AddHistoryItem()
	End Sub


	Public Sub AddHistory(_action As Enums.ActionTypes, _Property As Enums.LayerProperties, _newValue As Object)
		AddHistoryItem()
	End Sub


	''' <summary>
	''' Nothing is recorded while SkipHistory or MakingChange is set, or before IsInitialized.
	''' Otherwise GetLayers and the current Image are added to NewHistoryController, the document is
	''' marked unsaved and HistoryChanged is raised. Finally runs even after those early Exit Subs,
	''' so MakingChange is always false when this returns, and any exception is swallowed.
	''' </summary>
	Private Sub AddHistoryItem()
		Try

			If SkipHistory Then Exit Sub
			If MakingChange Then Exit Sub
			If IsInitialized = False Then Exit Sub
			Dim _List As List(Of Annotater) = GetLayers()

			NewHistoryController.Add(_List, Image)

			IsDocSaved = False

			MakingChange = False

			RaiseEvent HistoryChanged()

		Catch

		Finally
			MakingChange = False
		End Try


	End Sub

	''' <summary>
	''' The parent folder is created if it is missing. The older CanvasData format is written, which
	''' has no dimensions, zoom or final image. Any exception makes the method return False rather
	''' than throw.
	''' </summary>
	Public Function Save(_Path As String) As Boolean
		Try
			If Not FileIO.FileSystem.DirectoryExists(FileIO.FileSystem.GetParentPath(_Path)) Then
				FileIO.FileSystem.CreateDirectory(FileIO.FileSystem.GetParentPath(_Path))
			End If


			Dim _doc As CanvasData = New CanvasData()
			_doc.gAnnotates = gAnnotates
			_doc.Image = Image
			_doc.Template = Template
			_doc.BaseColor = BaseColor
			_doc.BackColor = CustomBackColor
			_doc.CustomBack = CustomColor


			Using sw As New System.IO.StreamWriter(_Path)
				Dim _Data = New XmlSerializer(GetType(CanvasData))
				_Data.Serialize(sw, _doc)
				sw.Close()
			End Using

			Return True
		Catch ex As Exception

			Return False
		End Try
	End Function

	Public Function SaveDoc() As String
		' The temp file name uses only the time in HH-mm-ss form, so two saves in the same second
		' share one path and the later one overwrites the first. With no Try here, write errors
		' reach the caller.
		Dim _tempPath As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "_tempPrj" & Now.ToString("HH-mm-ss") & ".fi_prj")
		Dim _doc As CanvasDataV2 = New CanvasDataV2()
		_doc.gAnnotates = gAnnotates
		_doc.Image = Image
		_doc.Template = Template
		_doc.BaseColor = BaseColor
		_doc.BackColor = CustomBackColor
		_doc.CustomBack = CustomColor
		_doc.ProjectDimensions = ProjectDimensions
		_doc.Zoom = CSng(ZoomFactor)
		' The composed AnnotatedImage is stored as bytes next to the layers.
		_doc.FinalImage = FENTEDOR.ImageTools.Convertor.ByteFromImage(AnnotatedImage)

		Using sw As New System.IO.StreamWriter(_tempPath)
			Dim _Data = New XmlSerializer(GetType(CanvasDataV2))
			_Data.Serialize(sw, _doc)
			sw.Close()
		End Using

		Return _tempPath

	End Function

	Public Function LoadDoc(doc As Byte()) As Boolean
		Try
			' The bytes are written to a temp file and read back with XmlSerializer; any failure
			' along the way makes the method return False.
			Dim _tempPath As String = System.IO.Path.Combine(My.Computer.FileSystem.SpecialDirectories.Temp, "_tempPrj" & Now.ToString("HH-mm-ss") & ".fi_prj")

			FileIO.FileSystem.WriteAllBytes(_tempPath, doc, False)

			Dim _new As New CanvasDataV2
			Dim _Data As XmlSerializer
			Using sr As New System.IO.StreamReader(_tempPath)
				_Data = New XmlSerializer(GetType(CanvasDataV2))
				_new = CType(_Data.Deserialize(sr), CanvasDataV2)
				sr.Close()
			End Using


			With _new
				ImageXYReset()
				Image = .Image
				gAnnotates = .gAnnotates
				Template = .Template
				BaseColor = .BaseColor
				CustomBackColor = .BackColor

				' Documents with no ProjectDimensions get pixel dimensions at 96 DPI taken from
				' the image, so an 800×600 image gives Width 800 and Height 600 in px.
				If .ProjectDimensions Is Nothing Then
					Dim _dimensions As Dimensions = New  _
				  Dimensions With {
					.BaseUnit = Enums.DimensionUnits.px,
					.DPI = 96,
					.Height = _new.Image.Height,
					.Width = _new.Image.Width
				 }
					ProjectDimensions = _dimensions
				Else
					ProjectDimensions = .ProjectDimensions
				End If


			End With

			' Layers are rebuilt and composed before the history lists are cleared. After masks
			' are refreshed, the loaded state is added as the first history entry, so undo cannot
			' go back past the load.
			RebuildAll()
			AssembleBitmap(False)


			Me.HistoryList.Clear()
			Me.NewHistoryController.Clear()
			Me.DeletedList.Clear()

			For _i As Integer = 0 To gAnnotates.Count - 1
				If gAnnotates(_i).MaskLayer <> "" Then
					gAnnotates(_i).RefreshMask()
				End If
			Next

			Me.NewHistoryController.Add(GetLayers(), Image)

			_new = Nothing
			' Each layer is forced to redraw and rebuild its image, and the bitmap is assembled
			' again so the final picture reflects the refreshed masks.
			For _i As Integer = 0 To gAnnotates.Count - 1
				With gAnnotates(_i)
					._Redraw = True
					.BuildImage(False)
				End With
			Next

			AssembleBitmap(False)


			Return True
		Catch
			Return False
		End Try

	End Function


	Private Sub NoActionToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles NoActionToolStripMenuItem.Click

	End Sub

	Private Sub RemoveLastPointToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles RemoveLastPointToolStripMenuItem.Click
		RemoveLastPoint()
	End Sub

	Private Sub ConfirmPolylineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ConfirmPolylineToolStripMenuItem.Click
		' After a polyline is confirmed or closed, CheckProp is called with the current layer.
		ConfirmDrawing()
		CheckProp(CurrentAnnotator)
	End Sub

	Private Sub ClosePolylineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ClosePolylineToolStripMenuItem.Click
		ConfirmAndCloseDrawing()
		CheckProp(CurrentAnnotator)
	End Sub

	Private Sub ResetPolylineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles ResetPolylineToolStripMenuItem.Click
		ResetDrawing()
	End Sub

	Private Sub CancelPolylineToolStripMenuItem_Click(ByVal sender As Object, ByVal e As EventArgs) Handles CancelPolylineToolStripMenuItem.Click
		CancelDrawing()
	End Sub

End Class
