' Lets the user choose one of five content kinds (text, URL, email, phone, vCard), shows a live QR
' preview and hands the final string back to the caller. Each content field's change handler
' builds the string for its kind, renders it through Generate and swaps the picture with
' SetPreview. Colour and size controls call RefreshBarcode instead, which picks the string from
' rbType's index. That index also selects the navigation page and the branch in btnOK_Click, so
' the radio items, the pages and the 0–4 branches must stay in the same order. Callers can prefill
' with SetData and BarcodeType before showing the dialog, then read Barcode after OK.
Imports vCardLib
Imports vCardLib.Enums
Imports vCardLib.Models
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Controls
Imports FENTEDOR.BaseTools

''' <summary>
''' Dialog that builds a QR code from one of five content kinds. Barcode holds the previewed content
''' only after OK, so a cancelled dialog leaves it unchanged.
''' </summary>
Public Class frmBarCode
    Private _BarcodeType As Integer = 0
    ''' <summary>
    ''' Backing store for Barcode, written by its setter and by btnOK_Click; empty until one of them
    ''' runs.
    ''' </summary>
    Private _Barcode As String = ""
    Public Sub New()

        ' This call is required by the designer.
        InitializeComponent()

        Me.Icon = FENTEDOR.BaseTools.LicenseCodes.SoftwareIcon
        ' Add any initialization after the InitializeComponent() call.
    End Sub

    ''' <summary>
    ''' Reads and writes the radio group directly rather than a field, so setting it also fires
    ''' rbType_SelectedIndexChanged and switches the visible page.
    ''' </summary>
    Public Property BarcodeType As Integer
        Get
            Return rbType.SelectedIndex
        End Get
        Set(value As Integer)
            rbType.SelectedIndex = value
        End Set
    End Property

    Public Property Barcode As String
        Get
            Return _Barcode
        End Get
        Set(value As String)
            _Barcode = value
        End Set
    End Property
    ''' <summary>
    ''' Fills only the editors for _mode and does not change rbType, so callers set BarcodeType
    ''' separately; each assignment fires that editor's change handler, which regenerates the
    ''' preview.
    ''' </summary>
    Public Sub SetData(ByVal _val As String, ByVal _mode As Enums.BarcodeTypes)
        Select Case _mode
            Case Enums.BarcodeTypes.Text
                txtContent.Text = _val
            Case Enums.BarcodeTypes.URL
                txtUrl.Text = _val
            Case Enums.BarcodeTypes.Email
                ' Replace strips every occurrence of the scheme text, not only a leading one; the
                ' same applies to "tel:" below.
                txtEmail.Text = _val.Replace("mailto:", "")
            Case Enums.BarcodeTypes.Phone
                txtPhone.Text = _val.Replace("tel:", "")
            Case Enums.BarcodeTypes.vCard
                ' The content must hold at least one card because First is used, and only the
                ' first card is read; only the first email and first phone are taken.
                Dim cards As System.Collections.Generic.IEnumerable(Of vCardLib.Models.vCard) = vCardLib.Deserialization.vCardDeserializer.FromContent(_val)
                Dim card As vCardLib.Models.vCard = cards.First
                txtFirstName.Text = card.Name.Value.GivenName
                txtLastName.Text = card.Name.Value.FamilyName
                txtTitle.Text = card.Name.Value.HonorificPrefix
                If card.EmailAddresses.Count > 0 Then txtvEmail.Text = card.EmailAddresses(0).Value
                If card.PhoneNumbers.Count > 0 Then txtvPhone.Text = card.PhoneNumbers(0).Value
                txtCompany.Text = card.Organization.Value.Name
                ' The job title is card.Title; the honorific is read back from the name above.
                txtJobTitle.Text = card.Title
                card = Nothing
        End Select
    End Sub
    ''' <summary>
    ''' Renders _Text as a QR image, with _Mode as the pixels-per-module size from cbPixels; any
    ''' exception yields Nothing, which SetPreview shows as an empty preview.
    ''' </summary>
    Public Function Generate(ByVal _Text As String, ByVal _Mode As Integer) As Image
        Try
            Dim qrGenerator As New QRCoder.QRCodeGenerator()
            ' QRCoder call with error correction level Q, forced UTF-8 without a byte-order mark,
            ' default ECI mode and -1 so the library picks the smallest version that fits.
            Dim qrCodeData As QRCoder.QRCodeData = qrGenerator.CreateQrCode(_Text, QRCoder.QRCodeGenerator.ECCLevel.Q, True, False, QRCoder.QRCodeGenerator.EciMode.Default, -1)
            Dim qrCode As New QRCoder.QRCode(qrCodeData)
            ' The opacity spinners are percentages mapped to alpha 0–255 and capped at 255; for
            ' example 50 gives 127.5, which Convert.ToInt32 rounds to 128.
            Dim selectedColorBar As Color = Color.FromArgb(Convert.ToInt32(Math.Min(txtBar.Value / 100 * 255, 255)), bColor.Color)
            Dim selectedColorBack As Color = Color.FromArgb(Convert.ToInt32(Math.Min(txtBack.Value / 100 * 255, 255)), gColor.Color)

            ' When an editor holds Transparent, alpha is forced to 0 so the opacity spinner cannot
            ' make that colour visible again.
            If bColor.Color = Color.Transparent Then
                selectedColorBar = Color.FromArgb(0, selectedColorBar)
            End If
            If gColor.Color = Color.Transparent Then
                selectedColorBack = Color.FromArgb(0, selectedColorBack)
            End If

            ' The final True draws the quiet-zone border around the code.
            Return qrCode.GetGraphic(_Mode, selectedColorBar, selectedColorBack, True)
        Catch ex As Exception
            Return Nothing
        End Try

    End Function

    ''' <summary>
    ''' Builds a version 3 card from the vCard page's editors; the returned string form is what gets
    ''' encoded and stored on OK.
    ''' </summary>
    Public Function GenerateVCard() As String
        Dim card As vCardLib.Models.vCard = New vCardLib.Models.vCard(vCardVersion.V3)
        card.Title = txtTitle.Text
        card.Name = New vCardLib.Models.Name(txtLastName.Text, txtFirstName.Text, "", txtTitle.Text, "")
        ' Empty email or phone boxes add no entry, so the card carries at most one of each.
        If txtvEmail.Text <> "" Then card.EmailAddresses.Add(New EmailAddress With {.Type = EmailAddressType.Internet, .Value = txtvEmail.Text})
        If txtvPhone.Text <> "" Then card.PhoneNumbers.Add(New TelephoneNumber With {.Type = TelephoneNumberType.Work, .Value = txtvPhone.Text})
        card.Organization = New Organization(txtCompany.Text, "", "")
        ' This overwrites card.Title set above. The honorific is serialised as the name
        ' prefix instead.
        card.Title = txtJobTitle.Text
        Return card.ToString
    End Function
    Private Sub frmBarCode_Load(sender As Object, e As EventArgs) Handles MyBase.Load
    End Sub

    ''' <summary>
    ''' Installs the new image before disposing the old one so the picture box never holds a
    ''' disposed image; disposal is skipped when both references are the same object.
    ''' </summary>
    Private Sub SetPreview(ByVal img As Image)
        Dim old As Image = pbPreview.Image
        pbPreview.Image = img
        If old IsNot Nothing AndAlso old IsNot img Then old.Dispose()
    End Sub

    Private Sub txtContent_EditValueChanged(sender As Object, e As EventArgs) Handles txtContent.EditValueChanged
        ' Val turns non-numeric size text into 0 instead of raising, and unlike the other kinds
        ' this handler also renders when the text is empty.
        SetPreview(Generate(txtContent.Text, CInt(Val(cbPixels.Text))))
    End Sub

    Private Sub txtUrl_EditValueChanged(sender As Object, e As EventArgs) Handles txtUrl.EditValueChanged
        ' An empty URL leaves the previous preview in place; the email and phone handlers below
        ' behave the same way.
        If txtUrl.Text <> "" Then
            SetPreview(Generate(txtUrl.Text, CInt(cbPixels.Text)))
        End If
    End Sub


    Private Sub txtEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtEmail.EditValueChanged
        If txtEmail.Text <> "" Then
            SetPreview(Generate("mailto:" & txtEmail.Text, CInt(cbPixels.Text)))
        End If
    End Sub

    Private Sub txtPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtPhone.EditValueChanged
        If txtPhone.Text <> "" Then
            SetPreview(Generate("tel:" & txtPhone.Text, CInt(cbPixels.Text)))
        End If
    End Sub

    Private Sub txtTitle_SelectedIndexChanged(sender As Object, e As EventArgs) Handles txtTitle.SelectedIndexChanged
        ' Every vCard editor rebuilds the whole card, so a change to any one field re-encodes all
        ' of them.
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtFirstName_EditValueChanged(sender As Object, e As EventArgs) Handles txtFirstName.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtLastName_EditValueChanged(sender As Object, e As EventArgs) Handles txtLastName.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtvPhone_EditValueChanged(sender As Object, e As EventArgs) Handles txtvPhone.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtvEmail_EditValueChanged(sender As Object, e As EventArgs) Handles txtvEmail.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtCompany_EditValueChanged(sender As Object, e As EventArgs) Handles txtCompany.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub txtJobTitle_EditValueChanged(sender As Object, e As EventArgs) Handles txtJobTitle.EditValueChanged
        SetPreview(Generate(GenerateVCard(), CInt(cbPixels.Text)))
    End Sub

    Private Sub btnCancel_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Branches on the radio index: kinds 0–3 require non-blank text, store it untrimmed (with
    ''' "mailto:" or "tel:" added for email and phone) and close with OK; blank input shows a
    ''' message and keeps the dialog open.
    ''' </summary>
    Private Sub btnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        If rbType.SelectedIndex = 0 Then
            If Not txtContent.Text Is Nothing AndAlso txtContent.Text.ToString.Trim <> "" Then
                _Barcode = txtContent.Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBoxMdu.ShowMessage(Me, "Content", "Please enter the barcode content and then try again", MessageBoxButtons.OK)
            End If
        ElseIf rbType.SelectedIndex = 1 Then
            If Not txtUrl.Text Is Nothing AndAlso txtUrl.Text.ToString.Trim <> "" Then
                _Barcode = txtUrl.Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBoxMdu.ShowMessage(Me, "Content", "Please enter the barcode content (url) and then try again", MessageBoxButtons.OK)
            End If
        ElseIf rbType.SelectedIndex = 2 Then
            If Not txtEmail.Text Is Nothing AndAlso txtEmail.Text.ToString.Trim <> "" Then
                _Barcode = "mailto:" & txtEmail.Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBoxMdu.ShowMessage(Me, "Content", "Please enter the barcode content (url) and then try again", MessageBoxButtons.OK)
            End If
            'PHONE
        ElseIf rbType.SelectedIndex = 3 Then
            If Not txtPhone.Text Is Nothing AndAlso txtPhone.Text.ToString.Trim <> "" Then
                _Barcode = "tel:" & txtPhone.Text
                Me.DialogResult = DialogResult.OK
                Me.Close()
            Else
                MessageBoxMdu.ShowMessage(Me, "Content", "Please enter the barcode content (url) and then try again", MessageBoxButtons.OK)
            End If
            'VCARD
        Else
            ' Any index above 3 is treated as vCard and accepted without checking that a field is
            ' filled.
            _Barcode = GenerateVCard()
            Me.DialogResult = DialogResult.OK
            Me.Close()
        End If

    End Sub

    Private Sub gColor_ButtonClick(sender As Object, e As ButtonPressedEventArgs) Handles gColor.ButtonClick
        ' Button index 1 on the background colour editor sets Transparent, which raises
        ' gColor_EditValueChanged and so refreshes the preview.
        If e.Button.Index = 1 Then
            gColor.Color = Color.Transparent
        End If
    End Sub

    Private Sub rbType_SelectedIndexChanged(sender As Object, e As EventArgs) Handles rbType.SelectedIndexChanged
        ' The page index is taken straight from the radio index, so each navigation page must sit
        ' at the same position as its radio item.
        NavigationFrame1.SelectedPageIndex = rbType.SelectedIndex
    End Sub
    ''' <summary>
    ''' Re-renders the preview for the current kind; empty fields are previewed with a fixed string
    ''' so the style controls still show their effect, and any index outside 0–4 leaves the preview
    ''' unchanged.
    ''' </summary>
    Public Sub RefreshBarcode()
        If rbType.SelectedIndex = 0 Then 'SIMPLE TEXT
            If txtContent.Text.Trim = "" Then
                ' Text content is checked after trimming, while the URL, email and phone branches
                ' below compare the raw text with "".
                pbPreview.Image = Generate("sample", CInt(Val(cbPixels.Text)))
            Else
                pbPreview.Image = Generate(txtContent.Text, CInt(Val(cbPixels.Text)))
            End If
        ElseIf rbType.SelectedIndex = 1 Then 'URL
            If txtUrl.Text <> "" Then
                pbPreview.Image = Generate(txtUrl.Text, CInt(cbPixels.Text))
            Else
                pbPreview.Image = Generate("https://www.sample-site.example", CInt(cbPixels.Text))
            End If
        ElseIf rbType.SelectedIndex = 2 Then 'EMAIL
            If txtEmail.Text <> "" Then
                pbPreview.Image = Generate("mailto:" & txtEmail.Text, CInt(cbPixels.Text))
            Else
                pbPreview.Image = Generate("mailto:info@sample-site.example" & txtEmail.Text, CInt(cbPixels.Text))
            End If
            'PHONE
        ElseIf rbType.SelectedIndex = 3 Then
            If txtPhone.Text <> "" Then
                pbPreview.Image = Generate("tel:" & txtPhone.Text, CInt(cbPixels.Text))
            Else
                pbPreview.Image = Generate("tel:999999" & txtPhone.Text, CInt(cbPixels.Text))
            End If
        ElseIf rbType.SelectedIndex = 4 Then 'VCARD
            ' The vCard branch has no empty case because GenerateVCard always returns a card
            ' string.
            pbPreview.Image = Generate(GenerateVCard(), CInt(cbPixels.Text))
        End If
    End Sub
    ''' <summary>
    ''' Size, colour and opacity changes all go through RefreshBarcode, because the chosen content
    ''' kind decides which string is rendered.
    ''' </summary>
    Private Sub cbPixels_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPixels.SelectedIndexChanged
        RefreshBarcode()
    End Sub

    Private Sub gColor_EditValueChanged(sender As Object, e As EventArgs) Handles gColor.EditValueChanged
        RefreshBarcode()
    End Sub

    Private Sub bColor_EditValueChanged(sender As Object, e As EventArgs) Handles bColor.EditValueChanged
        RefreshBarcode()
    End Sub

    Private Sub txtBar_EditValueChanged(sender As Object, e As EventArgs) Handles txtBar.EditValueChanged
        RefreshBarcode()
    End Sub

    Private Sub txtBack_EditValueChanged(sender As Object, e As EventArgs) Handles txtBack.EditValueChanged
        RefreshBarcode()
    End Sub

    ''' <summary>
    ''' Saves whatever image the preview currently shows; with no preview it only shows a message.
    ''' </summary>
    Private Sub btnSaveAs_Click(sender As Object, e As EventArgs) Handles btnSaveAs.Click
        If Not pbPreview.Image Is Nothing Then
            Using sfd As New SaveFileDialog
                With sfd
                    .Filter = "Portable Network Graphic (*.png)|*.png"
                    If .ShowDialog = DialogResult.OK Then
                        Try
                            ' Save is given only the file name, and the dialog filter offers only
                            ' .png; a failed write is reported in a message instead of closing the
                            ' dialog.
                            pbPreview.Image.Save(.FileName)
                        Catch ex As Exception
                            MessageBoxMdu.ShowMessage(Me, "Error Save", ex.Message, MessageBoxButtons.OK)
                        End Try
                    End If
                End With
            End Using
        Else
            MessageBoxMdu.ShowMessage(Me, "No QR Code", "To save the barcode, please first generate it and then try again.", MessageBoxButtons.OK)
        End If
    End Sub
End Class
