' Lists shape packs and their shapes from an SQLite table, and adds a chosen shape to a canvas as
' an SVG annotation. LoadShapes opens the database and fills the pack list with the distinct
' clmPack values. It then selects the first pack, which loads that pack's rows into the grid.
' Double-clicking a grid item adds its clmData to the canvas under a title that no layer uses yet.
' The pack query reuses the connection opened by LoadShapes, so LoadShapes must run first.
Imports FENTEDOR.DataBase
Imports DevExpress.Utils
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraGrid.Views.WinExplorer
Imports DevExpress.XtraTreeList

Public Class CanvasShapes

    Private _TbGroups As New DataTable("tblShapes")
    Private _TbShapes As New DataTable("tblShapes")
    Private _mCon As SQLite.SQLiteConnection

    Private _BaseCanvas As CanvasBase = Nothing
    Public Property BaseCanvas() As CanvasBase
        Get
            Return _BaseCanvas
        End Get
        Set(ByVal value As CanvasBase)
            _BaseCanvas = value
        End Set
    End Property

    Private _Obj As Annotater = Nothing
    Public Property Obj() As Annotater
        Get
            Return _Obj
        End Get
        Set(ByVal value As Annotater)
            _Obj = value
        End Set
    End Property

    Public Sub LoadShapes(Optional ByVal path As String = "smcc.db")

        Try
            ' Starts from a new table on each load so that repeated calls do not append to the
            ' rows of earlier loads.
            If (_TbGroups IsNot Nothing) Then _TbGroups = New DataTable("tblShapes")
            _mCon = New SQLite.SQLiteConnection("Data Source=" & path & ";Version=3")
            Dim _Adp As New SQLite.SQLiteDataAdapter("Select Distinct(clmPack) From tblShapes", _mCon)
            _Adp.Fill(_TbGroups)
            _Adp.Dispose()

            cbPacks.Properties.DataSource = _TbGroups
            ' With no rows this throws, and the Catch reports it and leaves the list unbound.
            cbPacks.EditValue = CStr(_TbGroups.Rows(0)(0))

            cbPacks_SelectedIndexChanged(Nothing, Nothing)
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    Public Sub New()

        InitializeComponent()

    End Sub

    Private Sub cbPacks_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbPacks.EditValueChanged

        Try
            If (_TbShapes IsNot Nothing) Then _TbShapes = New DataTable("tblShapes")

            Dim _Adp As New SQLite.SQLiteDataAdapter("Select * From tblShapes Where clmPack = @pack", _mCon)
            ' Matches the selected pack name exactly.
            _Adp.SelectCommand.Parameters.AddWithValue("@pack", CStr(cbPacks.EditValue))
            _Adp.Fill(_TbShapes)
            _Adp.Dispose()

            dgv00.DataSource = _TbShapes
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Scans the canvas's annotations for an exact Title match; BaseCanvas must be set, because it
    ''' is read without a check.
    ''' </summary>
    Public Function LayerExists(name As String) As Boolean

        For Each item As Annotater In BaseCanvas.gAnnotates

            If item.Title = name Then Return True

        Next

        Return False

    End Function


    Private Sub dgv01_ItemDoubleClick(sender As Object, e As WinExplorerViewItemDoubleClickEventArgs) Handles dgv01.ItemDoubleClick

        If (_BaseCanvas Is Nothing) Then Exit Sub
        With _BaseCanvas

            .UnselectCurrentAnotate()
            .Order(Nothing)
            Dim _title As String = "Shape"
            Dim c As Integer = 0

            ' Tries "Shape", then "Shape 1", "Shape 2" and so on; if "Shape" and "Shape 1" already
            ' exist, the new title becomes "Shape 2".
            Do While LayerExists(_title)
                c += 1
                _title = String.Format("Shape {0}", c)
            Loop

            .AddSvgAnnotation(CStr(dgv01.GetFocusedDataRow.Item("clmData")), _title)
            .Focus()
            .Order(.CurrentAnnotator)

        End With

    End Sub


End Class
