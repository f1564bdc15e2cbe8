' Records editing steps so a canvas of annotation layers can be undone and redone. The
' HistoryDetails and BatchItem classes hold per-action data such as a layer's ID, its earlier
' Rect, its list index or the result of CopyOldID, and SingleHistoryItem tags such data with an
' action type and title. HistoryItems keeps a capped list of LayerManager snapshots, each pairing
' an annotation list with the canvas image as bytes, plus a cursor into that list. Add pushes a
' snapshot and moves the cursor onto it; Undo and Redo move the cursor and rebuild the canvas from
' the snapshot it lands on.
Imports FENTEDOR.DataBase
Imports FENTEDOR.ImageTools

<Serializable>
Public Class SingleHistoryItem

	Public Property ActionType As Enums.ActionTypes = Enums.ActionTypes.AddedNewLayer
	Public Property ChangeTitle As String = ""

	Public Property Change As Object


	Public Sub New(ByVal _Type As Enums.ActionTypes, ByVal _TheChangeTitle As String)
		ActionType = _Type
		ChangeTitle = _TheChangeTitle
	End Sub

End Class
<Serializable>
Public Class HistoryDetails_LayerModified

	Public Property LayerID As String = ""

	Private _OldValue As Annotater
	Public Sub New(_ann As Annotater)
		LayerID = _ann.ID
		_OldValue = _ann.CopyOldID
	End Sub
	Public Property ChangedProperty As Object
		Get
			Return _OldValue
		End Get
		Set(value As Object)
			_OldValue = CType(value, Annotater)
		End Set
	End Property
End Class

<Serializable>
Public Class HistoryDetails_NewLayer
	Public Property ID As String

	Public Property Layer As Annotater
	Public Sub New(_ann As Annotater)
		ID = _ann.ID
		Layer = _ann.CopyOldID
	End Sub

End Class

<Serializable>
Public Class HistoryDetails_DeletedLayer
	Public Property ID As String
	Public Property Layer As Annotater = Nothing
	Public Property Index As Integer = -1
	Public Sub New(_ann As Annotater, _Canv As CanvasBase)
		ID = _ann.ID
		' The index is read from the list on mduCodes.MainCanvas, not from _Canv, which this
		' constructor does not otherwise use.
		Index = mduCodes.MainCanvas.gAnnotates.IndexOf(_ann)
		Layer = _ann.CopyOldID
	End Sub
End Class
<Serializable>
Public Class HistoryDetails_DeletedLayers
	Public Property Items As List(Of HistoryDetails_DeletedLayer) = New List(Of HistoryDetails_DeletedLayer)
	Public Sub Add(itm As Annotater, canv As CanvasBase)
		Items.Add(New HistoryDetails_DeletedLayer(itm, canv))
	End Sub
End Class

<Serializable>
Public Class HistoryDetails_BatchMoved
	Public Property Items As List(Of BatchItemMove) = New List(Of BatchItemMove)
	Public Sub New()
		Items = New List(Of BatchItemMove)
	End Sub

End Class
<Serializable>
Public Class HistoryDetails_BatchResized
	Public Property Items As List(Of BatchItemResize) = New List(Of BatchItemResize)
	Public Sub New()
		Items = New List(Of BatchItemResize)
	End Sub


End Class

<Serializable>
Public Class BatchItemMove
	Public Property LayerID As String = ""
	Private _OldLoc As RectangleF
	Public Sub New(_ann As Annotater)
		LayerID = _ann.ID
		' The Rect held at construction is the value this record keeps; the Location setter can
		' replace it.
		_OldLoc = _ann.Rect
	End Sub
	Public Property Location As RectangleF
		Get
			Return _OldLoc
		End Get
		Set(value As RectangleF)
			_OldLoc = value
		End Set
	End Property
End Class

<Serializable>
Public Class BatchItemResize
	Public Property LayerID As String = ""
	Private _OldSize As RectangleF
	Public Sub New(_ann As Annotater)
		LayerID = _ann.ID
		_OldSize = _ann.Rect
	End Sub
	Public Property LayerSize As RectangleF
		Get
			Return _OldSize
		End Get
		Set(value As RectangleF)
			_OldSize = value
		End Set
	End Property
End Class

<Serializable>
Public Class HistoryDetails_Merge
	Private _After As List(Of Annotater)
	Public Sub New(_List As List(Of Annotater))
		_After = _List
	End Sub
	Public Property Layers As List(Of Annotater)
		Get
			Return _After
		End Get
		Set(value As List(Of Annotater))
			_After = value
		End Set
	End Property
End Class

