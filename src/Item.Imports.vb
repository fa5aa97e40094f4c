Imports System
Imports System.Data.SqlClient
Imports DevExpress.XtraReports.UI
Imports DevExpress.XtraGrid
Imports DevExpress.XtraGrid.Views.Grid

Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm
End Class
