Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsArtikel"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsArtikel
    Inherits Global.System.Data.DataSet
    
    Private tablegrartikel As grartikelDataTable
    
    Private _tablegrartikel_kategorien As _grartikel_kategorienDataTable
    
    Private _tablegrartikel_einheiten As _grartikel_einheitenDataTable
    
    Private _tablegrartikel_htmlinfo As _grartikel_htmlinfoDataTable
    
    Private _tablegrartikel_itemtrackinghistory As _grartikel_itemtrackinghistoryDataTable
    
    Private _tablegrartikel_kategorien_verwandte As _grartikel_kategorien_verwandteDataTable
    
    Private _tablegrartikel_keywords As _grartikel_keywordsDataTable
    
    Private _tablegrartikel_keywordstoproducts As _grartikel_keywordstoproductsDataTable
    
    Private _tablegrartikel_staffelpreise As _grartikel_staffelpreiseDataTable
    
    Private _tablegrartikel_vertriebskosten As _grartikel_vertriebskostenDataTable
    
    Private _tablegrartikel_verwandteartikel As _grartikel_verwandteartikelDataTable
    
    Private _tablegrartikel_vkpreisperselection As _grartikel_vkpreisperselectionDataTable
    
    Private tablegrArtikelliste As grArtikellisteDataTable
    
    Private tablebuchsetartikel As buchsetartikelDataTable
    
    Private tablegrartikelRezept As grartikelRezeptDataTable
    
    Private _relationFK_grartikel_kategorien_grartikel As Global.System.Data.DataRelation
    
    Private _relationFK_grartikel_grartikel_htmlinfo As Global.System.Data.DataRelation
    
    Private _relationFK_grartikel_grartikel_staffelpreise As Global.System.Data.DataRelation
    
    Private _relationgrartikel_grartikel_verwandteartikel As Global.System.Data.DataRelation
    
    Private relationgrartikel_buchsetartikel As Global.System.Data.DataRelation
    
    Private _relationgrartikel_grartikel_vkpreisperselection As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("grartikel")) Is Nothing) Then
                MyBase.Tables.Add(New grartikelDataTable(ds.Tables("grartikel")))
            End If
            If (Not (ds.Tables("grartikel-kategorien")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_kategorienDataTable(ds.Tables("grartikel-kategorien")))
            End If
            If (Not (ds.Tables("grartikel-einheiten")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_einheitenDataTable(ds.Tables("grartikel-einheiten")))
            End If
            If (Not (ds.Tables("grartikel-htmlinfo")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_htmlinfoDataTable(ds.Tables("grartikel-htmlinfo")))
            End If
            If (Not (ds.Tables("grartikel-itemtrackinghistory")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_itemtrackinghistoryDataTable(ds.Tables("grartikel-itemtrackinghistory")))
            End If
            If (Not (ds.Tables("grartikel-kategorien-verwandte")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_kategorien_verwandteDataTable(ds.Tables("grartikel-kategorien-verwandte")))
            End If
            If (Not (ds.Tables("grartikel-keywords")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_keywordsDataTable(ds.Tables("grartikel-keywords")))
            End If
            If (Not (ds.Tables("grartikel-keywordstoproducts")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_keywordstoproductsDataTable(ds.Tables("grartikel-keywordstoproducts")))
            End If
            If (Not (ds.Tables("grartikel-staffelpreise")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_staffelpreiseDataTable(ds.Tables("grartikel-staffelpreise")))
            End If
            If (Not (ds.Tables("grartikel-vertriebskosten")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_vertriebskostenDataTable(ds.Tables("grartikel-vertriebskosten")))
            End If
            If (Not (ds.Tables("grartikel-verwandteartikel")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_verwandteartikelDataTable(ds.Tables("grartikel-verwandteartikel")))
            End If
            If (Not (ds.Tables("grartikel-vkpreisperselection")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_vkpreisperselectionDataTable(ds.Tables("grartikel-vkpreisperselection")))
            End If
            If (Not (ds.Tables("grArtikelliste")) Is Nothing) Then
                MyBase.Tables.Add(New grArtikellisteDataTable(ds.Tables("grArtikelliste")))
            End If
            If (Not (ds.Tables("buchsetartikel")) Is Nothing) Then
                MyBase.Tables.Add(New buchsetartikelDataTable(ds.Tables("buchsetartikel")))
            End If
            If (Not (ds.Tables("grartikelRezept")) Is Nothing) Then
                MyBase.Tables.Add(New grartikelRezeptDataTable(ds.Tables("grartikelRezept")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property grartikel() As grartikelDataTable
        Get
            Return Me.tablegrartikel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_kategorien() As _grartikel_kategorienDataTable
        Get
            Return Me._tablegrartikel_kategorien
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_einheiten() As _grartikel_einheitenDataTable
        Get
            Return Me._tablegrartikel_einheiten
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_htmlinfo() As _grartikel_htmlinfoDataTable
        Get
            Return Me._tablegrartikel_htmlinfo
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_itemtrackinghistory() As _grartikel_itemtrackinghistoryDataTable
        Get
            Return Me._tablegrartikel_itemtrackinghistory
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_kategorien_verwandte() As _grartikel_kategorien_verwandteDataTable
        Get
            Return Me._tablegrartikel_kategorien_verwandte
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_keywords() As _grartikel_keywordsDataTable
        Get
            Return Me._tablegrartikel_keywords
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_keywordstoproducts() As _grartikel_keywordstoproductsDataTable
        Get
            Return Me._tablegrartikel_keywordstoproducts
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_staffelpreise() As _grartikel_staffelpreiseDataTable
        Get
            Return Me._tablegrartikel_staffelpreise
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_vertriebskosten() As _grartikel_vertriebskostenDataTable
        Get
            Return Me._tablegrartikel_vertriebskosten
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_verwandteartikel() As _grartikel_verwandteartikelDataTable
        Get
            Return Me._tablegrartikel_verwandteartikel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property _grartikel_vkpreisperselection() As _grartikel_vkpreisperselectionDataTable
        Get
            Return Me._tablegrartikel_vkpreisperselection
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property grArtikelliste() As grArtikellisteDataTable
        Get
            Return Me.tablegrArtikelliste
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property buchsetartikel() As buchsetartikelDataTable
        Get
            Return Me.tablebuchsetartikel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property grartikelRezept() As grartikelRezeptDataTable
        Get
            Return Me.tablegrartikelRezept
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0"),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsArtikel = CType(MyBase.Clone,dsArtikel)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("grartikel")) Is Nothing) Then
                MyBase.Tables.Add(New grartikelDataTable(ds.Tables("grartikel")))
            End If
            If (Not (ds.Tables("grartikel-kategorien")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_kategorienDataTable(ds.Tables("grartikel-kategorien")))
            End If
            If (Not (ds.Tables("grartikel-einheiten")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_einheitenDataTable(ds.Tables("grartikel-einheiten")))
            End If
            If (Not (ds.Tables("grartikel-htmlinfo")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_htmlinfoDataTable(ds.Tables("grartikel-htmlinfo")))
            End If
            If (Not (ds.Tables("grartikel-itemtrackinghistory")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_itemtrackinghistoryDataTable(ds.Tables("grartikel-itemtrackinghistory")))
            End If
            If (Not (ds.Tables("grartikel-kategorien-verwandte")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_kategorien_verwandteDataTable(ds.Tables("grartikel-kategorien-verwandte")))
            End If
            If (Not (ds.Tables("grartikel-keywords")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_keywordsDataTable(ds.Tables("grartikel-keywords")))
            End If
            If (Not (ds.Tables("grartikel-keywordstoproducts")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_keywordstoproductsDataTable(ds.Tables("grartikel-keywordstoproducts")))
            End If
            If (Not (ds.Tables("grartikel-staffelpreise")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_staffelpreiseDataTable(ds.Tables("grartikel-staffelpreise")))
            End If
            If (Not (ds.Tables("grartikel-vertriebskosten")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_vertriebskostenDataTable(ds.Tables("grartikel-vertriebskosten")))
            End If
            If (Not (ds.Tables("grartikel-verwandteartikel")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_verwandteartikelDataTable(ds.Tables("grartikel-verwandteartikel")))
            End If
            If (Not (ds.Tables("grartikel-vkpreisperselection")) Is Nothing) Then
                MyBase.Tables.Add(New _grartikel_vkpreisperselectionDataTable(ds.Tables("grartikel-vkpreisperselection")))
            End If
            If (Not (ds.Tables("grArtikelliste")) Is Nothing) Then
                MyBase.Tables.Add(New grArtikellisteDataTable(ds.Tables("grArtikelliste")))
            End If
            If (Not (ds.Tables("buchsetartikel")) Is Nothing) Then
                MyBase.Tables.Add(New buchsetartikelDataTable(ds.Tables("buchsetartikel")))
            End If
            If (Not (ds.Tables("grartikelRezept")) Is Nothing) Then
                MyBase.Tables.Add(New grartikelRezeptDataTable(ds.Tables("grartikelRezept")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "16.0.0.0")>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tablegrartikel = CType(MyBase.Tables("grartikel"),grartikelDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegrartikel) Is Nothing) Then
                Me.tablegrartikel.InitVars
            End If
        End If
        Me._tablegrartikel_kategorien = CType(MyBase.Tables("grartikel-kategorien"),_grartikel_kategorienDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_kategorien) Is Nothing) Then
                Me._tablegrartikel_kategorien.InitVars
            End If
        End If
        Me._tablegrartikel_einheiten = CType(MyBase.Tables("grartikel-einheiten"),_grartikel_einheitenDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_einheiten) Is Nothing) Then
                Me._tablegrartikel_einheiten.InitVars
            End If
        End If
        Me._tablegrartikel_htmlinfo = CType(MyBase.Tables("grartikel-htmlinfo"),_grartikel_htmlinfoDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_htmlinfo) Is Nothing) Then
                Me._tablegrartikel_htmlinfo.InitVars
            End If
        End If
        Me._tablegrartikel_itemtrackinghistory = CType(MyBase.Tables("grartikel-itemtrackinghistory"),_grartikel_itemtrackinghistoryDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_itemtrackinghistory) Is Nothing) Then
                Me._tablegrartikel_itemtrackinghistory.InitVars
            End If
        End If
        Me._tablegrartikel_kategorien_verwandte = CType(MyBase.Tables("grartikel-kategorien-verwandte"),_grartikel_kategorien_verwandteDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_kategorien_verwandte) Is Nothing) Then
                Me._tablegrartikel_kategorien_verwandte.InitVars
            End If
        End If
        Me._tablegrartikel_keywords = CType(MyBase.Tables("grartikel-keywords"),_grartikel_keywordsDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_keywords) Is Nothing) Then
                Me._tablegrartikel_keywords.InitVars
            End If
        End If
        Me._tablegrartikel_keywordstoproducts = CType(MyBase.Tables("grartikel-keywordstoproducts"),_grartikel_keywordstoproductsDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_keywordstoproducts) Is Nothing) Then
                Me._tablegrartikel_keywordstoproducts.InitVars
            End If
        End If
        Me._tablegrartikel_staffelpreise = CType(MyBase.Tables("grartikel-staffelpreise"),_grartikel_staffelpreiseDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_staffelpreise) Is Nothing) Then
                Me._tablegrartikel_staffelpreise.InitVars
            End If
        End If
        Me._tablegrartikel_vertriebskosten = CType(MyBase.Tables("grartikel-vertriebskosten"),_grartikel_vertriebskostenDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_vertriebskosten) Is Nothing) Then
                Me._tablegrartikel_vertriebskosten.InitVars
            End If
        End If
        Me._tablegrartikel_verwandteartikel = CType(MyBase.Tables("grartikel-verwandteartikel"),_grartikel_verwandteartikelDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_verwandteartikel) Is Nothing) Then
                Me._tablegrartikel_verwandteartikel.InitVars
            End If
        End If
        Me._tablegrartikel_vkpreisperselection = CType(MyBase.Tables("grartikel-vkpreisperselection"),_grartikel_vkpreisperselectionDataTable)
        If (initTable = true) Then
            If (Not (Me._tablegrartikel_vkpreisperselection) Is Nothing) Then
                Me._tablegrartikel_vkpreisperselection.InitVars
            End If
        End If
        Me.tablegrArtikelliste = CType(MyBase.Tables("grArtikelliste"),grArtikellisteDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegrArtikelliste) Is Nothing) Then
                Me.tablegrArtikelliste.InitVars
            End If
        End If
        Me.tablebuchsetartikel = CType(MyBase.Tables("buchsetartikel"),buchsetartikelDataTable)
        If (initTable = true) Then
            If (Not (Me.tablebuchsetartikel) Is Nothing) Then
                Me.tablebuchsetartikel.InitVars
            End If
        End If
        Me.tablegrartikelRezept = CType(MyBase.Tables("grartikelRezept"),grartikelRezeptDataTable)
        If (initTable = true) Then
            If (Not (Me.tablegrartikelRezept) Is Nothing) Then
                Me.tablegrartikelRezept.InitVars
            End If
        End If
        Me._relationFK_grartikel_kategorien_grartikel = Me.Relations("FK_grartikel-kategorien_grartikel")
        Me._relationFK_grartikel_grartikel_htmlinfo = Me.Relations("FK_grartikel_grartikel-htmlinfo")
        Me._relationFK_grartikel_grartikel_staffelpreise = Me.Relations("FK_grartikel_grartikel-staffelpreise")
        Me._relationgrartikel_grartikel_verwandteartikel = Me.Relations("grartikel_grartikel-verwandteartikel")
        Me.relationgrartikel_buchsetartikel = Me.Relations("grartikel_buchsetartikel")
        Me._relationgrartikel_grartikel_vkpreisperselection = Me.Relations("grartikel_grartikel-vkpreisperselection")
    End Sub
    
End Class
