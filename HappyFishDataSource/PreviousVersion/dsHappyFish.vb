' Holds the application's settings, devices, feeds, feed groups, categories, items and
' synchronization records in memory as a strongly typed DataSet of twelve named tables, each
' reachable through its own property. Every typed table is stored twice, once in the base Tables
' collection and once in a private field, and InitVars keeps the fields in step by looking each
' table up by name. The fields must be re-read after any operation that rebuilds or replaces
' tables: deserialization, reading XML, cloning and removing a table or relation. New tables are
' created in InitClass, while the serialization constructor and ReadXmlSerializable rebuild them
' from a schema and then merge in the structure and rows. The nested applicationsettingsDataTable
' shows how each table exposes its columns through read-only accessors backed by private
' DataColumn fields.
Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsHappyFish"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Typed handle on the table named "applicationsettings" in the base Tables collection. It is
    ''' set by InitClass on normal construction and re-read by InitVars, so it becomes Nothing if a
    ''' loaded schema lacks that table or the table is removed.
    ''' </summary>
    Private tableapplicationsettings As applicationsettingsDataTable
    
    Private tabledevices As devicesDataTable
    
    Private tablefeedcategories As feedcategoriesDataTable
    
    Private tablefeedgroupmembership As feedgroupmembershipDataTable
    
    Private tablefeedgroups As feedgroupsDataTable
    
    Private tablefeeds As feedsDataTable
    
    Private tablefeedsynchronizations As feedsynchronizationsDataTable
    
    Private tableitemcategories As itemcategoriesDataTable
    
    Private tableitems As itemsDataTable
    
    Private tableitemsynchronizations As itemsynchronizationsDataTable
    
    Private tableungroupedfeeds As ungroupedfeedsDataTable
    
    ''' <summary>
    ''' Like the eleven fields above it, this is a cached reference rather than an owner: the base
    ''' Tables collection holds the table, and this field is only trustworthy right after InitClass
    ''' or InitVars has run.
    ''' </summary>
    Private tablefeedgroupmembers As feedgroupmembersDataTable
    
    ''' <summary>
    ''' Backing store for the overridden SchemaSerializationMode property. The base class does not
    ''' keep the value here, so Clone copies it explicitly, and InitClass sets it again on every
    ''' normal construction.
    ''' </summary>
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        ' One handler serves both collections, so removing either a table or a relation triggers a
        ' full rebinding of the typed fields.
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        ' In binary format the tables come back through their own serialization constructors,
        ' which (as applicationsettingsDataTable's does) call InitVars on themselves. That is why
        ' only the dataset-level fields are rebound here, with initTable set to False, instead of
        ' running every table's InitVars a second time.
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            ' Returning here skips both the XML schema parsing and GetSerializationData, because
            ' the binary payload has already restored structure and rows through the base
            ' constructor.
            Return
        End If
        ' The schema travels as a single string under the "XmlSchema" key, and both branches below
        ' parse it through a StringReader.
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        ' With the schema included, the schema string is read into a plain scratch DataSet first.
        ' Each table found there by its known name is wrapped in the matching typed class through
        ' the Friend constructor, which copies only table-level settings. A name missing from the
        ' schema is skipped, so its typed field ends up Nothing after InitVars.
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
            If (Not (ds.Tables("applicationsettings")) Is Nothing) Then
                MyBase.Tables.Add(New applicationsettingsDataTable(ds.Tables("applicationsettings")))
            End If
            If (Not (ds.Tables("devices")) Is Nothing) Then
                MyBase.Tables.Add(New devicesDataTable(ds.Tables("devices")))
            End If
            If (Not (ds.Tables("feedcategories")) Is Nothing) Then
                MyBase.Tables.Add(New feedcategoriesDataTable(ds.Tables("feedcategories")))
            End If
            If (Not (ds.Tables("feedgroupmembership")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupmembershipDataTable(ds.Tables("feedgroupmembership")))
            End If
            If (Not (ds.Tables("feedgroups")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupsDataTable(ds.Tables("feedgroups")))
            End If
            If (Not (ds.Tables("feeds")) Is Nothing) Then
                MyBase.Tables.Add(New feedsDataTable(ds.Tables("feeds")))
            End If
            If (Not (ds.Tables("feedsynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New feedsynchronizationsDataTable(ds.Tables("feedsynchronizations")))
            End If
            If (Not (ds.Tables("itemcategories")) Is Nothing) Then
                MyBase.Tables.Add(New itemcategoriesDataTable(ds.Tables("itemcategories")))
            End If
            If (Not (ds.Tables("items")) Is Nothing) Then
                MyBase.Tables.Add(New itemsDataTable(ds.Tables("items")))
            End If
            If (Not (ds.Tables("itemsynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New itemsynchronizationsDataTable(ds.Tables("itemsynchronizations")))
            End If
            If (Not (ds.Tables("ungroupedfeeds")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedfeedsDataTable(ds.Tables("ungroupedfeeds")))
            End If
            If (Not (ds.Tables("feedgroupmembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupmembersDataTable(ds.Tables("feedgroupmembers")))
            End If
            ' Dataset-level settings are copied before the Merge so that the merged tables and
            ' constraints are checked under the incoming locale, case sensitivity and
            ' EnforceConstraints value.
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' The typed tables added above have no columns yet. Merging with
            ' MissingSchemaAction.Add brings in the columns and constraints of the scratch
            ' DataSet, and preserveChanges set to False lets incoming values replace existing
            ' ones.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            ' InitVars() passes True, so each table's own InitVars also runs once its columns
            ' exist after the Merge.
            Me.InitVars
        Else
            ' Without an included schema, the transmitted schema is read straight into this
            ' instance on top of whatever the base constructor left.
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        ' Rows are restored only now, because they need the columns that the schema step has just
        ' created.
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    ''' <summary>
    ''' Each table property simply returns its cached field, so it returns Nothing whenever InitVars
    ''' found no table of that name. Browsable(False) keeps it out of property grids, while Content
    ''' visibility lets a designer serialize the table's contents instead of the reference.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property applicationsettings() As applicationsettingsDataTable
        Get
            Return Me.tableapplicationsettings
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property devices() As devicesDataTable
        Get
            Return Me.tabledevices
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedcategories() As feedcategoriesDataTable
        Get
            Return Me.tablefeedcategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedgroupmembership() As feedgroupmembershipDataTable
        Get
            Return Me.tablefeedgroupmembership
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedgroups() As feedgroupsDataTable
        Get
            Return Me.tablefeedgroups
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feeds() As feedsDataTable
        Get
            Return Me.tablefeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedsynchronizations() As feedsynchronizationsDataTable
        Get
            Return Me.tablefeedsynchronizations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property itemcategories() As itemcategoriesDataTable
        Get
            Return Me.tableitemcategories
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property items() As itemsDataTable
        Get
            Return Me.tableitems
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property itemsynchronizations() As itemsynchronizationsDataTable
        Get
            Return Me.tableitemsynchronizations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property ungroupedfeeds() As ungroupedfeedsDataTable
        Get
            Return Me.tableungroupedfeeds
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property feedgroupmembers() As feedgroupmembersDataTable
        Get
            Return Me.tablefeedgroupmembers
        End Get
    End Property
    
    ''' <summary>
    ''' The override stores the mode in this class's own field instead of the base class, which is
    ''' why Clone and InitClass both set it explicitly.
    ''' </summary>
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
    
    ''' <summary>
    ''' Shadows only to attach Hidden designer visibility; the collection returned is the base one,
    ''' and it is the same collection that InitVars reads by name.
    ''' </summary>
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
    
    ''' <summary>
    ''' Rebuilds the same twelve tables as the public constructor but attaches no SchemaChanged
    ''' handlers, so removals made afterwards on an instance set up this way do not refresh the
    ''' typed fields by themselves.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    ''' <summary>
    ''' The base Clone copies structure but not this class's private fields. InitVars re-reads every
    ''' typed field from the clone's own Tables so that the clone's properties point at the clone's
    ''' tables. The serialization mode is copied because it lives only in the field declared above.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsHappyFish = CType(MyBase.Clone,dsHappyFish)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    ''' <summary>
    ''' Together with ShouldSerializeRelations, this tells designers not to persist the Tables and
    ''' Relations collections, since InitClass recreates the tables on every construction.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Reached when the DataSet is read through XML serialization. The mode is decided from the
    ''' reader itself, and the IncludeSchema branch mirrors the serialization constructor, except
    ''' that ReadXml loads both schema and rows into the scratch DataSet, so the Merge below carries
    ''' the data as well.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            ' Reset first removes the twelve tables created by InitClass. Without it, adding a
            ' typed table whose name and namespace match an existing one would make
            ' DataTableCollection.Add throw a DuplicateNameException.
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("applicationsettings")) Is Nothing) Then
                MyBase.Tables.Add(New applicationsettingsDataTable(ds.Tables("applicationsettings")))
            End If
            If (Not (ds.Tables("devices")) Is Nothing) Then
                MyBase.Tables.Add(New devicesDataTable(ds.Tables("devices")))
            End If
            If (Not (ds.Tables("feedcategories")) Is Nothing) Then
                MyBase.Tables.Add(New feedcategoriesDataTable(ds.Tables("feedcategories")))
            End If
            If (Not (ds.Tables("feedgroupmembership")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupmembershipDataTable(ds.Tables("feedgroupmembership")))
            End If
            If (Not (ds.Tables("feedgroups")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupsDataTable(ds.Tables("feedgroups")))
            End If
            If (Not (ds.Tables("feeds")) Is Nothing) Then
                MyBase.Tables.Add(New feedsDataTable(ds.Tables("feeds")))
            End If
            If (Not (ds.Tables("feedsynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New feedsynchronizationsDataTable(ds.Tables("feedsynchronizations")))
            End If
            If (Not (ds.Tables("itemcategories")) Is Nothing) Then
                MyBase.Tables.Add(New itemcategoriesDataTable(ds.Tables("itemcategories")))
            End If
            If (Not (ds.Tables("items")) Is Nothing) Then
                MyBase.Tables.Add(New itemsDataTable(ds.Tables("items")))
            End If
            If (Not (ds.Tables("itemsynchronizations")) Is Nothing) Then
                MyBase.Tables.Add(New itemsynchronizationsDataTable(ds.Tables("itemsynchronizations")))
            End If
            If (Not (ds.Tables("ungroupedfeeds")) Is Nothing) Then
                MyBase.Tables.Add(New ungroupedfeedsDataTable(ds.Tables("ungroupedfeeds")))
            End If
            If (Not (ds.Tables("feedgroupmembers")) Is Nothing) Then
                MyBase.Tables.Add(New feedgroupmembersDataTable(ds.Tables("feedgroupmembers")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            ' Because the scratch DataSet holds rows here, this Merge copies data as well as
            ' columns, and preserveChanges set to False lets the incoming values win.
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            ' Without an included schema, the XML is read straight into the existing tables, and
            ' InitVars then rebinds the fields in case reading changed the collection.
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Produces the schema that GetTypedDataSetSchema hands to XML serialization. It writes this
    ''' DataSet's schema into memory and parses it back as an XmlSchema object.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        ' The writer leaves the stream positioned at its end, so it must be rewound to 0;
        ' otherwise the reader would see no content and XmlSchema.Read would fail.
        stream.Position = 0
        ' A Nothing validation handler means that schema errors raise an exception instead of
        ' being reported through a callback.
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    ''' <summary>
    ''' Full rebinding: the typed fields plus each table's own column fields. It is used everywhere
    ''' except the binary deserialization path.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    ''' <summary>
    ''' For each of the twelve names, the table is looked up in the base collection and cast to its
    ''' typed class. A missing name yields Nothing, which the null checks tolerate. A table that
    ''' exists under that name but is a plain DataTable makes the cast throw InvalidCastException.
    ''' For example, after Tables.Remove("devices"), tabledevices becomes Nothing and the devices
    ''' property then returns Nothing.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tableapplicationsettings = CType(MyBase.Tables("applicationsettings"),applicationsettingsDataTable)
        ' initTable set to False skips only the per-table InitVars calls; the dataset-level fields
        ' are still reassigned in every case.
        If (initTable = true) Then
            If (Not (Me.tableapplicationsettings) Is Nothing) Then
                Me.tableapplicationsettings.InitVars
            End If
        End If
        Me.tabledevices = CType(MyBase.Tables("devices"),devicesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabledevices) Is Nothing) Then
                Me.tabledevices.InitVars
            End If
        End If
        Me.tablefeedcategories = CType(MyBase.Tables("feedcategories"),feedcategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedcategories) Is Nothing) Then
                Me.tablefeedcategories.InitVars
            End If
        End If
        Me.tablefeedgroupmembership = CType(MyBase.Tables("feedgroupmembership"),feedgroupmembershipDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedgroupmembership) Is Nothing) Then
                Me.tablefeedgroupmembership.InitVars
            End If
        End If
        Me.tablefeedgroups = CType(MyBase.Tables("feedgroups"),feedgroupsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedgroups) Is Nothing) Then
                Me.tablefeedgroups.InitVars
            End If
        End If
        Me.tablefeeds = CType(MyBase.Tables("feeds"),feedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeeds) Is Nothing) Then
                Me.tablefeeds.InitVars
            End If
        End If
        Me.tablefeedsynchronizations = CType(MyBase.Tables("feedsynchronizations"),feedsynchronizationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedsynchronizations) Is Nothing) Then
                Me.tablefeedsynchronizations.InitVars
            End If
        End If
        Me.tableitemcategories = CType(MyBase.Tables("itemcategories"),itemcategoriesDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitemcategories) Is Nothing) Then
                Me.tableitemcategories.InitVars
            End If
        End If
        Me.tableitems = CType(MyBase.Tables("items"),itemsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitems) Is Nothing) Then
                Me.tableitems.InitVars
            End If
        End If
        Me.tableitemsynchronizations = CType(MyBase.Tables("itemsynchronizations"),itemsynchronizationsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableitemsynchronizations) Is Nothing) Then
                Me.tableitemsynchronizations.InitVars
            End If
        End If
        Me.tableungroupedfeeds = CType(MyBase.Tables("ungroupedfeeds"),ungroupedfeedsDataTable)
        If (initTable = true) Then
            If (Not (Me.tableungroupedfeeds) Is Nothing) Then
                Me.tableungroupedfeeds.InitVars
            End If
        End If
        ' Like every block above it, this reassigns the field even when the table is absent, so a
        ' stale reference never survives a call.
        Me.tablefeedgroupmembers = CType(MyBase.Tables("feedgroupmembers"),feedgroupmembersDataTable)
        If (initTable = true) Then
            If (Not (Me.tablefeedgroupmembers) Is Nothing) Then
                Me.tablefeedgroupmembers.InitVars
            End If
        End If
    End Sub
    
    ''' <summary>
    ''' Used only by the two constructors-to-be paths (the public constructor and
    ''' InitializeDerivedDataSet), each of which wraps it in BeginInit and EndInit. The tables are
    ''' added in a fixed order, so their index positions in Tables run from 0 for
    ''' applicationsettings to 11 for feedgroupmembers. No relations are created here.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsHappyFish"
        Me.Prefix = ""
        ' This namespace qualifies the dataset's XML, and GetTypedDataSetSchema copies it into the
        ' wildcard element it returns, so changing it changes what XML serialization accepts.
        Me.Namespace = "http://tempuri.org/dsHappyFish.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tableapplicationsettings = New applicationsettingsDataTable()
        MyBase.Tables.Add(Me.tableapplicationsettings)
        Me.tabledevices = New devicesDataTable()
        MyBase.Tables.Add(Me.tabledevices)
        Me.tablefeedcategories = New feedcategoriesDataTable()
        MyBase.Tables.Add(Me.tablefeedcategories)
        Me.tablefeedgroupmembership = New feedgroupmembershipDataTable()
        MyBase.Tables.Add(Me.tablefeedgroupmembership)
        Me.tablefeedgroups = New feedgroupsDataTable()
        MyBase.Tables.Add(Me.tablefeedgroups)
        Me.tablefeeds = New feedsDataTable()
        MyBase.Tables.Add(Me.tablefeeds)
        Me.tablefeedsynchronizations = New feedsynchronizationsDataTable()
        MyBase.Tables.Add(Me.tablefeedsynchronizations)
        Me.tableitemcategories = New itemcategoriesDataTable()
        MyBase.Tables.Add(Me.tableitemcategories)
        Me.tableitems = New itemsDataTable()
        MyBase.Tables.Add(Me.tableitems)
        Me.tableitemsynchronizations = New itemsynchronizationsDataTable()
        MyBase.Tables.Add(Me.tableitemsynchronizations)
        Me.tableungroupedfeeds = New ungroupedfeedsDataTable()
        MyBase.Tables.Add(Me.tableungroupedfeeds)
        Me.tablefeedgroupmembers = New feedgroupmembersDataTable()
        MyBase.Tables.Add(Me.tablefeedgroupmembers)
    End Sub
    
    ''' <summary>
    ''' Each private ShouldSerialize method returning False follows the ComponentModel naming
    ''' convention that designers find by reflection, so none of the twelve table properties is
    ''' written out as designer code.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeapplicationsettings() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializedevices() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeedcategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeedgroupmembership() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeedgroups() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeeds() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeedsynchronizations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeitemcategories() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeitems() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeitemsynchronizations() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializeungroupedfeeds() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializefeedgroupmembers() As Boolean
        Return false
    End Function
    
    ''' <summary>
    ''' Only removals trigger a rebind. Adding a table back, for example a new feedsDataTable named
    ''' "feeds" after the old one was removed, leaves tablefeeds as Nothing until InitVars runs
    ''' again by some other route.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    ''' <summary>
    ''' Named in the class's XmlSchemaProvider attribute. It builds a throwaway instance on each
    ''' call, adds that instance's full schema to the set, and returns a complex type whose content
    ''' is a single wildcard element limited to the dataset's namespace.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsHappyFish = New dsHappyFish()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        ' Adding the schema to the caller's set is what makes the wildcard's namespace resolvable.
        ' The returned type itself carries no element definitions.
        xs.Add(ds.GetSchemaSerializable)
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class applicationsettingsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The column fields of this table, one per setting, are private and are read only through
        ''' the matching Column properties below; until the table has been bound, they and the
        ''' properties return Nothing.
        ''' </summary>
        Private columnappSettingID As Global.System.Data.DataColumn
        
        Private columninstallationID As Global.System.Data.DataColumn
        
        Private columntimerOn As Global.System.Data.DataColumn
        
        Private columnsuppressAutoFamiliarize As Global.System.Data.DataColumn
        
        Private columnsyncIfNewMaterial As Global.System.Data.DataColumn
        
        Private columnshowUnreadOnly As Global.System.Data.DataColumn
        
        Private columnshowItemType As Global.System.Data.DataColumn
        
        Private columnoperatingMode As Global.System.Data.DataColumn
        
        Private columndownloadMode As Global.System.Data.DataColumn
        
        Private columndefaultSavePath As Global.System.Data.DataColumn
        
        Private columnmakeSubDirs As Global.System.Data.DataColumn
        
        Private columndevicePollAtStartup As Global.System.Data.DataColumn
        
        Private columnlocationX As Global.System.Data.DataColumn
        
        Private columnlocationY As Global.System.Data.DataColumn
        
        Private columnwinWidth As Global.System.Data.DataColumn
        
        Private columnwinHeight As Global.System.Data.DataColumn
        
        Private columnsuppressFeedCheckResult As Global.System.Data.DataColumn
        
        Private columnplaynotificationsound As Global.System.Data.DataColumn
        
        Private columndownloadTimeout As Global.System.Data.DataColumn
        
        Private columnresumeDownloads As Global.System.Data.DataColumn
        
        Private columnmaxSimultaneousDownloads As Global.System.Data.DataColumn
        
        Private columncheckIntervalUnit As Global.System.Data.DataColumn
        
        Private columncheckIntervalCount As Global.System.Data.DataColumn
        
        Private columncheckStartTime As Global.System.Data.DataColumn
        
        Private columnbrowserHomePageOption As Global.System.Data.DataColumn
        
        Private columncustomHomePage As Global.System.Data.DataColumn
        
        Private columnshowFeedDetails As Global.System.Data.DataColumn
        
        Private columnshowItemDetails As Global.System.Data.DataColumn
        
        Private columndefaultSyncItemCount As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            ' The name is set before InitClass because the dataset's InitVars finds this table
            ' only by the exact name "applicationsettings".
            Me.TableName = "applicationsettings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Used only while rebuilding from a schema. It copies table-level settings but no columns
        ''' or rows, which arrive later through the dataset's Merge. The source table must belong to
        ''' a DataSet, since its DataSet is read for each comparison; a standalone table would raise
        ''' a NullReferenceException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' Case sensitivity, locale and namespace are copied only when they differ from the
            ' source DataSet's, so that in the usual case this table keeps inheriting them from
            ' the dataset it is added to.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names, so two culture objects naming the same
            ' culture count as equal and the locale is left to inherit.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity have no inherited counterpart, so they are copied
            ' unconditionally.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor restores columns and rows from the serialized data, and InitVars
        ''' then rebinds this table's column fields. That is why the dataset's binary path does not
        ''' repeat the per-table InitVars.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Every Column accessor in this table returns its field as is, with no lookup, so the
        ''' result reflects the last binding rather than the current Columns collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property appSettingIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnappSettingID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property installationIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columninstallationID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property timerOnColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntimerOn
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suppressAutoFamiliarizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuppressAutoFamiliarize
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syncIfNewMaterialColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyncIfNewMaterial
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showUnreadOnlyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowUnreadOnly
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showItemTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowItemType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property operatingModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnoperatingMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property downloadModeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndownloadMode
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property defaultSavePathColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndefaultSavePath
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property makeSubDirsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmakeSubDirs
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicePollAtStartupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicePollAtStartup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property locationXColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlocationX
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property locationYColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlocationY
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property winWidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwinWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property winHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwinHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property suppressFeedCheckResultColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsuppressFeedCheckResult
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property playnotificationsoundColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnplaynotificationsound
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property downloadTimeoutColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndownloadTimeout
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property resumeDownloadsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnresumeDownloads
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property maxSimultaneousDownloadsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmaxSimultaneousDownloads
            End Get
        End Property
        
        ''' <summary>
        ''' The interval unit and count are kept as two separate columns, so code that schedules
        ''' checks reads both through their own accessors.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkIntervalUnitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckIntervalUnit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkIntervalCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckIntervalCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkStartTimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckStartTime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property browserHomePageOptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbrowserHomePageOption
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property customHomePageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncustomHomePage
            End Get
        End Property
        
        ''' <summary>
        ''' Like the accessors before it, this returns the DataColumn object rather than a value.
        ''' Row values are read through that column on a row of this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showFeedDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowFeedDetails
            End Get
        End Property
        
    End Class
    
End Class
