Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlRootAttribute("QCDataSet"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class QCDataSet
    Inherits Global.System.Data.DataSet
    
    Private tableItems As ItemsDataTable
    
    Private tableDepots As DepotsDataTable
    
    Private tableHist As HistDataTable
    
    Private tableTrans As TransDataTable
    
    Private tableDocs As DocsDataTable
    
    Private tableQCview As QCviewDataTable
    
    Private tableCurrencies As CurrenciesDataTable
    
    Private tableCurHist As CurHistDataTable
    
    Private tableServers As ServersDataTable
    
    Private tableCategoryType As CategoryTypeDataTable
    
    Private tableCategoryRegion As CategoryRegionDataTable
    
    Private tableCategorySector As CategorySectorDataTable
    
    Private tableCategoryCustom As CategoryCustomDataTable
    
    Private relationFK__Items__DepotID__6A85CC04 As Global.System.Data.DataRelation
    
    Private relationFK__Items__ServerID__6991A7CB As Global.System.Data.DataRelation
    
    Private relationFK__Items__CategoryR__7E77B618 As Global.System.Data.DataRelation
    
    Private relationFK__Items__CategoryT__7D8391DF As Global.System.Data.DataRelation
    
    Private relationFK__Items__CurID__7DB89C09 As Global.System.Data.DataRelation
    
    Private relationFK__Items__CategoryC__68336F3E1 As Global.System.Data.DataRelation
    
    Private relationFK__Items__CategoryS__673F4B051 As Global.System.Data.DataRelation
    
    Private relationFK__Hist__ID__703EA55A As Global.System.Data.DataRelation
    
    Private relationFK__Trans__ID__6D6238AF As Global.System.Data.DataRelation
    
    Private relationFK__CurHist__CurID__0662F0A3 As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Items() As ItemsDataTable
        Get
            Return Me.tableItems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Depots() As DepotsDataTable
        Get
            Return Me.tableDepots
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Hist() As HistDataTable
        Get
            Return Me.tableHist
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Trans() As TransDataTable
        Get
            Return Me.tableTrans
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Docs() As DocsDataTable
        Get
            Return Me.tableDocs
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property QCview() As QCviewDataTable
        Get
            Return Me.tableQCview
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Currencies() As CurrenciesDataTable
        Get
            Return Me.tableCurrencies
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CurHist() As CurHistDataTable
        Get
            Return Me.tableCurHist
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property Servers() As ServersDataTable
        Get
            Return Me.tableServers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategoryType() As CategoryTypeDataTable
        Get
            Return Me.tableCategoryType
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategoryRegion() As CategoryRegionDataTable
        Get
            Return Me.tableCategoryRegion
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategorySector() As CategorySectorDataTable
        Get
            Return Me.tableCategorySector
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property CategoryCustom() As CategoryCustomDataTable
        Get
            Return Me.tableCategoryCustom
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As QCDataSet = CType(MyBase.Clone,QCDataSet)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.tableItems = CType(MyBase.Tables("Items"),ItemsDataTable)
        If (Not (Me.tableItems) Is Nothing) Then
            Me.tableItems.InitVars
        End If
        Me.tableDepots = CType(MyBase.Tables("Depots"),DepotsDataTable)
        If (Not (Me.tableDepots) Is Nothing) Then
            Me.tableDepots.InitVars
        End If
        Me.tableHist = CType(MyBase.Tables("Hist"),HistDataTable)
        If (Not (Me.tableHist) Is Nothing) Then
            Me.tableHist.InitVars
        End If
        Me.tableTrans = CType(MyBase.Tables("Trans"),TransDataTable)
        If (Not (Me.tableTrans) Is Nothing) Then
            Me.tableTrans.InitVars
        End If
        Me.tableDocs = CType(MyBase.Tables("Docs"),DocsDataTable)
        If (Not (Me.tableDocs) Is Nothing) Then
            Me.tableDocs.InitVars
        End If
        Me.tableQCview = CType(MyBase.Tables("QCview"),QCviewDataTable)
        If (Not (Me.tableQCview) Is Nothing) Then
            Me.tableQCview.InitVars
        End If
        Me.tableCurrencies = CType(MyBase.Tables("Currencies"),CurrenciesDataTable)
        If (Not (Me.tableCurrencies) Is Nothing) Then
            Me.tableCurrencies.InitVars
        End If
        Me.tableCurHist = CType(MyBase.Tables("CurHist"),CurHistDataTable)
        If (Not (Me.tableCurHist) Is Nothing) Then
            Me.tableCurHist.InitVars
        End If
        Me.tableServers = CType(MyBase.Tables("Servers"),ServersDataTable)
        If (Not (Me.tableServers) Is Nothing) Then
            Me.tableServers.InitVars
        End If
        Me.tableCategoryType = CType(MyBase.Tables("CategoryType"),CategoryTypeDataTable)
        If (Not (Me.tableCategoryType) Is Nothing) Then
            Me.tableCategoryType.InitVars
        End If
        Me.tableCategoryRegion = CType(MyBase.Tables("CategoryRegion"),CategoryRegionDataTable)
        If (Not (Me.tableCategoryRegion) Is Nothing) Then
            Me.tableCategoryRegion.InitVars
        End If
        Me.tableCategorySector = CType(MyBase.Tables("CategorySector"),CategorySectorDataTable)
        If (Not (Me.tableCategorySector) Is Nothing) Then
            Me.tableCategorySector.InitVars
        End If
        Me.tableCategoryCustom = CType(MyBase.Tables("CategoryCustom"),CategoryCustomDataTable)
        If (Not (Me.tableCategoryCustom) Is Nothing) Then
            Me.tableCategoryCustom.InitVars
        End If
        Me.relationFK__Items__DepotID__6A85CC04 = Me.Relations("FK__Items__DepotID__6A85CC04")
        Me.relationFK__Items__ServerID__6991A7CB = Me.Relations("FK__Items__ServerID__6991A7CB")
        Me.relationFK__Items__CategoryR__7E77B618 = Me.Relations("FK__Items__CategoryR__7E77B618")
        Me.relationFK__Items__CategoryT__7D8391DF = Me.Relations("FK__Items__CategoryT__7D8391DF")
        Me.relationFK__Items__CurID__7DB89C09 = Me.Relations("FK__Items__CurID__7DB89C09")
        Me.relationFK__Items__CategoryC__68336F3E1 = Me.Relations("FK__Items__CategoryC__68336F3E1")
        Me.relationFK__Items__CategoryS__673F4B051 = Me.Relations("FK__Items__CategoryS__673F4B051")
        Me.relationFK__Hist__ID__703EA55A = Me.Relations("FK__Hist__ID__703EA55A")
        Me.relationFK__Trans__ID__6D6238AF = Me.Relations("FK__Trans__ID__6D6238AF")
        Me.relationFK__CurHist__CurID__0662F0A3 = Me.Relations("FK__CurHist__CurID__0662F0A3")
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub InitClass()
        Me.DataSetName = "QCDataSet"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/QCDataSet.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableItems = New ItemsDataTable()
        MyBase.Tables.Add(Me.tableItems)
        Me.tableDepots = New DepotsDataTable()
        MyBase.Tables.Add(Me.tableDepots)
        Me.tableHist = New HistDataTable()
        MyBase.Tables.Add(Me.tableHist)
        Me.tableTrans = New TransDataTable(true)
        MyBase.Tables.Add(Me.tableTrans)
        Me.tableDocs = New DocsDataTable()
        MyBase.Tables.Add(Me.tableDocs)
        Me.tableQCview = New QCviewDataTable(true)
        MyBase.Tables.Add(Me.tableQCview)
        Me.tableCurrencies = New CurrenciesDataTable()
        MyBase.Tables.Add(Me.tableCurrencies)
        Me.tableCurHist = New CurHistDataTable()
        MyBase.Tables.Add(Me.tableCurHist)
        Me.tableServers = New ServersDataTable()
        MyBase.Tables.Add(Me.tableServers)
        Me.tableCategoryType = New CategoryTypeDataTable()
        MyBase.Tables.Add(Me.tableCategoryType)
        Me.tableCategoryRegion = New CategoryRegionDataTable()
        MyBase.Tables.Add(Me.tableCategoryRegion)
        Me.tableCategorySector = New CategorySectorDataTable()
        MyBase.Tables.Add(Me.tableCategorySector)
        Me.tableCategoryCustom = New CategoryCustomDataTable()
        MyBase.Tables.Add(Me.tableCategoryCustom)
        Me.relationFK__Items__DepotID__6A85CC04 = New Global.System.Data.DataRelation("FK__Items__DepotID__6A85CC04", New Global.System.Data.DataColumn() {Me.tableDepots.DepotIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.DepotIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__DepotID__6A85CC04)
        Me.relationFK__Items__ServerID__6991A7CB = New Global.System.Data.DataRelation("FK__Items__ServerID__6991A7CB", New Global.System.Data.DataColumn() {Me.tableServers.ServerIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.ServerIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__ServerID__6991A7CB)
        Me.relationFK__Items__CategoryR__7E77B618 = New Global.System.Data.DataRelation("FK__Items__CategoryR__7E77B618", New Global.System.Data.DataColumn() {Me.tableCategoryRegion.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryRegionIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__CategoryR__7E77B618)
        Me.relationFK__Items__CategoryT__7D8391DF = New Global.System.Data.DataRelation("FK__Items__CategoryT__7D8391DF", New Global.System.Data.DataColumn() {Me.tableCategoryType.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryTypeIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__CategoryT__7D8391DF)
        Me.relationFK__Items__CurID__7DB89C09 = New Global.System.Data.DataRelation("FK__Items__CurID__7DB89C09", New Global.System.Data.DataColumn() {Me.tableCurrencies.CurIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CurIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__CurID__7DB89C09)
        Me.relationFK__Items__CategoryC__68336F3E1 = New Global.System.Data.DataRelation("FK__Items__CategoryC__68336F3E1", New Global.System.Data.DataColumn() {Me.tableCategoryCustom.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategoryCustomIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__CategoryC__68336F3E1)
        Me.relationFK__Items__CategoryS__673F4B051 = New Global.System.Data.DataRelation("FK__Items__CategoryS__673F4B051", New Global.System.Data.DataColumn() {Me.tableCategorySector.CatIDColumn}, New Global.System.Data.DataColumn() {Me.tableItems.CategorySectorIDColumn}, false)
        Me.Relations.Add(Me.relationFK__Items__CategoryS__673F4B051)
        Me.relationFK__Hist__ID__703EA55A = New Global.System.Data.DataRelation("FK__Hist__ID__703EA55A", New Global.System.Data.DataColumn() {Me.tableItems.IDColumn}, New Global.System.Data.DataColumn() {Me.tableHist.IDColumn}, false)
        Me.Relations.Add(Me.relationFK__Hist__ID__703EA55A)
        Me.relationFK__Trans__ID__6D6238AF = New Global.System.Data.DataRelation("FK__Trans__ID__6D6238AF", New Global.System.Data.DataColumn() {Me.tableItems.IDColumn}, New Global.System.Data.DataColumn() {Me.tableTrans.IDColumn}, false)
        Me.Relations.Add(Me.relationFK__Trans__ID__6D6238AF)
        Me.relationFK__CurHist__CurID__0662F0A3 = New Global.System.Data.DataRelation("FK__CurHist__CurID__0662F0A3", New Global.System.Data.DataColumn() {Me.tableCurrencies.CurIDColumn}, New Global.System.Data.DataColumn() {Me.tableCurHist.CurIDColumn}, false)
        Me.Relations.Add(Me.relationFK__CurHist__CurID__0662F0A3)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub QCviewRowChangeEventHandler(ByVal sender As Object, ByVal e As QCviewRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub CategoryCustomRowChangeEventHandler(ByVal sender As Object, ByVal e As CategoryCustomRowChangeEvent)
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Delegate Sub CategorySectorRowChangeEventHandler(ByVal sender As Object, ByVal e As CategorySectorRowChangeEvent)
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class QCviewRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As QCviewRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As QCviewRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As QCviewRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class CategoryCustomRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CategoryCustomRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As CategoryCustomRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As CategoryCustomRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
    '''<summary>
    '''Row event argument class
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
    Public Class CategorySectorRowChangeEvent
        Inherits Global.System.EventArgs
        
        Private eventRow As CategorySectorRow
        
        Private eventAction As Global.System.Data.DataRowAction
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New(ByVal row As CategorySectorRow, ByVal action As Global.System.Data.DataRowAction)
            MyBase.New
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Row() As CategorySectorRow
            Get
                Return Me.eventRow
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public ReadOnly Property Action() As Global.System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class
    
End Class
