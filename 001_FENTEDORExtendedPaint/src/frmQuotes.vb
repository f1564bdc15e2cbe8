' Lets the user browse quotes kept in a local SQLite database by topic and language. On load, one
' grid gets the rows of the category table and another gets each distinct language found in the
' quotes table. Whenever the focused row changes in either grid, the quotes grid is refilled with
' the quotes that match both selections. OK and Cancel close the form with the matching dialog
' result.
Imports System.Data.SQLite

Public Class frmQuotes
    ''' <summary>
    ''' One connection is shared by every query, and the data adapter opens and closes it around
    ''' each Fill.
    ''' </summary>
    Dim mCon As SQLiteConnection = New SQLiteConnection("Data Source=smcc.db;Version=3")

    Public Sub New()
        Me.InitializeComponent()
        Me.Icon = BaseTools.LicenseCodes.SoftwareIcon

    End Sub

    ''' <summary>
    ''' Builds the query text from its parts, and an empty condition drops the Where clause, so
    ''' LoadData("tblQuotesCat") runs "Select * From tblQuotesCat".
    ''' </summary>
    Public Function LoadData(tbl As String, Optional condition As String = "", Optional columns As String = "*") As DataTable
        Dim strcmd As String = ""
        If condition = "" Then
            strcmd = "Select " & columns & " From " & tbl
        Else
            strcmd = "Select " & columns & " From " & tbl & " Where " & condition
        End If
        Dim da As New SQLiteDataAdapter(strcmd, mCon)
        Dim dt As New DataTable
        da.Fill(dt)
        da.Dispose()
        Return dt
    End Function

    Private Sub FrmQuotes_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        gcTopics.DataSource = LoadData("tblQuotesCat", , "*")
        gcLanguages.DataSource = LoadData("tblQuotes", "ID>0", "Distinct(clmLanguage)")
    End Sub

    Private Sub dgvTopics_FocusedRowChanged(sender As Object, e As DevExpress.XtraGrid.Views.Base.FocusedRowChangedEventArgs) Handles dgvTopics.FocusedRowChanged, dgvLanguages.FocusedRowChanged
        Try
            If (dgvLanguages.GetFocusedDataRow() IsNot Nothing) Then
                Dim da As New SQLiteDataAdapter("Select * From tblQuotes Where clmTopic Like @topic AND clmLanguage LIKE @language", mCon)
                ' The topic is wrapped in % so any clmTopic that contains the category matches,
                ' while the language is passed with no wildcards.
                da.SelectCommand.Parameters.AddWithValue("@topic", "%" & dgvTopics.GetFocusedDataRow()("clmCategory") & "%")
                da.SelectCommand.Parameters.AddWithValue("@language", dgvLanguages.GetFocusedDataRow()("clmLanguage").ToString())
                Dim dt As New DataTable
                da.Fill(dt)
                da.Dispose()
                gcQuotes.DataSource = dt
            End If
        Catch ex As Exception

        End Try

    End Sub

    Private Sub BtnClose_Click(sender As Object, e As EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub BtnOK_Click(sender As Object, e As EventArgs) Handles btnOK.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


End Class
