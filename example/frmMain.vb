Imports System.Drawing.Imaging
Imports System.IO
Imports FENTEDOR.BaseTools
Imports FENTEDOR.ExtendedPaint

''' <summary>
''' The example host: one CanvasFullDesigner filling the window. It sets what a host owns and
''' answers the designer's host events; everything else is the designer's own work.
''' </summary>
Public Class frmMain
    Inherits Form

    Public WithEvents Designer As CanvasFullDesigner

    ''' <summary>The folder of this program, which holds smcc.db, sizes.dll and templates.xml.</summary>
    Private ReadOnly ProgramFolder As String = Path.GetDirectoryName(GetType(frmMain).Assembly.Location)

    Public Sub New(args As String())
        ' The designer reads "smcc.db" and sizes.dll by their bare names.
        Directory.SetCurrentDirectory(ProgramFolder)
        Text = My.Application.Info.Title
        Size = New Size(1400, 900)
        StartPosition = FormStartPosition.CenterScreen
        Designer = New CanvasFullDesigner With {.Dock = DockStyle.Fill}
        ' Set even when no argument names a mode: the setter shows and hides the mode's tools.
        Dim mode As Enums.ViewModes
        If args.Length = 0 OrElse Not [Enum].TryParse(args(0), True, mode) Then mode = Designer.ViewMode
        Designer.ViewMode = mode
        ' DocumentDefaultSize stays empty (Settings holds no size), so File > New asks in its dialog.
        With Designer
            .ShapesPath = Path.Combine(ProgramFolder, "smcc.db")
            .CanvasAreaColor = mduCodes.Settings.DrawingAreaBackColor
            .CanvasBackColor = mduCodes.Settings.CanvasBackColor
            .CanvasTransparent = mduCodes.Settings.CanvasTransparentGrid
        End With
        Controls.Add(Designer)
        If Designer.ViewMode = Enums.ViewModes.FIP OrElse Designer.ViewMode = Enums.ViewModes.FIPM Then LoadTemplatePacks()
    End Sub

    ''' <summary>The folder-icon templates: the packs of templates.xml, decrypted (if ever) with this machine's id.</summary>
    Private Sub LoadTemplatePacks()
        Dim packs As New DataSet
        packs.ReadXml(Path.Combine(ProgramFolder, "templates.xml"))
        IconPainter.tblPacks = packs.Tables("tblPacks")
        IconPainter.tblPacksDetails = packs.Tables("tblPacksDetails")
        IconPainter.HardwareID = HardwareIdProvider.GetHardwareID(True, False, True, True, False, False)
        Designer.LoadTemplates()
    End Sub

    ''' <summary>File > Exit: the designer leaves the save question to its host.</summary>
    Private Sub Designer_CloseApplication() Handles Designer.CloseApplication
        If Designer.CheckSave() <> DialogResult.Cancel Then Close()
    End Sub

    Private Sub Designer_RunAct() Handles Designer.RunAct
        Using f As New frmActivate
            f.ShowDialog(Me)
        End Using
    End Sub

    Private Sub Designer_AboutMe() Handles Designer.AboutMe
        MessageBox.Show(Me, My.Application.Info.Title & " " & My.Application.Info.Version.ToString(3), "About")
    End Sub

    Private Sub Designer_Details() Handles Designer.Details
        MessageBox.Show(Me, "Licence: not activated.", "Licence details")
    End Sub

    Private Sub Designer_RunUpdate() Handles Designer.RunUpdate
        MessageBox.Show(Me, "No update service is set up for this program.", "Check for updates")
    End Sub

    ''' <summary>The menu bar's Options: frmOptions saves the settings on OK, and the designer takes their colours and grid.</summary>
    Private Sub Designer_CallOptions() Handles Designer.CallOptions
        Using f As New frmOptions
            If f.ShowDialog(Me) <> DialogResult.OK Then Exit Sub
        End Using
        With Designer
            .CanvasAreaColor = mduCodes.Settings.DrawingAreaBackColor
            .CanvasBackColor = mduCodes.Settings.CanvasBackColor
            .CanvasTransparent = mduCodes.Settings.CanvasTransparentGrid
        End With
    End Sub

    Private Sub Designer_OpenDocument() Handles Designer.OpenDocument
        Designer.OpenDoc()
    End Sub

    Private Sub Designer_SaveMyDocument(path As Object) Handles Designer.SaveMyDocument
        Using img As Image = Designer.cvPaint.GetFinalImage()
            img.Save(CStr(path), ImageFormat.Png)
        End Using
    End Sub

    ''' <summary>The shape library of smcc.db; a double-clicked shape goes onto the canvas as an SVG layer.</summary>
    Private Sub Designer_AddShape() Handles Designer.AddShape
        Using f As New Form With {.Text = "Shapes", .Size = New Size(420, 600), .StartPosition = FormStartPosition.CenterParent, .Icon = LicenseCodes.SoftwareIcon}
            Dim shapes As New CanvasShapes With {.Dock = DockStyle.Fill, .BaseCanvas = Designer.cvPaint}
            f.Controls.Add(shapes)
            shapes.LoadShapes(Designer.ShapesPath)
            f.ShowDialog(Me)
        End Using
    End Sub

End Class
