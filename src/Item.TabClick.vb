' Adds a Click handler for the tab control XtraTabControl1 to the Item form, which is a DevExpress
' XtraForm.
Imports DevExpress.Utils
Imports DevExpress.XtraBars
Imports DevExpress.XtraTab
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraGrid.Views.Grid
Imports System.IO.StringWriter
Imports System.IO.TextReader
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Data.DataTable


Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' The body is empty, so a click on the tab control runs no statements here.
    ''' </summary>
    Private Sub XtraTabControl1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles XtraTabControl1.Click

    End Sub


End Class
