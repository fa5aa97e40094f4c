' Declares the state of Start, a DevExpress XtraForm: two private scalar fields plus Friend
' WithEvents fields for a web browser, a printing system, a bar manager with its bars and items, a
' dock manager with five dock panels, two dotnetCHARTING charts, two combo boxes, four Windows
' Forms timers, and binding source and table adapter pairs over the typed QCDataSet. The class is
' Partial, so every part of Start shares these fields. Nothing here assigns them or wires events,
' so each object field is Nothing until some code assigns it.
Imports System.Data.SqlClient
Imports DevExpress.XtraGrid
Imports DevExpress.XtraEditors
Imports DevExpress.XtraEditors.Repository
Imports DevExpress.XtraGrid.Columns
Imports DevExpress.XtraPrinting
Imports System.Net.Mail
Imports System.Math
Imports DevExpress.XtraGrid.Views.Grid.ViewInfo
Imports System.Management
Imports System.Deployment
Imports DevExpress.Data.Filtering
Imports DevExpress.XtraPrinting.Native
Imports System.Data.OleDb
Imports System.Net.WebRequestMethods
Imports DevExpress.XtraEditors.Filtering
Imports DevExpress.XtraGrid.Templates
Imports DevExpress.XtraGrid.Views.Card
Imports DevExpress.Utils.Serialization
Partial Public Class Start
    Inherits DevExpress.XtraEditors.XtraForm
    ''' <summary>
    ''' A Long field, so it starts at 0 when the form is created. Because it is Private, only
    ''' members of Start, in any of its partial parts, can read or change it.
    ''' </summary>
    Private iT As Long
    ''' <summary>
    ''' Starts False, the default for a Boolean field, and like iT it is reachable only from members
    ''' of Start.
    ''' </summary>
    Private Navi As Boolean

    ''' <summary>
    ''' WithEvents lets any method of Start handle this object's events through a Handles clause.
    ''' Assigning a new object to the field moves those handlers to the new object. Friend makes the
    ''' field visible to the whole assembly, not just this form.
    ''' </summary>
    Friend WithEvents WebBrowser1 As System.Windows.Forms.WebBrowser
    Friend WithEvents PrintingSystem1 As DevExpress.XtraPrinting.PrintingSystem
    Friend WithEvents BarEditItem6 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents CheckEdit1 As DevExpress.XtraEditors.CheckEdit
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DockPanel1 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel1_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockPanel4 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel4_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockPanel5 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel5_Container As DevExpress.XtraBars.Docking.ControlContainer
    ''' <summary>
    ''' One of the form's two dotnetCHARTING charts; the other, Chart1, is declared near the end
    ''' beside the later dock panels.
    ''' </summary>
    Friend WithEvents Chart2 As dotnetCHARTING.WinForms.Chart
    Friend WithEvents PanelControl2 As DevExpress.XtraEditors.PanelControl
    Friend WithEvents ComboBoxEdit2 As DevExpress.XtraEditors.ComboBoxEdit
    ''' <summary>
    ''' Windows Forms timers raise Tick on the UI thread, so Tick handlers for Timer6, Timer4,
    ''' Timer1 and Timer3 can touch the form's controls without marshalling. A timer raises nothing
    ''' until Enabled is set to True or Start is called.
    ''' </summary>
    Friend WithEvents Timer6 As System.Windows.Forms.Timer
    Friend WithEvents ComboBoxEdit3 As DevExpress.XtraEditors.ComboBoxEdit
    Friend WithEvents Bar4 As DevExpress.XtraBars.Bar
    Friend WithEvents Timer4 As System.Windows.Forms.Timer
    Friend WithEvents BarManager1 As DevExpress.XtraBars.BarManager
    ''' <summary>
    ''' These four BarDockControl fields are the top, bottom, left and right edges of the form where
    ''' a DevExpress BarManager can dock its bars.
    ''' </summary>
    Friend WithEvents barDockControlTop As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlBottom As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlLeft As DevExpress.XtraBars.BarDockControl
    Friend WithEvents barDockControlRight As DevExpress.XtraBars.BarDockControl
    Friend WithEvents Bar1 As DevExpress.XtraBars.Bar
    Friend WithEvents BarSubItem1 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarStaticItem1 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarSubItem2 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem3 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents Bar2 As DevExpress.XtraBars.Bar
    Friend WithEvents Bar3 As DevExpress.XtraBars.Bar
    Friend WithEvents BarStaticItem2 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem4 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarStaticItem11 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents BarEditItem1 As DevExpress.XtraBars.BarEditItem
    Friend WithEvents BarButtonItem1 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem2 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem3 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem4 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem5 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem6 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem7 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents ImageCollection1 As DevExpress.Utils.ImageCollection
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    ''' <summary>
    ''' Each BindingSource here is paired by name with a table adapter from
    ''' QC1x.QCDataSetTableAdapters. A typed table adapter fills or updates one DataTable of the
    ''' dataset, and a binding source lets controls bind to such a table and track the current row.
    ''' </summary>
    Friend WithEvents ItemsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ItemsTableAdapter As QC1x.QCDataSetTableAdapters.ItemsTableAdapter
    Friend WithEvents DepotsBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents DepotsTableAdapter As QC1x.QCDataSetTableAdapters.DepotsTableAdapter
    Friend WithEvents DefaultLookAndFeel1 As DevExpress.LookAndFeel.DefaultLookAndFeel
    ''' <summary>
    ''' HistTableAdapter has no BindingSource among these fields. The Trans pair's binding source is
    ''' the only one carrying the suffix 1, so code must use that exact name.
    ''' </summary>
    Friend WithEvents HistTableAdapter As QC1x.QCDataSetTableAdapters.HistTableAdapter
    Friend WithEvents TransBindingSource1 As System.Windows.Forms.BindingSource
    Friend WithEvents TransTableAdapter As QC1x.QCDataSetTableAdapters.TransTableAdapter
    Friend WithEvents BarStaticItem3 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents BarStaticItem5 As DevExpress.XtraBars.BarStaticItem
    Friend WithEvents ServersBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ServersTableAdapter As QC1x.QCDataSetTableAdapters.ServersTableAdapter
    Friend WithEvents BarSubItem4 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarSubItem5 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem8 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem38 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem39 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents PopupMenu2 As DevExpress.XtraBars.PopupMenu
    Friend WithEvents BarButtonItem40 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem41 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarSubItem9 As DevExpress.XtraBars.BarSubItem
    Friend WithEvents BarButtonItem43 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem44 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem45 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem35 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem42 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents Timer3 As System.Windows.Forms.Timer
    Friend WithEvents BarButtonItem46 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem48 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem47 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents BarButtonItem49 As DevExpress.XtraBars.BarButtonItem
    Friend WithEvents QCviewBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents QCviewTableAdapter As QC1x.QCDataSetTableAdapters.QCviewTableAdapter
    Friend WithEvents CategoryTypeBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryTypeTableAdapter As QC1x.QCDataSetTableAdapters.CategoryTypeTableAdapter
    Friend WithEvents CategoryRegionBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryRegionTableAdapter As QC1x.QCDataSetTableAdapters.CategoryRegionTableAdapter
    Friend WithEvents CategorySectorBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategorySectorTableAdapter As QC1x.QCDataSetTableAdapters.CategorySectorTableAdapter
    Friend WithEvents CategoryCustomBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents CategoryCustomTableAdapter As QC1x.QCDataSetTableAdapters.CategoryCustomTableAdapter
    ''' <summary>
    ''' DockManager1 manages DockPanel1 to DockPanel5. Each panel's matching _Container field is the
    ''' ControlContainer that holds the controls shown inside that panel.
    ''' </summary>
    Friend WithEvents DockManager1 As DevExpress.XtraBars.Docking.DockManager
    Friend WithEvents DockPanel3 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel3_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents DockPanel2 As DevExpress.XtraBars.Docking.DockPanel
    Friend WithEvents DockPanel2_Container As DevExpress.XtraBars.Docking.ControlContainer
    Friend WithEvents Chart1 As dotnetCHARTING.WinForms.Chart
    ''' <summary>
    ''' Typed as the IContainer interface and kept Private, so only Start can reach it; it stays
    ''' Nothing until assigned.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

End Class
