' Panel that shows and edits the text settings of one annotation shape: its text, font, style,
' alignment, colour, opacity, spacing, outline, margin, auto-size and right-to-left. Assigning
' CurrentShape runs SetValues, which fills every editor from the shape while _Loading is set. The
' change handlers then write single values back to the shape, and they ignore changes made while
' loading or with no shape. Several controls write nothing themselves: the colour pickers,
' alignment toggles and style checkboxes only set another editor, and that editor's own handler
' updates the shape. Text edits go to the shape at once, and the undo history is recorded only
' when the text box loses focus.
#Region "Imports"

Imports System.Drawing.Drawing2D
Imports System.Drawing.Printing
Imports System.Runtime.InteropServices
Imports DevExpress.XtraBars
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraRichEdit
#End Region

Public Class ucSimpleText
#Region "Declarations"

    Private _CurrentShape As Annotater = Nothing
    Public Property CurrentShape As Annotater
        Get
            Return _CurrentShape
        End Get
        Set(value As Annotater)
            ' SetValues runs even when the same shape is assigned again, so reassigning a shape
            ' refreshes the panel from its current state.
            If value IsNot _CurrentShape Then _CurrentShape = value
            SetValues()
        End Set
    End Property
    Public Property CanvasControl As CanvasFullDesigner = Nothing
    ''' <summary>
    ''' Used only when the text box loses focus with changed text, to record a history step, so it
    ''' must be set before the user edits text.
    ''' </summary>
    Public Property ActiveCanvas As CanvasBase = Nothing

#End Region

    ''' <summary>
    ''' True while SetValues copies shape values into the editors, so the change events raised by
    ''' those assignments are not written back to the shape.
    ''' </summary>
    Private _Loading As Boolean = False
    Private _Height As Integer = 444
