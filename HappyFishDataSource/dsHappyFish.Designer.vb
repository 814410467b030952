'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(), _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"), _
 Global.System.ComponentModel.ToolboxItem(True), _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"), _
 Global.System.Xml.Serialization.XmlRootAttribute("dsHappyFish"), _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet"), _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Private tableapplicationSettings As applicationSettingsDataTable
    
    Private tabledevices As devicesDataTable
    
    Private tablefeedCategories As feedCategoriesDataTable
    
    Private tablefeedGroupMembership As feedGroupMembershipDataTable
    
    Private tablefeedGroups As feedGroupsDataTable
    
    Private tablefeeds As feedsDataTable
    
    Private tablefeedSynchronizations As feedSynchronizationsDataTable
    
    Private tablefeedTags As feedTagsDataTable
    
    Private tableitemCategories As itemCategoriesDataTable
    
    Private tableitems As itemsDataTable
    
    Private tableitemSynchronizations As itemSynchronizationsDataTable
    
    Private tableitemTags As itemTagsDataTable
    
    Private tablesearches As searchesDataTable
    
    Private tablesearchRules As searchRulesDataTable
    
    Private tabletags As tagsDataTable
    
    Private tablefeedGroupMembers As feedGroupMembersDataTable
    
    Private tableungroupedFeeds As ungroupedFeedsDataTable
    
    Private tablefeedGroupSearchMembers As feedGroupSearchMembersDataTable
    
    Private tableungroupedSearches As ungroupedSearchesDataTable
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            If (Not (ds.Tables("applicationSettings")) Is Nothing) Then
                MyBase.Tables.Add(New applicationSettingsDataTable(ds.Tables("applicationSettings")))
            End If
            If (Not (ds.Tables("devices")) Is Nothing) Then
                MyBase.Tables.Add(New devicesDataTable(ds.Tables("devices")))
            End If
            If (Not (ds.Tables("feedCategories")) Is Nothing) Then
                MyBase.Tables.Add(New feedCategoriesDataTable(ds.Tables("feedCategories")))
            End If
            If (Not (ds.Tables("feedGroupMembership")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupMembershipDataTable(ds.Tables("feedGroupMembership")))
            End If
            If (Not (ds.Tables("feedGroups")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupsDataTable(ds.Tables("feedGroups")))
            End If
            If (Not (ds.Tables("feeds")) Is Nothing) Then
                MyBase.Tables.Add(New feedsDataTable(ds.Tables("feeds")))
            End If
            If (Not (ds.Tables("feedSynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New feedSynchronizationsDataTable(ds.Tables("feedSynchronizations")))
            End If
            If (Not (ds.Tables("feedTags")) Is Nothing) Then
                MyBase.Tables.Add(New feedTagsDataTable(ds.Tables("feedTags")))
            End If
            If (Not (ds.Tables("itemCategories")) Is Nothing) Then
                MyBase.Tables.Add(New itemCategoriesDataTable(ds.Tables("itemCategories")))
            End If
            If (Not (ds.Tables("items")) Is Nothing) Then
                MyBase.Tables.Add(New itemsDataTable(ds.Tables("items")))
            End If
            If (Not (ds.Tables("itemSynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New itemSynchronizationsDataTable(ds.Tables("itemSynchronizations")))
            End If
            If (Not (ds.Tables("itemTags")) Is Nothing) Then
                MyBase.Tables.Add(New itemTagsDataTable(ds.Tables("itemTags")))
            End If
            If (Not (ds.Tables("searches")) Is Nothing) Then
                MyBase.Tables.Add(New searchesDataTable(ds.Tables("searches")))
            End If
            If (Not (ds.Tables("searchRules")) Is Nothing) Then
                MyBase.Tables.Add(New searchRulesDataTable(ds.Tables("searchRules")))
            End If
            If (Not (ds.Tables("tags")) Is Nothing) Then
                MyBase.Tables.Add(New tagsDataTable(ds.Tables("tags")))
            End If
            If (Not (ds.Tables("feedGroupMembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupMembersDataTable(ds.Tables("feedGroupMembers")))
            End If
            If (Not (ds.Tables("ungroupedFeeds")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedFeedsDataTable(ds.Tables("ungroupedFeeds")))
            End If
            If (Not (ds.Tables("feedGroupSearchMembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupSearchMembersDataTable(ds.Tables("feedGroupSearchMembers")))
            End If
            If (Not (ds.Tables("ungroupedSearches")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedSearchesDataTable(ds.Tables("ungroupedSearches")))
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
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property applicationSettings As applicationSettingsDataTable
        Get
            Return Me.tableapplicationSettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property devices As devicesDataTable
        Get
            Return Me.tabledevices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedCategories As feedCategoriesDataTable
        Get
            Return Me.tablefeedCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedGroupMembership As feedGroupMembershipDataTable
        Get
            Return Me.tablefeedGroupMembership
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedGroups As feedGroupsDataTable
        Get
            Return Me.tablefeedGroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feeds As feedsDataTable
        Get
            Return Me.tablefeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedSynchronizations As feedSynchronizationsDataTable
        Get
            Return Me.tablefeedSynchronizations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedTags As feedTagsDataTable
        Get
            Return Me.tablefeedTags
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property itemCategories As itemCategoriesDataTable
        Get
            Return Me.tableitemCategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property items As itemsDataTable
        Get
            Return Me.tableitems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property itemSynchronizations As itemSynchronizationsDataTable
        Get
            Return Me.tableitemSynchronizations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property itemTags As itemTagsDataTable
        Get
            Return Me.tableitemTags
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property searches As searchesDataTable
        Get
            Return Me.tablesearches
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property searchRules As searchRulesDataTable
        Get
            Return Me.tablesearchRules
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tags As tagsDataTable
        Get
            Return Me.tabletags
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedGroupMembers As feedGroupMembersDataTable
        Get
            Return Me.tablefeedGroupMembers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ungroupedFeeds As ungroupedFeedsDataTable
        Get
            Return Me.tableungroupedFeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedGroupSearchMembers As feedGroupSearchMembersDataTable
        Get
            Return Me.tablefeedGroupSearchMembers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ungroupedSearches As ungroupedSearchesDataTable
        Get
            Return Me.tableungroupedSearches
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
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
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables() As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations() As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsHappyFish = CType(MyBase.Clone,dsHappyFish)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("applicationSettings")) Is Nothing) Then
                MyBase.Tables.Add(New applicationSettingsDataTable(ds.Tables("applicationSettings")))
            End If
            If (Not (ds.Tables("devices")) Is Nothing) Then
                MyBase.Tables.Add(New devicesDataTable(ds.Tables("devices")))
            End If
            If (Not (ds.Tables("feedCategories")) Is Nothing) Then
                MyBase.Tables.Add(New feedCategoriesDataTable(ds.Tables("feedCategories")))
            End If
            If (Not (ds.Tables("feedGroupMembership")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupMembershipDataTable(ds.Tables("feedGroupMembership")))
            End If
            If (Not (ds.Tables("feedGroups")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupsDataTable(ds.Tables("feedGroups")))
            End If
            If (Not (ds.Tables("feeds")) Is Nothing) Then
                MyBase.Tables.Add(New feedsDataTable(ds.Tables("feeds")))
            End If
            If (Not (ds.Tables("feedSynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New feedSynchronizationsDataTable(ds.Tables("feedSynchronizations")))
            End If
            If (Not (ds.Tables("feedTags")) Is Nothing) Then
                MyBase.Tables.Add(New feedTagsDataTable(ds.Tables("feedTags")))
            End If
            If (Not (ds.Tables("itemCategories")) Is Nothing) Then
                MyBase.Tables.Add(New itemCategoriesDataTable(ds.Tables("itemCategories")))
            End If
            If (Not (ds.Tables("items")) Is Nothing) Then
                MyBase.Tables.Add(New itemsDataTable(ds.Tables("items")))
            End If
            If (Not (ds.Tables("itemSynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New itemSynchronizationsDataTable(ds.Tables("itemSynchronizations")))
            End If
            If (Not (ds.Tables("itemTags")) Is Nothing) Then
                MyBase.Tables.Add(New itemTagsDataTable(ds.Tables("itemTags")))
            End If
            If (Not (ds.Tables("searches")) Is Nothing) Then
                MyBase.Tables.Add(New searchesDataTable(ds.Tables("searches")))
            End If
            If (Not (ds.Tables("searchRules")) Is Nothing) Then
                MyBase.Tables.Add(New searchRulesDataTable(ds.Tables("searchRules")))
            End If
            If (Not (ds.Tables("tags")) Is Nothing) Then
                MyBase.Tables.Add(New tagsDataTable(ds.Tables("tags")))
            End If
            If (Not (ds.Tables("feedGroupMembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupMembersDataTable(ds.Tables("feedGroupMembers")))
            End If
            If (Not (ds.Tables("ungroupedFeeds")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedFeedsDataTable(ds.Tables("ungroupedFeeds")))
            End If
            If (Not (ds.Tables("feedGroupSearchMembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedGroupSearchMembersDataTable(ds.Tables("feedGroupSearchMembers")))
            End If
            If (Not (ds.Tables("ungroupedSearches")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedSearchesDataTable(ds.Tables("ungroupedSearches")))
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
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableapplicationSettings = CType(MyBase.Tables("applicationSettings"),applicationSettingsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableapplicationSettings) Is Nothing) Then
                Me.tableapplicationSettings.InitVars
            End If
        End If
        Me.tabledevices = CType(MyBase.Tables("devices"),devicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledevices) Is Nothing) Then
                Me.tabledevices.InitVars
            End If
        End If
        Me.tablefeedCategories = CType(MyBase.Tables("feedCategories"),feedCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedCategories) Is Nothing) Then
                Me.tablefeedCategories.InitVars
            End If
        End If
        Me.tablefeedGroupMembership = CType(MyBase.Tables("feedGroupMembership"),feedGroupMembershipDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedGroupMembership) Is Nothing) Then
                Me.tablefeedGroupMembership.InitVars
            End If
        End If
        Me.tablefeedGroups = CType(MyBase.Tables("feedGroups"),feedGroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedGroups) Is Nothing) Then
                Me.tablefeedGroups.InitVars
            End If
        End If
        Me.tablefeeds = CType(MyBase.Tables("feeds"),feedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeeds) Is Nothing) Then
                Me.tablefeeds.InitVars
            End If
        End If
        Me.tablefeedSynchronizations = CType(MyBase.Tables("feedSynchronizations"),feedSynchronizationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedSynchronizations) Is Nothing) Then
                Me.tablefeedSynchronizations.InitVars
            End If
        End If
        Me.tablefeedTags = CType(MyBase.Tables("feedTags"),feedTagsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedTags) Is Nothing) Then
                Me.tablefeedTags.InitVars
            End If
        End If
        Me.tableitemCategories = CType(MyBase.Tables("itemCategories"),itemCategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitemCategories) Is Nothing) Then
                Me.tableitemCategories.InitVars
            End If
        End If
        Me.tableitems = CType(MyBase.Tables("items"),itemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitems) Is Nothing) Then
                Me.tableitems.InitVars
            End If
        End If
        Me.tableitemSynchronizations = CType(MyBase.Tables("itemSynchronizations"),itemSynchronizationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitemSynchronizations) Is Nothing) Then
                Me.tableitemSynchronizations.InitVars
            End If
        End If
        Me.tableitemTags = CType(MyBase.Tables("itemTags"),itemTagsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitemTags) Is Nothing) Then
                Me.tableitemTags.InitVars
            End If
        End If
        Me.tablesearches = CType(MyBase.Tables("searches"),searchesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesearches) Is Nothing) Then
                Me.tablesearches.InitVars
            End If
        End If
        Me.tablesearchRules = CType(MyBase.Tables("searchRules"),searchRulesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablesearchRules) Is Nothing) Then
                Me.tablesearchRules.InitVars
            End If
        End If
        Me.tabletags = CType(MyBase.Tables("tags"),tagsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletags) Is Nothing) Then
                Me.tabletags.InitVars
            End If
        End If
        Me.tablefeedGroupMembers = CType(MyBase.Tables("feedGroupMembers"),feedGroupMembersDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedGroupMembers) Is Nothing) Then
                Me.tablefeedGroupMembers.InitVars
            End If
        End If
        Me.tableungroupedFeeds = CType(MyBase.Tables("ungroupedFeeds"),ungroupedFeedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableungroupedFeeds) Is Nothing) Then
                Me.tableungroupedFeeds.InitVars
            End If
        End If
        Me.tablefeedGroupSearchMembers = CType(MyBase.Tables("feedGroupSearchMembers"),feedGroupSearchMembersDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedGroupSearchMembers) Is Nothing) Then
                Me.tablefeedGroupSearchMembers.InitVars
            End If
        End If
        Me.tableungroupedSearches = CType(MyBase.Tables("ungroupedSearches"),ungroupedSearchesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableungroupedSearches) Is Nothing) Then
                Me.tableungroupedSearches.InitVars
            End If
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub InitClass()
        Me.DataSetName = "dsHappyFish"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsHappyFish.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableapplicationSettings = New applicationSettingsDataTable()
        MyBase.Tables.Add(Me.tableapplicationSettings)
        Me.tabledevices = New devicesDataTable()
        MyBase.Tables.Add(Me.tabledevices)
        Me.tablefeedCategories = New feedCategoriesDataTable()
        MyBase.Tables.Add(Me.tablefeedCategories)
        Me.tablefeedGroupMembership = New feedGroupMembershipDataTable()
        MyBase.Tables.Add(Me.tablefeedGroupMembership)
        Me.tablefeedGroups = New feedGroupsDataTable()
        MyBase.Tables.Add(Me.tablefeedGroups)
        Me.tablefeeds = New feedsDataTable()
        MyBase.Tables.Add(Me.tablefeeds)
        Me.tablefeedSynchronizations = New feedSynchronizationsDataTable()
        MyBase.Tables.Add(Me.tablefeedSynchronizations)
        Me.tablefeedTags = New feedTagsDataTable()
        MyBase.Tables.Add(Me.tablefeedTags)
        Me.tableitemCategories = New itemCategoriesDataTable()
        MyBase.Tables.Add(Me.tableitemCategories)
        Me.tableitems = New itemsDataTable()
        MyBase.Tables.Add(Me.tableitems)
        Me.tableitemSynchronizations = New itemSynchronizationsDataTable()
        MyBase.Tables.Add(Me.tableitemSynchronizations)
        Me.tableitemTags = New itemTagsDataTable()
        MyBase.Tables.Add(Me.tableitemTags)
        Me.tablesearches = New searchesDataTable()
        MyBase.Tables.Add(Me.tablesearches)
        Me.tablesearchRules = New searchRulesDataTable()
        MyBase.Tables.Add(Me.tablesearchRules)
        Me.tabletags = New tagsDataTable()
        MyBase.Tables.Add(Me.tabletags)
        Me.tablefeedGroupMembers = New feedGroupMembersDataTable()
        MyBase.Tables.Add(Me.tablefeedGroupMembers)
        Me.tableungroupedFeeds = New ungroupedFeedsDataTable()
        MyBase.Tables.Add(Me.tableungroupedFeeds)
        Me.tablefeedGroupSearchMembers = New feedGroupSearchMembersDataTable()
        MyBase.Tables.Add(Me.tablefeedGroupSearchMembers)
        Me.tableungroupedSearches = New ungroupedSearchesDataTable()
        MyBase.Tables.Add(Me.tableungroupedSearches)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeapplicationSettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializedevices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedGroupMembership() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedGroups() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeeds() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedSynchronizations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedTags() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeitemCategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeitems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeitemSynchronizations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeitemTags() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializesearches() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializesearchRules() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializetags() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedGroupMembers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeungroupedFeeds() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializefeedGroupSearchMembers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Function ShouldSerializeungroupedSearches() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
End Class
