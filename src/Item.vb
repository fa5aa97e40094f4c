' Declares the controls, data components and form-level state of a DevExpress tabbed editor form:
' text boxes, lookup and check editors, and two grids, each paired with a binding source and table
' adapter for the Hist and Trans tables. The class is Partial, so any other declarations of Item
' are merged with this one at compile time. The constructor must run InitializeComponent before
' any control field is used, and Dispose releases the component container before the base form
' cleans up.
Partial Public Class Item
    Inherits DevExpress.XtraEditors.XtraForm

    'Wird vom Windows Form-Designer benötigt.
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods attach to these controls' events through Handles clauses. Assigning
    ''' a new object to such a field detaches the handlers from the old object and attaches them to
    ''' the new one.
    ''' </summary>
    Friend WithEvents XtraTabControl1 As DevExpress.XtraTab.XtraTabControl
    Friend WithEvents XtraTabPage1 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage2 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents SimpleButton1 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents ItemTextBox As System.Windows.Forms.TextBox
    Friend WithEvents TICKERTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ISINTextBox As System.Windows.Forms.TextBox
    Friend WithEvents WKNTextBox As System.Windows.Forms.TextBox
    Friend WithEvents XtraTabPage3 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents XtraTabPage4 As DevExpress.XtraTab.XtraTabPage
    Friend WithEvents GridControl1 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView1 As DevExpress.XtraGrid.Views.Grid.GridView
    Friend WithEvents GridView2 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' A BindingSource sits between a data source and bound controls and tracks the current row
    ''' position. The matching TableAdapter moves rows between the database and a typed QCDataSet
    ''' table.
    ''' </summary>
    Friend WithEvents HistBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents HistTableAdapter As QC1x.QCDataSetTableAdapters.HistTableAdapter
    Friend WithEvents colQuoteDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colQuote As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colVolume As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colOpen1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colClose1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colLow As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colHigh As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents GridControl2 As DevExpress.XtraGrid.GridControl
    Friend WithEvents GridView3 As DevExpress.XtraGrid.Views.Grid.GridView
    ''' <summary>
    ''' This pairing has the same shape as the Hist pair above, but it serves the second grid and
    ''' its columns.
    ''' </summary>
    Friend WithEvents TransBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents TransTableAdapter As QC1x.QCDataSetTableAdapters.TransTableAdapter
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents GroupControl1 As DevExpress.XtraEditors.GroupControl
    Friend WithEvents ServerIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents SimpleButton4 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton3 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton2 As DevExpress.XtraEditors.SimpleButton
    ''' <summary>
    ''' Repository items hold editor settings that grid columns use for in-place editing. One
    ''' repository item can serve several columns, so changing it affects every column that uses it.
    ''' </summary>
    Friend WithEvents RepositoryItemLookUpEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colTransDate As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colType As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colShares As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colPrice As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colFee As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colTotal As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents colID As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit2 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents colID1 As DevExpress.XtraGrid.Columns.GridColumn
    Friend WithEvents RepositoryItemLookUpEdit3 As DevExpress.XtraEditors.Repository.RepositoryItemLookUpEdit
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents DepotIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ExcludeFromExportCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents SkipCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents HideCheckEdit As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents CurIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents RepositoryItemDateEdit1 As DevExpress.XtraEditors.Repository.RepositoryItemDateEdit
    Friend WithEvents SimpleButton6 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents SimpleButton5 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents PanelControl1 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents CategoryRegionIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents CategoryTypeIDLookUpEdit As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents ImageComboBoxEdit1 As DevExpress.XtraEditors.ImageComboBoxEdit
    Friend WithEvents TextEdit2 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents DateEdit3 As DevExpress.XtraEditors.DateEdit
    Friend WithEvents LabelControl5 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl4 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl3 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LabelControl2 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents MemoExEdit1 As DevExpress.XtraEditors.MemoExEdit
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents SimpleButton15 As DevExpress.XtraEditors.SimpleButton
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents TextEdit3 As DevExpress.XtraEditors.TextEdit
    Friend WithEvents LabelControl6 As DevExpress.XtraEditors.LabelControl
    Friend WithEvents LookUpEdit2 As DevExpress.XtraEditors.LookUpEdit
    Friend WithEvents Label17 As System.Windows.Forms.Label

    ''' <summary>
    ''' The field initializer creates a fresh QCDataSet for every Item instance before the
    ''' constructor body runs. Rows loaded into it are not shared with other forms unless the
    ''' reference is handed over.
    ''' </summary>
    Dim I_QCDataset As New QCDataSet
    ''' <summary>
    ''' Integer fields default to zero, so Page starts at 0 until code assigns it.
    ''' </summary>
    Dim Page As Integer
    ''' <summary>
    ''' This field stays Nothing until some code assigns it. Reading its members before that throws
    ''' a NullReferenceException.
    ''' </summary>
    Dim QCDataset_BindingContext As BindingContext

    ''' <summary>
    ''' Every control field is Nothing until InitializeComponent creates it. Code that touches
    ''' controls therefore has to run after this call.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Das Formular überschreibt den Löschvorgang, um die Komponentenliste zu bereinigen.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' disposing is True only for an explicit Dispose call. On the finalizer path, managed
        ' objects such as the container may already be finalized, so they are left untouched.
        If disposing Then
            ' components stays Nothing when no container-tracked components were added, and this
            ' check prevents a NullReferenceException in that case.
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base call runs whether or not disposing is True, so the form's own cleanup is never
        ' skipped.
        MyBase.Dispose(disposing)
    End Sub
End Class
