' Moves and resizes annotation layers on the canvas: one layer against the image edges, or several
' selected layers against a reference layer or the selection's bounds. Each alignment or resize,
' and each even-spacing or gap-removal pass, follows the same sequence: write new
' Object_X/Object_Y or sizes, record undo history, call Order and SetSelectionRect, then
' AssembleBitmap to redraw. MakingChange is raised while the batch methods move items, so the
' whole move becomes one history entry built from the collected BatchItemMove or BatchItemResize
' objects. The draw-mode methods at the end clear the selection and point buffers when drawing
' starts, and restore selection and redraw when it is cancelled.
Imports FENTEDOR.ImageTools
Imports System.Drawing.Drawing2D
Imports FENTEDOR.Colors
Imports FENTEDOR.BaseTools
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices.ComTypes

Partial Public Class CanvasBase
    Inherits UserControl

    ''' <summary>
    ''' Moves the current layer so its bounds sit against an edge or the centre of Image, on one
    ''' axis or both. The term (Object_X - MinX) is the offset from the layer's origin to its left
    ''' bound. Adding it to a target bound position turns that position into an origin, so the bound
    ''' lands on the target as long as the offset stays the same after the move.
    ''' </summary>
    Public Sub AlignToBoundries(_Loc As Alignments)
        ' With no current layer there is nothing to move, and no history entry or redraw is made.
        If CurrentAnnotator Is Nothing Then Exit Sub
        Dim OriginalRect As RectangleF = CurrentAnnotator.Rect

        ' The Top, Middle, Bottom, Left, Center and Right cases change only one coordinate; the
        ' two-word cases change both.
        Select Case _Loc
            Case Alignments.TopLeft
                'Move to Top Left of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Example: Object_X 100 and MinX 90 give Object_X 10, so the left bound, 10 px
                    ' right of the origin, moves to x = 0.
                    .Object_X = OX - .MinX
                    .Object_Y = OY - .MinY
                    .IsLoading = False
                End With
            Case Alignments.TopCenter
                'Move to Top Center of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Horizontal centring places the origin using ObjectWidth and adds no offset
                    ' term, unlike the right and vertical cases, which use NewWidth or NewHeight
                    ' plus the origin-to-bound offset.
                    .Object_X = (Image.Width / 2) - (.ObjectWidth / 2)
                    .Object_Y = OY - .MinY
                    .IsLoading = False
                End With
            Case Alignments.TopRight
                'Move to Top Right of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Example: Image.Width 800, NewWidth 120, Object_X 50, MinX 40 gives 800 - 120
                    ' + 10 = 690, so the left bound sits at 680 and the right bound at 800.
                    .Object_X = Image.Width - .NewWidth + (.Object_X - .MinX)
                    .Object_Y = OY - .MinY
                    .IsLoading = False
                End With
            Case Alignments.MiddleLeft
                'Move to Middle Left of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = OX - .MinX
                    ' Example: Image.Height 600, NewHeight 100, Object_Y 30, MinY 20 gives 300 -
                    ' 50 + 10 = 260, so the bound spans 250 to 350, centred at 300.
                    .Object_Y = (Image.Height / 2) - (.NewHeight / 2) + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.MiddleCenter
                'Move to Middle Center of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = (Image.Width / 2) - (.ObjectWidth / 2)
                    .Object_Y = (Image.Height / 2) - (.NewHeight / 2) + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.MiddleRight
                'Move to Middle Right of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = Image.Width - .NewWidth + (.Object_X - .MinX)
                    .Object_Y = (Image.Height / 2) - (.NewHeight / 2) + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.BottomLeft
                'Move to Bottom Left of image
                With CurrentAnnotator
                    Dim ox As Single = .Object_X
                    Dim oy As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = ox - .MinX
                    ' The bottom bound lands on Image.Height: NewHeight is subtracted, then the
                    ' origin-to-bound offset is added back.
                    .Object_Y = Image.Height - .NewHeight + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.BottomCenter
                'Move to Bottom Center of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = (Image.Width / 2) - (.ObjectWidth / 2)
                    .Object_Y = Image.Height - .NewHeight + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.BottomRight
                'Move to Bottom Right of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = Image.Width - .NewWidth + (.Object_X - .MinX)
                    .Object_Y = Image.Height - .NewHeight + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.Top
                'Move to Align Top of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Only Y changes here; X and its bound stay where they were.
                    .Object_Y = OY - .MinY
                    .IsLoading = False
                End With
            Case Alignments.Middle
                'Move to Align Middel of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_Y = (Image.Height / 2) - (.NewHeight / 2) + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.Bottom
                'Move to Align Bottom of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Same bottom placement as BottomLeft, without touching X.
                    .Object_Y = Image.Height - .NewHeight + (.Object_Y - .MinY)
                    .IsLoading = False
                End With
            Case Alignments.Left
                'Move to Align Left of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = OX - .MinX
                    .IsLoading = False
                End With
            Case Alignments.Center
                'Move to Align Center of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    .Object_X = (Image.Width / 2) - (.ObjectWidth / 2)
                    .IsLoading = False
                End With
            Case Alignments.Right
                'Move to Align Right of image
                With CurrentAnnotator
                    Dim OX As Single = .Object_X
                    Dim OY As Single = .Object_Y
                    .IsLoading = True
                    ' Same right-edge placement as TopRight, with Y unchanged.
                    .Object_X = Image.Width - .NewWidth + (.Object_X - .MinX)
                    .IsLoading = False
                End With
        End Select

        Dim NewRect As PointF = CurrentAnnotator.Rect.Location

        ' A history entry is added only when no batch operation is in progress. Inside a batch,
        ' MakingChange is True and the batch records a single entry of its own.
        If MakingChange = False Then
            AddHistory(Enums.ActionTypes.ChangeProperties, Enums.LayerProperties.Rect, CurrentAnnotator)
        End If
        ' Redraw steps come after the history entry. AssembleBitmap gets True here, while the
        ' multi-layer methods below pass False.
        Order(CurrentAnnotator)
        SetSelectionRect()
        AssembleBitmap(True)
        ' Raised last, so listeners read the layer's final position.
        RaiseEvent CheckProperties(CurrentAnnotator)
    End Sub

    ''' <summary>
    ''' Aligns or spaces the selected layers. It needs at least two, since one layer has nothing to
    ''' align against. The target edges come from the whole selection or from the current layer,
    ''' chosen by IsAlignBySlection. Each moved item is wrapped in a BatchItemMove after it has
    ''' moved, and the list goes to history as one BatchChange_Move.
    ''' </summary>
    Public Sub AlignToAnnotator(_Loc As AnnotatorAlignments)
        If SelectedList Is Nothing Then Exit Sub
        If SelectedList.Count <= 1 Then Exit Sub
        Dim ActionList As New List(Of BatchItemMove)(0)
        ' With Align Mode "By Selection" the reference edges are the bounds of the whole selection and
        ' the current layer moves with the others; otherwise they are the current layer's.
        Dim Ref As Annotater = If(IsAlignBySlection, Nothing, CurrentAnnotator)
        ' In By Selection mode the bounds are the union of all selected layers' bounds. Otherwise
        ' they are the current layer's own bounds, and that layer is skipped as Ref in most cases.
        Dim MinX As Single = If(IsAlignBySlection, SelectedList.Min(Function(a) a.MinX), CurrentAnnotator.MinX)
        Dim MaxX As Single = If(IsAlignBySlection, SelectedList.Max(Function(a) a.MaxX), CurrentAnnotator.MaxX)
        Dim MinY As Single = If(IsAlignBySlection, SelectedList.Min(Function(a) a.MinY), CurrentAnnotator.MinY)
        Dim MaxY As Single = If(IsAlignBySlection, SelectedList.Max(Function(a) a.MaxY), CurrentAnnotator.MaxY)
        Select Case _Loc
            Case AnnotatorAlignments.Top
                ' An exception in this case is caught and dropped. It skips the rest of the case,
                ' including the history entry and redraw, and MakingChange keeps whatever value it
                ' had at that point.
                Try
                    ' MakingChange is True while items move, the same flag AlignToBoundries checks
                    ' before recording its own history.
                    MakingChange = True
                    For i As Integer = 0 To SelectedList.Count - 1
                        ' When Ref is Nothing (By Selection), this test passes for every item, so
                        ' the current layer moves too.
                        If SelectedList.Item(i) IsNot Ref Then
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' Example: MinY 40 and an item with Object_Y 70 and MinY 65 give 40 +
                            ' 5 = 45, putting the item's top bound at 40.
                            SelectedList.Item(i).Object_Y = MinY + (SelectedList.Item(i).Object_Y - SelectedList.Item(i).MinY)
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    ' History is added after MakingChange is cleared, with the whole list as one
                    ' undo step.
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.Left
                Try
                    MakingChange = True
                    For i As Integer = 0 To SelectedList.Count - 1
                        If SelectedList.Item(i) IsNot Ref Then
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            SelectedList.Item(i).Object_X = MinX + (SelectedList.Item(i).Object_X - SelectedList.Item(i).MinX)
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.Bottom
                Try
                    MakingChange = True
                    For i As Integer = 0 To SelectedList.Count - 1
                        If SelectedList.Item(i) IsNot Ref Then
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' The bottom bound lands on MaxY: the item's NewHeight is subtracted
                            ' before its origin-to-bound offset is added.
                            SelectedList.Item(i).Object_Y = MaxY - SelectedList.Item(i).NewHeight + (SelectedList.Item(i).Object_Y - SelectedList.Item(i).MinY)
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.Right
                Try
                    MakingChange = True
                    ' This loop has no Ref test, so every selected item is moved, including the
                    ' current layer in reference mode.
                    For i As Integer = 0 To SelectedList.Count - 1
                        Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                        ' Example: MaxX 500, NewWidth 80, Object_X 210 and MinX 200 give 500 - 80
                        ' + 10 = 430, so the right bound lands at 500.
                        SelectedList.Item(i).Object_X = MaxX - SelectedList.Item(i).NewWidth + (SelectedList.Item(i).Object_X - SelectedList.Item(i).MinX)

                        ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.Center
                ' Count is already above one here. This case, Middle and MiddleCenter have no Try,
                ' so an exception from them reaches the caller.
                If SelectedList.Count > 1 Then
                    MakingChange = True
                    ' The midpoint is stored as an Integer, so VB rounds it, with halves going to
                    ' the even value: MinX 10 and MaxX 115 give 62.5, which becomes 62.
                    Dim MedianX As Integer = ((MinX + MaxX) / 2)
                    For i As Integer = 0 To SelectedList.Count - 1
                        If SelectedList.Item(i) IsNot Ref Then
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' Subtracting half of NewWidth centres the item's bound on MedianX.
                            ' Example: MedianX 62, NewWidth 40 and offset 5 give Object_X 47.
                            SelectedList.Item(i).Object_X = MedianX + (SelectedList.Item(i).Object_X - SelectedList.Item(i).MinX) - (SelectedList.Item(i).NewWidth / 2)
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                End If
            Case AnnotatorAlignments.Middle
                If SelectedList.Count > 1 Then
                    MakingChange = True
                    ' Rounded to an Integer the same way as MedianX in the Center case.
                    Dim MedianY As Integer = ((MinY + MaxY) / 2)
                    For i As Integer = 0 To SelectedList.Count - 1
                        If SelectedList.Item(i) IsNot Ref Then
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            SelectedList.Item(i).Object_Y = MedianY + (SelectedList.Item(i).Object_Y - SelectedList.Item(i).MinY) - (SelectedList.Item(i).NewHeight / 2)
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                End If
            Case AnnotatorAlignments.MiddleCenter
                ' Centres each non-reference item on both axes at once, using the same formulas as
                ' Center and Middle.
                MakingChange = True
                Dim MedianX As Integer = ((MinX + MaxX) / 2)
                Dim MedianY As Integer = ((MinY + MaxY) / 2)
                For i As Integer = 0 To SelectedList.Count - 1
                    If SelectedList.Item(i) IsNot Ref Then
                        Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                        SelectedList.Item(i).Object_X = MedianX + (SelectedList.Item(i).Object_X - SelectedList.Item(i).MinX) - (SelectedList.Item(i).NewWidth / 2)
                        SelectedList.Item(i).Object_Y = MedianY + (SelectedList.Item(i).Object_Y - SelectedList.Item(i).MinY) - (SelectedList.Item(i).NewHeight / 2)
                        ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                    End If
                Next
                MakingChange = False
                AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                RaiseEvent CheckProperties(CurrentAnnotator)
                Order(CurrentAnnotator)
                SetSelectionRect()
                AssembleBitmap(False)
            Case AnnotatorAlignments.EqualHor
                'Space horizontal objects
                Try
                    MakingChange = True
                    ' Spacing always runs from the current layer's MinX to the MinX of the last
                    ' item in SelectedList, whatever the Align Mode.
                    Dim StartX As Single = CurrentAnnotator.MinX
                    Dim EndX As Single = SelectedList.Last.MinX
                    ' Count is at least two, so the divisor is never zero. Space is rounded to an
                    ' Integer: StartX 0, EndX 10 and four items give 3.33, which becomes 3, so the
                    ' last item is placed at 9.
                    Dim Space As Integer = Math.Abs((StartX - EndX) / (SelectedList.Count - 1))
                    Dim Up As Integer = 1
                    ' Both branches place the items by list index, i * Space from StartX toward
                    ' EndX: rightwards from a reference on the left, leftwards from one on the right.
                    If StartX < EndX Then
                        'Draw from left to right
                        For i As Integer = 0 To SelectedList.Count - 1
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' This sets each item's origin, not its bound, to StartX + i * Space,
                            ' including the current layer at i = 0. Example: StartX 0, EndX 300,
                            ' four items give origins 0, 100, 200, 300.
                            SelectedList.Item(i).Object_X = StartX + (i * Space)
                            SelectedList.Item(i)._Redraw = True
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        Next
                    Else
                        'Draw from right to left
                        For i As Integer = SelectedList.Count - 1 To 0 Step -1
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' Walking backwards only reverses the order of ActionList; each
                            ' position still depends on i alone. Example: StartX 300, EndX 0, four
                            ' items give 300, 200, 100, 0.
                            SelectedList.Item(i).Object_X = StartX - (i * Space)
                            SelectedList.Item(i)._Redraw = True
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        Next
                    End If
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.EqualVer
                'Space vertical objects
                Try
                    MakingChange = True
                    ' The vertical counterpart of EqualHor, spacing from the current layer's MinY
                    ' to the last item's MinY.
                    Dim StartY As Single = CurrentAnnotator.MinY
                    Dim EndY As Single = SelectedList.Last.MinY
                    ' The same Integer rounding of the gap applies as in EqualHor.
                    Dim Space As Integer = Math.Abs((StartY - EndY) / (SelectedList.Count - 1))
                    Dim Up As Integer = 1
                    If StartY < EndY Then
                        'Draw from top to bottom
                        For i As Integer = 0 To SelectedList.Count - 1
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' Sets the origin Y, not the top bound, to StartY + i * Space.
                            SelectedList.Item(i).Object_Y = StartY + (i * Space)
                            SelectedList.Item(i)._Redraw = True
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        Next
                    Else
                        'Draw from bottom to top
                        For i As Integer = SelectedList.Count - 1 To 0 Step -1
                            Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                            ' As in EqualHor, the loop direction changes only the order of history
                            ' items.
                            SelectedList.Item(i).Object_Y = StartY - (i * Space)
                            SelectedList.Item(i)._Redraw = True
                            ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                        Next
                    End If
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.RemoveHor
                'Remove space between horizontal objects
                Try
                    MakingChange = True
                    ' Starts at index 1: item 0 is never moved and acts as the anchor for the
                    ' chain.
                    For i As Integer = 1 To SelectedList.Count - 1
                        Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                        ' Each item is placed against the previous one after that one has already
                        ' moved, so the chain runs in list order from item 0, which is never
                        ' moved. With item 0 at MinX 10 and NewWidth (its turned width) 50, item 1
                        ' gets Object_X 60 plus its own origin-to-bound offset.
                        SelectedList.Item(i).Object_X = SelectedList.Item(i - 1).MinX + SelectedList.Item(i - 1).NewWidth + (SelectedList.Item(i).Object_X - SelectedList.Item(i).MinX)
                        SelectedList.Item(i)._Redraw = True
                        ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case AnnotatorAlignments.RemoveVer
                'Remove space between vertical objects
                Try
                    MakingChange = True
                    ' Item 0 stays in place and each later item is stacked below its predecessor.
                    For i As Integer = 1 To SelectedList.Count - 1
                        Dim OldRect As PointF = SelectedList.Item(i).Rect.Location
                        ' Same chaining as RemoveHor, using the previous item's MinY and
                        ' NewHeight after it has moved.
                        SelectedList.Item(i).Object_Y = SelectedList.Item(i - 1).MinY + SelectedList.Item(i - 1).NewHeight + (SelectedList.Item(i).Object_Y - SelectedList.Item(i).MinY)
                        SelectedList.Item(i)._Redraw = True
                        ActionList.Add(New BatchItemMove(SelectedList.Item(i)))
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Move, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Copies the current layer's size to the other selected layers and records one
    ''' BatchChange_Resize. It needs at least two selected layers.
    ''' </summary>
    Public Sub AlignSizes(_m As SizeAlignment)
        If SelectedList Is Nothing Then Exit Sub
        If SelectedList.Count <= 1 Then Exit Sub
        Dim ActionList As New List(Of BatchItemResize)(0)
        Select Case _m
            Case SizeAlignment.Width
                'Set width of selected objects to refrence object
                Try
                    MakingChange = True
                    For i As Integer = 0 To SelectedList.Count - 1
                        ' The current layer is the source, so it is skipped.
                        If SelectedList.Item(i) IsNot CurrentAnnotator Then
                            Dim OldRect As SizeF = SelectedList.Item(i).Rect.Size
                            SelectedList.Item(i).ObjectWidth = CurrentAnnotator.ObjectWidth
                            ActionList.Add(New BatchItemResize(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Resize, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case SizeAlignment.Height
                'Set height of selected objects to refrence object
                Try
                    MakingChange = True
                    ' This loop has no reference test, so the current layer is also given its own
                    ' ObjectHeight and gets a BatchItemResize entry.
                    For i As Integer = 0 To SelectedList.Count - 1
                        Dim OldRect As SizeF = SelectedList.Item(i).Rect.Size
                        SelectedList.Item(i).ObjectHeight = CurrentAnnotator.ObjectHeight
                        ActionList.Add(New BatchItemResize(SelectedList.Item(i)))
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Resize, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
            Case SizeAlignment.WidthHeight
                'Set width and height of selected objects to refrence object
                Try
                    MakingChange = True
                    For i As Integer = 0 To SelectedList.Count - 1
                        If SelectedList.Item(i) IsNot CurrentAnnotator Then
                            Dim OldRect As SizeF = SelectedList.Item(i).Rect.Size
                            ' KeepRatio is set False on each item before both sizes are copied,
                            ' and it is not restored afterwards. The Width and Height cases leave
                            ' KeepRatio as it was.
                            SelectedList.Item(i).KeepRatio = False
                            SelectedList.Item(i).ObjectWidth = CurrentAnnotator.ObjectWidth
                            SelectedList.Item(i).ObjectHeight = CurrentAnnotator.ObjectHeight
                            ActionList.Add(New BatchItemResize(SelectedList.Item(i)))
                        End If
                    Next
                    MakingChange = False
                    AddHistory(Enums.ActionTypes.BatchChange_Resize, Enums.LayerProperties.None, ActionList)
                    RaiseEvent CheckProperties(CurrentAnnotator)
                    Order(CurrentAnnotator)
                    SetSelectionRect()
                    AssembleBitmap(False)
                Catch ex As Exception
                End Try
        End Select
    End Sub

    ''' <summary>
    ''' Enters a drawing mode. Deselection comes first and the selection list is cleared, so no
    ''' layer stays selected while drawing; Selectable is turned off until CancelDrawing turns it
    ''' back on. The stroke and fill colours are stored as the base colours for the new shape before
    ''' DrawModeChanged(True) is raised.
    ''' </summary>
    Public Sub SwitchToDrawMode(_Mode As DrawModes, _Color As Color, _FillColor As Color)
        UnselectCurrentAnotate()
        SelectedList.Clear()
        Selectable = False
        CanvasDrawMode = _Mode
        _BaseDrawColor = _Color
        _BaseFillColor = _FillColor
        RaiseEvent DrawModeChanged(True)
    End Sub

    ''' <summary>
    ''' Clears the collected points and replaces the path, but leaves the draw mode, cursor and
    ''' Selectable unchanged and does not redraw. That makes it suitable between strokes within the
    ''' same mode.
    ''' </summary>
    Public Sub ResetDrawing()
        _TPoints.Clear()
        _Points.Clear()
        gPath = New Drawing2D.GraphicsPath
    End Sub

    ''' <summary>
    ''' Undoes what SwitchToDrawMode set up: clears the point buffers and path, restores the arrow
    ''' cursor, re-enables selection and redraws. CanvasDrawMode itself is not changed here.
    ''' </summary>
    Public Sub CancelDrawing()
        _TPoints.Clear()
        _Points.Clear()
        gPath = New Drawing2D.GraphicsPath
        Me.Cursor = Cursors.Arrow
        Selectable = True
        ' The redraw runs before DrawModeChanged(False) is raised, so listeners see a canvas
        ' without the partial shape.
        AssembleBitmap(False)
        RaiseEvent DrawModeChanged(False)
    End Sub

End Class
