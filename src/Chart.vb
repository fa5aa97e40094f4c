' Partial part of a DevExpress XtraForm: it releases the designer's component container on
' disposal, declares controls, bar items, editor repositories, a typed dataset with table adapters
' and binding sources, and private state fields. The WithEvents fields let event handlers declared
' with Handles clauses attach to these objects. None of the private fields is initialized here, so
' each starts at its type's default.
Imports DevExpress.LookAndFeel
Imports DevExpress.XtraGrid.Views.Grid
Imports DevExpress.XtraBars
Imports QC1x.Import

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Chart
    Inherits DevExpress.XtraEditors.XtraForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The container is Nothing when the form holds no container-backed components. The check
        ' prevents a null reference. When disposing is False the call comes from finalization,
        ' where other managed objects must not be touched.
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        ' Runs in both the disposing and finalizing paths, so the base form always releases its
        ' own window handle and resources.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because these fields are WithEvents, assigning a new object to one moves its Handles-bound
    ''' handlers to that object and detaches them from the old one.
    ''' </summary>
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents SpinEdit1 As DevExpress.XtraEditors.SpinEdit
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents ColorEdit1 As DevExpress.XtraEditors.ColorEdit
    Friend WithEvents RadioGroup1 As DevExpress.XtraEditors.RadioGroup
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents BarButtonItem19 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents RepositoryItemComboBox2 As DevExpress.XtraEditors.Repository.RepositoryItemComboBox
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents QCDataSet As QC1x.QCDataSet
    Friend WithEvents QCviewBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QCviewTableAdapter As QC1x.QCDataSetTableAdapters.QCviewTableAdapter
    Friend WithEvents BarEditItem4 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemGridLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemGridLookUpEdit
    Friend WithEvents RepositoryItemGridLookUpEdit1View As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents RepositoryItemTextEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colDepotID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents DepotsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DepotsTableAdapter As QC1x.QCDataSetTableAdapters.DepotsTableAdapter
    Friend WithEvents colDepotID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colItem1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents BarButtonItem21 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarEditItem5 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemTextEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarMdiChildrenListItem1 As DevExpress.XtraBars.BarMdiChildrenListItem
    Friend WithEvents BarToolbarsListItem1 As DevExpress.XtraBars.BarToolbarsListItem
    Friend WithEvents RepositoryItemTextEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemTextEdit
    Friend WithEvents BarEditItem6 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents RepositoryItemCheckEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemCheckEdit

    ''' <summary>
    ''' These start as Nothing, the integers as 0, Factor as 0.0 and BenchmarkingDone as False until
    ''' other code assigns them.
    ''' </summary>
    Private C_QCDataset As QC1x.QCDataSet
    Private QCDataset_BindingContext As System.Windows.Forms.BindingContext
    Private CURS As System.Windows.Forms.Cursor
    ''' <summary>
    ''' The two SeriesCollection fields are separate references. Each stays Nothing until it is
    ''' assigned, so they do not share an instance by default.
    ''' </summary>
    Private customSeriesList As dotnetCHARTING.WinForms.SeriesCollection
    Private customSeriescollection As dotnetCHARTING.WinForms.SeriesCollection
    Private customSeriesCount As Integer
    Private ElementCount As Integer
    ''' <summary>
    ''' As a Const, UnDo is fixed at compile time, shared by every instance and cannot be changed at
    ''' run time.
    ''' </summary>
    Private Const UnDo As Integer = 6
    Private IndexBenchmark As Integer
    Private Factor As Double
    Private BenchmarkingDone As Boolean
End Class