#Region "Shape Management"

    Private Sub SetValues()
        _Loading = True
        If CurrentShape Is Nothing Then Exit Sub
        ' Only non-HTML text shapes and the listed balloon, banner and basic outline shapes are
        ' loaded, and any other shape type leaves the editors as they were.
        If (CurrentShape.AnnotaterType = Enums.ObjectModes.Text AndAlso CurrentShape.TextType <> Enums.eTextType.HTML) Or _
            (CurrentShape.AnnotaterType = Enums.ObjectModes.BalloonBubble Or CurrentShape.AnnotaterType = Enums.ObjectModes.BalloonEllipse Or CurrentShape.AnnotaterType = Enums.ObjectModes.BalloonRectangle Or
            CurrentShape.AnnotaterType = Enums.ObjectModes.Banner_1 Or CurrentShape.AnnotaterType = Enums.ObjectModes.Banner_2 Or CurrentShape.AnnotaterType = Enums.ObjectModes.Circle Or CurrentShape.AnnotaterType = Enums.ObjectModes.Diamond Or CurrentShape.AnnotaterType = Enums.ObjectModes.Ellipse Or CurrentShape.AnnotaterType = Enums.ObjectModes.BalloonEllipse Or CurrentShape.AnnotaterType = Enums.ObjectModes.Rectangle) Then
            With CurrentShape
                ' Line endings are normalised in two steps, so mixed breaks all become CRLF, e.g.
                ' "a\r\nb\nc" becomes "a\nb\nc" and then "a\r\nb\r\nc".
                txtText.Text = .Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                ' The Tag keeps the loaded text as a baseline, and the lost-focus handler compares
                ' against it to decide whether a history step is needed.
                txtText.Tag = .Text.Replace(vbCrLf, vbLf).Replace(vbLf, vbCrLf)
                txtFont.Text = .Font.Name
                txtFontSize.Value = .Font.Size
                txtFontStyle.FontStyle = .Font.Style
                If .Font.Bold Then
                    chkBold.Checked = True
                Else
                    chkBold.Checked = False
                End If
                If .Font.Italic Then
                    chkItalic.Checked = True
                Else
                    chkItalic.Checked = False
                End If
                If .Font.Underline Then
                    chkUnderline.Checked = True
                Else
                    chkUnderline.Checked = False
                End If


                If .Font.Strikeout Then
                    chkStrikeout.Checked = True
                Else
                    chkStrikeout.Checked = False
                End If

                ' The alignment combo uses screen positions (0 left, 1 centre, 2 right), while
                ' StringAlignment has Near 0, Center 1, Far 2. For right-to-left text Near and Far
                ' are swapped, so a right-to-left shape stored as Near shows index 2 (right).
                If .IsRTL Then
                    If .Alignments = StringAlignment.Near Then
                        txtAlignment.SelectedIndex = Int32.Parse(StringAlignment.Far)
                    ElseIf .Alignments = StringAlignment.Far Then
                        txtAlignment.SelectedIndex = Int32.Parse(StringAlignment.Near)
                    Else
                        txtAlignment.SelectedIndex = Int32.Parse(.Alignments)
                    End If
                Else
                    txtAlignment.SelectedIndex = Int32.Parse(.Alignments)
                End If
                ' The three toggle buttons are kept in step with the combo index, and exactly one
                ' of them is checked.
                If txtAlignment.SelectedIndex = 0 Then
                    chkAlignLeft.Checked = True
                ElseIf txtAlignment.SelectedIndex = 1 Then
                    chkAlignCenter.Checked = True
                Else
                    chkAlignRight.Checked = True
                End If
                txtDrawMode.EditValue = Int32.Parse(.TextType)
                ceColor.Color = .TextColor
                txtOpacity.Value = .TextOpacity
                txtSpacing.Value = .TextCharSpacing
                chkAutoSize.Checked = .AutoResize
                chkRightToLeft.Checked = .IsRTL
                ceStrokeColor.Color = .STextOutlineColor.ToColor
                txtStroke.Value = .TextOutline
                txtStrokeOpacity.Value = .TextOutlineOpacity
                txtMargin.ObjectPadding = .TextMargin
            End With
        Else
            Exit Sub
        End If
        ' Called while _Loading is still True, so it only enables or disables the outline editors
        ' for the loaded draw mode and writes nothing back.
        txtDrawMode_SelectedIndexChanged(Nothing, Nothing)
        _Loading = False
    End Sub
    Private Sub txtOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Only values typed or spun by the user are applied, and values set from code while the
        ' editor is inactive are ignored.
        If txtOpacity.IsEditorActive Then
            CurrentShape.TextOpacity = txtOpacity.Value
        End If
    End Sub
    Private Sub txtSpacing_EditValueChanged(sender As Object, e As EventArgs) Handles txtSpacing.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If txtSpacing.IsEditorActive Then
            CurrentShape.TextCharSpacing = txtSpacing.Value
        End If
    End Sub
    Private Sub chkRightToLeft_CheckedChanged(sender As Object, e As EventArgs) Handles chkRightToLeft.CheckedChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.SetTextRTL(chkRightToLeft.Checked, False)
        ' Alignment is stored relative to the text direction, so after flipping right-to-left the
        ' current screen alignment is written again through the same mapping, e.g. left (0)
        ' becomes Far once right-to-left is on.
        txtAlignment_SelectedIndexChanged(txtAlignment, New EventArgs)
    End Sub
    Private Sub txtMargin_FontStyleChanged(sender As Object, e As EventArgs) Handles txtMargin.ObjectPaddingChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Applied only while the margin editor has focus, so padding set from code does not reach
        ' the shape.
        If txtMargin.Focused Then CurrentShape.TextMargin = txtMargin.ObjectPadding
    End Sub
    Private Sub txtFont_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtFont.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        With CurrentShape
            ' The shape's serial font is taken, its name is changed, and a new Font is built from
            ' it and assigned, so size and style are kept.
            Dim sFont As Structures.SerialFont = .Sfont
            sFont.SetName(txtFont.Text)
            .Font = sFont.ToFont
        End With
    End Sub
    Private Sub txtFontSize_EditValueChanged(sender As Object, e As EventArgs) Handles txtFontSize.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        With CurrentShape
            Dim sFont As Structures.SerialFont = .Sfont
            sFont.SetSize(txtFontSize.Value)
            .Font = sFont.ToFont
        End With
    End Sub
    Private Sub txtFontStyle_FontStyleChanged(sender As Object, e As EventArgs) Handles txtFontStyle.FontStyleChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        With CurrentShape
            ' Built from the live Font with the new style. The shape's font is replaced only when
            ' the string forms differ, so repeated style events with no real change leave the font
            ' alone.
            Dim sNFont As New Structures.SerialFont(.Font)
            sNFont.SetStyle(txtFontStyle.FontStyle)
            If .Sfont.ToString <> sNFont.ToString Then .Font = sNFont.ToFont
        End With
    End Sub
    Private Sub txtAlignment_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtAlignment.SelectedIndexChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Inverse of the mapping in SetValues: with right-to-left on, index 0 (left) stores Far
        ' and 2 (right) stores Near. This lets a shape loaded as Far show left again.
        If chkRightToLeft.Checked Then
            If txtAlignment.SelectedIndex = 0 Then
                CurrentShape.Alignments = StringAlignment.Far
            ElseIf txtAlignment.SelectedIndex = 2 Then
                CurrentShape.Alignments = StringAlignment.Near
            Else
                CurrentShape.Alignments = StringAlignment.Center
            End If
        Else
            ' Without right-to-left the combo index is the StringAlignment value itself.
            CurrentShape.Alignments = txtAlignment.SelectedIndex
        End If
        If txtAlignment.SelectedIndex = 0 Then
            chkAlignLeft.Checked = True
        ElseIf txtAlignment.SelectedIndex = 1 Then
            chkAlignCenter.Checked = True
        Else
            chkAlignRight.Checked = True
        End If
    End Sub
    Private Sub txtDrawMode_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles txtDrawMode.SelectedIndexChanged
        ' The four outline editors are enabled only for draw mode index 1. This runs before the
        ' _Loading check so SetValues can use it to refresh their state.
        If txtDrawMode.SelectedIndex = 1 Then
            ceStrokeColor.Enabled = True
            cpStrokeColor.Enabled = True
            txtStrokeOpacity.Enabled = True
            txtStroke.Enabled = True
        Else
            ceStrokeColor.Enabled = False
            cpStrokeColor.Enabled = False
            txtStrokeOpacity.Enabled = False
            txtStroke.Enabled = False
        End If
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.TextType = CInt(txtDrawMode.EditValue)
    End Sub
    Private Sub ceColor_ColorChanged(sender As Object, e As EventArgs) Handles ceColor.ColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.TextColor = ceColor.Color
    End Sub
    Private Sub cpColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpColor.SelectedColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Only sets the colour editor, whose ColorChanged handler then writes the colour to the
        ' shape.
        ceColor.Color = cpColor.SelectedColor
    End Sub
    Private Sub chkAutoSize_CheckedChanged(sender As Object, e As EventArgs) Handles chkAutoSize.CheckedChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.AutoResize = chkAutoSize.Checked
    End Sub
    Private Sub txtText_TextChanged(sender As Object, e As EventArgs) Handles txtText.TextChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Each keystroke updates the shape text directly, and no history is recorded here.
        CurrentShape.Text = txtText.Text
    End Sub
    ''' <summary>
    ''' Wired to LostFocus. When focus leaves, the shape's IsLoading flag is cleared, and if the
    ''' text differs from the Tag baseline one history step is added and the baseline moves to the
    ''' new text. This gives one undo step per editing session instead of one per keystroke.
    ''' </summary>
    Private Sub txtText_FocusChanged(sender As Object, e As EventArgs) Handles txtText.LostFocus
        If txtText.Focused Then
            If _Loading Then Exit Sub
            If CurrentShape Is Nothing Then Exit Sub
            CurrentShape.IsLoading = True
        Else
            If _Loading Then Exit Sub
            If CurrentShape Is Nothing Then Exit Sub
            CurrentShape.IsLoading = False
            If txtText.Tag <> txtText.Text Then
                ActiveCanvas.AddHistory()
                txtText.Tag = txtText.Text
            End If
        End If
    End Sub
    Private Sub ceStrokeColor_ColorChanged(sender As Object, e As EventArgs) Handles ceStrokeColor.ColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        CurrentShape.TextOutlineColor = ceStrokeColor.Color
    End Sub
    Private Sub cpStrokeColor_SelectedColorChanged(sender As Object, e As EventArgs) Handles cpStrokeColor.SelectedColorChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        ' Routes the picked colour through the outline colour editor, whose handler writes it to
        ' the shape.
        ceStrokeColor.Color = cpStrokeColor.SelectedColor
    End Sub
    Private Sub txtStroke_EditValueChanged(sender As Object, e As EventArgs) Handles txtStroke.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If txtStroke.IsEditorActive Then
            CurrentShape.TextOutline = txtStroke.Value
        End If
    End Sub
    Private Sub txtStrokeOpacity_EditValueChanged(sender As Object, e As EventArgs) Handles txtStrokeOpacity.EditValueChanged
        If _Loading Then Exit Sub
        If CurrentShape Is Nothing Then Exit Sub
        If txtStrokeOpacity.IsEditorActive Then
            CurrentShape.TextOutlineOpacity = txtStrokeOpacity.Value
        End If
    End Sub
    Private Sub ceStrokeColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceStrokeColor.ButtonClick
        ' Button 1 opens the colour picker and button 2 clears the outline colour to Transparent.
        If e.Button.Index = 1 Then
            Dim item As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With item
                .ColorDialogOptions.AllowTransparency = False
            End With
            Dim colorDialog As New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(item)
            colorDialog.StartPosition = FormStartPosition.CenterScreen
            ' The dialog starts from the current colour's red, green and blue only, so alpha is
            ' 255 and transparency is switched off in the picker.
            colorDialog.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            colorDialog.TopMost = True
            If colorDialog.ShowDialog(Me) = DialogResult.OK Then
                ' Assigning the editor's colour raises its ColorChanged event, which pushes the
                ' colour to the shape. The dialog is disposed whether or not it was confirmed.
                sender.Color = colorDialog.SelectedColor
            End If
            colorDialog.Dispose()
        ElseIf e.Button.Index = 2 Then
            ceStrokeColor.Color = Color.Transparent
        End If
    End Sub
#End Region
    Private Sub ucSimpleText_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Font names must be in the list before SetValues sets txtFont, or the stored name may not
        ' match an item.
        txtFont.Properties.Items.AddRange(InstalledFonts.ToArray)
        ' The panel can be filled before it loads (before this list is): its shape is shown again.
        If CurrentShape IsNot Nothing Then SetValues()
    End Sub
    Private Sub ToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem1.Click
        ' Focusing the text box first means that when focus later leaves, the lost-focus handler
        ' sees text different from the Tag and records the case change as a history step.
        txtText.Focus()
        ' Uses the current culture's casing rules, and the new text reaches the shape through the
        ' TextChanged handler.
        txtText.Text = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToLower(txtText.Text)
    End Sub

    Private Sub ToolStripMenuItem2_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem2.Click
        txtText.Focus()
        txtText.Text = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToUpper(txtText.Text)
    End Sub

    Private Sub ToolStripMenuItem4_Click(sender As Object, e As EventArgs) Handles ToolStripMenuItem4.Click
        txtText.Focus()
        ' The text is lowered first because ToTitleCase leaves all-uppercase words unchanged, e.g.
        ' "HELLO world" becomes "hello world" and then "Hello World".
        txtText.Text = Threading.Thread.CurrentThread.CurrentCulture.TextInfo.ToTitleCase(txtText.Text.ToLower)
    End Sub
    Private Sub btnStyle_Click(sender As Object, e As EventArgs) Handles btnStyle.Click
        ' The text box gets focus before the case menu opens at the mouse, so the menu items act
        ' on it and the history step is recorded when focus leaves.
        txtText.Focus()
        ContextMenuStrip1.Show(MousePosition)
    End Sub
    Private Sub ceColor_ButtonClick(sender As Object, e As DevExpress.XtraEditors.Controls.ButtonPressedEventArgs) Handles ceColor.ButtonClick
        ' Only button 1 opens the picker. This editor has no transparent shortcut, and the picker
        ' starts from an opaque copy of the colour with transparency turned off.
        If e.Button.Index = 1 Then
            Dim item As New DevExpress.XtraEditors.Repository.RepositoryItemColorPickEdit
            With item
                .ColorDialogOptions.AllowTransparency = False
            End With
            Dim colorDialog As New DevExpress.XtraEditors.ColorPick.Picker.FrmColorPicker(item)
            colorDialog.StartPosition = FormStartPosition.CenterScreen
            colorDialog.SelectedColor = Color.FromArgb(sender.Color.R, sender.Color.G, sender.Color.B)
            colorDialog.TopMost = True
            If colorDialog.ShowDialog(Me) = DialogResult.OK Then
                sender.Color = colorDialog.SelectedColor
            End If
            colorDialog.Dispose()
        End If
    End Sub
    ''' <summary>
    ''' Shared by the three alignment toggles and acts only when one of them has focus, so check
    ''' changes made from code by SetValues or the combo handler do not loop back. Focus moves to
    ''' the combo and its index is set, and the combo handler then writes the alignment with the
    ''' right-to-left mapping.
    ''' </summary>
    Private Sub chkAlignRight_CheckedChanged(sender As Object, e As EventArgs) Handles chkAlignRight.CheckedChanged, chkAlignLeft.CheckedChanged, chkAlignCenter.CheckedChanged
        If chkAlignCenter.Focused OrElse chkAlignLeft.Focused OrElse chkAlignRight.Focused Then
            txtAlignment.Focus()
            ' Checked in the order centre, left, then right, so when neither centre nor left is
            ' checked the alignment falls to right (index 2).
            If chkAlignCenter.Checked Then
                txtAlignment.SelectedIndex = 1
            ElseIf chkAlignLeft.Checked Then
                txtAlignment.SelectedIndex = 0
            Else
                txtAlignment.SelectedIndex = 2
            End If
        End If
    End Sub
    Private Sub chkBold_CheckedChanged(sender As Object, e As EventArgs) Handles chkBold.CheckedChanged
        ' Acts only on a user click, because SetValues sets these checkboxes from code without
        ' focus. The font style editor is focused and given all four flags at once, and its
        ' FontStyleChanged handler then rebuilds the shape's font.
        If chkBold.Focused Then
            txtFontStyle.Focus()
            txtFontStyle.SetFontStyle(chkBold.Checked, chkItalic.Checked, chkUnderline.Checked, chkStrikeout.Checked)
        End If
    End Sub

    Private Sub chkItalic_CheckedChanged(sender As Object, e As EventArgs) Handles chkItalic.CheckedChanged
        ' Same as bold: all four checkbox states are sent together, so the italic change keeps the
        ' other flags as they are.
        If chkItalic.Focused Then
            txtFontStyle.Focus()
            txtFontStyle.SetFontStyle(chkBold.Checked, chkItalic.Checked, chkUnderline.Checked, chkStrikeout.Checked)
        End If
    End Sub

    Private Sub chkUnderline_CheckedChanged(sender As Object, e As EventArgs) Handles chkUnderline.CheckedChanged
        ' Same pattern for underline, and the shape font is replaced only if the combined style
        ' really changed.
        If chkUnderline.Focused Then
            txtFontStyle.Focus()
            txtFontStyle.SetFontStyle(chkBold.Checked, chkItalic.Checked, chkUnderline.Checked, chkStrikeout.Checked)
        End If
    End Sub

    Private Sub chkStrikeout_CheckedChanged(sender As Object, e As EventArgs) Handles chkStrikeout.CheckedChanged
        ' Same pattern for strikeout, sending the full set of four flags to the font style editor.
        If chkStrikeout.Focused Then
            txtFontStyle.Focus()
            txtFontStyle.SetFontStyle(chkBold.Checked, chkItalic.Checked, chkUnderline.Checked, chkStrikeout.Checked)
        End If
    End Sub


End Class