<Serializable>
Public Class HistoryItems
	''' <summary>
	''' Snapshots run oldest first, and _CurrentIndex points at the one the canvas currently shows.
	''' </summary>
	Private _Layers As List(Of LayerManager) = New List(Of LayerManager)
	Private _HasUndo As Boolean
	Private _HasRedo As Boolean
	Public Sub New()
		_Layers = New List(Of LayerManager)
		_CurrentIndex = 0
	End Sub

	Public Property History As List(Of LayerManager)
		Get
			Return _Layers
		End Get
		Set(value As List(Of LayerManager))
			_Layers = value
		End Set
	End Property

	Public Sub Add(_itm As List(Of Annotater), _img As Image)
		If _Layers.Count > 0 Then
			' LayerManager keeps the list object it was given, so passing the same list the newest
			' snapshot already holds adds nothing and only moves the cursor to the end.
			If _Layers.Last.Items Is _itm Then
				CurrentIndex = _Layers.Count - 1
				Exit Sub
			End If

		End If

		If Not CurrentIndex = -1 Then
			' Drops redo entries past the cursor before a new step. Example: with 5 snapshots and
			' cursor 2, indices 4 then 3 are removed and the new snapshot lands at index 3. A
			' cursor of -1, set by Clear, skips this.
			If Not CurrentIndex = _Layers.Count - 1 Then
				For i = _Layers.Count - 1 To CurrentIndex + 1 Step -1
					_Layers.RemoveAt(i)
				Next
			End If

		End If

		' An empty input list is swapped for a fresh list, so the reference check above can never
		' match it later.
		If _itm.Count = 0 Then
			_Layers.Add(New LayerManager(New List(Of Annotater), _img))
		Else
			_Layers.Add(New LayerManager(_itm, _img))
		End If
		' Caps history at 15 snapshots: once a 16th is added, the oldest one at index 0 is
		' removed.
		Do While Not _Layers.Count < 16
			_Layers.RemoveAt(0)
		Loop
		CurrentIndex = _Layers.Count - 1
	End Sub

	Public Sub Clear()
		_Layers.Clear()
		_CurrentIndex = -1
	End Sub
	Private _CurrentIndex As Integer = 0

	Public Property CurrentIndex As Integer
		Get
			Return _CurrentIndex
		End Get
		Set(value As Integer)
			_CurrentIndex = value
		End Set
	End Property
	Public ReadOnly Property HasUndo As Boolean
		Get
			If _CurrentIndex > 0 Then
				Return True
			Else
				Return False
			End If
		End Get
	End Property
	Public ReadOnly Property HasRedo As Boolean
		Get
			' False at the newest snapshot, and when the list is empty with cursor 0. After Clear
			' the cursor is -1, which equals Count - 1 = -1, so this is also false.
			If _CurrentIndex = _Layers.Count - 1 Or (_CurrentIndex = 0 And _Layers.Count = 0) Then
				Return False
			Else
				Return True
			End If
		End Get
	End Property
	Public Sub Undo(_Canv As CanvasBase)

		' At cursor 0 this drops to -1, is clamped back to 0, and leaves the canvas unchanged.
		_CurrentIndex -= 1

		If _CurrentIndex < 0 Then
			_CurrentIndex = 0
		Else


			_Canv.Image = _Layers.Item(_CurrentIndex).Project.ImageFromByte
			_Canv.gAnnotates.Clear()
			For i = 0 To _Layers.Item(_CurrentIndex).Items.Count - 1
				' Each layer is added as its CopyOldID result. An SVG layer with non-empty
				' ColorCol text gets its colour list deserialized from that text. Any other layer,
				' including an SVG layer with empty ColorCol, gets a new SvgColorExtractor.
				_Canv.gAnnotates.Add(_Layers.Item(_CurrentIndex).Items(i).CopyOldID)
				If _Canv.gAnnotates.Last.IsSVG AndAlso Not _Canv.gAnnotates.Last.ColorCol = "" Then
					_Canv.gAnnotates.Last.SvgObject.ColorList = Serialization.DeserializeObject(_Canv.gAnnotates.Last.ColorCol, New ColorCollection)
				Else
					_Canv.gAnnotates.Last.SvgObject = New SvgColorExtractor
				End If
			Next
		End If
	End Sub
	Public Sub Redo(_Canv As CanvasBase)
		_CurrentIndex += 1
		' Stepping past the newest snapshot clamps the cursor back and leaves the canvas
		' unchanged.
		If _CurrentIndex > _Layers.Count - 1 Then
			_CurrentIndex = _Layers.Count - 1
		Else
			_Canv.Image = _Layers.Item(_CurrentIndex).Project.ImageFromByte
			_Canv.gAnnotates.Clear()
			For i = 0 To _Layers.Item(_CurrentIndex).Items.Count - 1
				_Canv.gAnnotates.Add(_Layers.Item(_CurrentIndex).Items(i).CopyOldID)
				' Unlike Undo, this deserializes the colour list of an SVG layer even when
				' ColorCol is empty. Non-SVG layers keep whatever SvgObject CopyOldID gave them.
				If _Canv.gAnnotates.Last.IsSVG Then
					_Canv.gAnnotates.Last.SvgObject.ColorList = Serialization.DeserializeObject(_Canv.gAnnotates.Last.ColorCol, New ColorCollection)
				End If
			Next
		End If
	End Sub
End Class
<Serializable>
Public Class LayerManager
	Public Property Items As List(Of Annotater) = New List(Of Annotater)
	Private _Image As Byte() = Nothing
	Public Property Project As Byte()
		Get
			Return _Image
		End Get
		Set(value As Byte())
			_Image = value
		End Set
	End Property
	Public Sub New()
		Items.Capacity = 0
	End Sub
	Public Sub New(_itms As List(Of Annotater), _img As Image)
		' Keeps the caller's own list object, which is what the reference check in
		' HistoryItems.Add compares against.
		Items = _itms
		' The image is stored as bytes through ByteFromImage and restored with ImageFromByte on
		' undo or redo.
		Project = _img.ByteFromImage
	End Sub
End Class
