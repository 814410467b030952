' Defines strongly typed DataTable classes nested in the dsHappyFish DataSet: the schema provider
' for the feed group membership table, the full feedgroups table, and the opening members of the
' feeds table. Each table builds its columns when constructed (BeginInit, InitClass, EndInit) and
' keeps DataColumn references in private fields, which InitVars rebinds by name after Clone or
' deserialization. The tables expose typed rows, add, find and remove helpers, and typed events
' raised after the base DataTable events. The shared GetTypedTableSchema methods describe a table
' to XML serialization by adding the whole dataset schema to the set and returning a wrapper type
' that points at it.
Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedgroupmembershipDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Builds the XML schema type for this table. It adds the complete dataset schema to xs,
        ''' then returns a complex type holding a sequence of any XSD-namespace content (zero to
        ''' unbounded) followed by one required diffgram element, both laxly validated, plus two
        ''' fixed attributes that carry the dataset namespace and the table type name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            ' A new dsHappyFish is created only to read its schema and namespace; none of its data
            ' is used.
            Dim ds As dsHappyFish = New dsHappyFish
            ' Adding the dataset schema to the caller's set lets the table's element types resolve
            ' against it when the returned type is processed.
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            ' XmlSchemaAny occurrence bounds are Decimal, so zero here and Decimal.MaxValue below
            ' mean optional and unbounded.
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates the content only where a matching schema is known and skips
            ' it otherwise.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 makes exactly one diffgram element
            ' required after the schema content.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            ' The fixed value ties the namespace attribute to whatever namespace the dataset
            ' declares, so changing the dataset namespace changes this schema as well.
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' This string has to match the table class name; renaming the class without updating
            ' it leaves the schema naming a type that does not exist.
            attribute2.FixedValue = "feedgroupmembershipDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    ''' <summary>
    ''' Typed table named feedgroups with four columns: a Long feedgroupid that serves as the
    ''' unique, non-null primary key, a string groupname, and Long forecolor and backcolor values.
    ''' </summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class feedgroupsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached column references read by the typed column properties. InitClass fills them on
        ''' normal construction and InitVars fills them after Clone or deserialization; the
        ''' constructor taking an existing table sets neither, so they stay Nothing there.
        ''' </summary>
        Private columnfeedgroupid As Global.System.Data.DataColumn
        
        Private columngroupname As Global.System.Data.DataColumn
        
        Private columnforecolor As Global.System.Data.DataColumn
        
        Private columnbackcolor As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "feedgroups"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their ToString form, which is the culture name.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            ' Prefix and MinimumCapacity are copied without any comparison to the DataSet.
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column, which is Nothing if no column named feedgroupid was found
        ''' when the fields were last bound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedgroupidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedgroupid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property groupnameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngroupname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property forecolorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnforecolor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property backcolorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnbackcolor
            End Get
        End Property
        
        ''' <summary>
        ''' Mirrors Rows.Count; Browsable(false) keeps it out of design-time property lists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Default property, so table(i) returns a typed row; an out-of-range index throws from
        ''' Rows, and the cast holds because NewRowFromBuilder creates every row as feedgroupsRow.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As feedgroupsRow
            Get
                Return CType(Me.Rows(index),feedgroupsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised by the On* overrides below, after the base class has
        ''' raised its untyped RowChanging, RowChanged, RowDeleting and RowDeleted events.
        ''' </summary>
        Public Event feedgroupsRowChanging As feedgroupsRowChangeEventHandler
        
        Public Event feedgroupsRowChanged As feedgroupsRowChangeEventHandler
        
        Public Event feedgroupsRowDeleting As feedgroupsRowChangeEventHandler
        
        Public Event feedgroupsRowDeleted As feedgroupsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddfeedgroupsRow(ByVal row As feedgroupsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddfeedgroupsRow(ByVal feedgroupid As Long, ByVal groupname As String, ByVal forecolor As Long, ByVal backcolor As Long) As feedgroupsRow
            Dim rowfeedgroupsRow As feedgroupsRow = CType(Me.NewRow,feedgroupsRow)
            Dim columnValuesArray() As Object = New Object() {feedgroupid, groupname, forecolor, backcolor}
            ' ItemArray assigns every column at once in column order, converting each value to its
            ' column's type.
            rowfeedgroupsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowfeedgroupsRow)
            Return rowfeedgroupsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByfeedgroupid(ByVal feedgroupid As Long) As feedgroupsRow
            Return CType(Me.Rows.Find(New Object() {feedgroupid}),feedgroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As feedgroupsDataTable = CType(MyBase.Clone,feedgroupsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New feedgroupsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfeedgroupid = MyBase.Columns("feedgroupid")
            Me.columngroupname = MyBase.Columns("groupname")
            Me.columnforecolor = MyBase.Columns("forecolor")
            Me.columnbackcolor = MyBase.Columns("backcolor")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfeedgroupid = New Global.System.Data.DataColumn("feedgroupid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedgroupid)
            Me.columngroupname = New Global.System.Data.DataColumn("groupname", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngroupname)
            Me.columnforecolor = New Global.System.Data.DataColumn("forecolor", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnforecolor)
            Me.columnbackcolor = New Global.System.Data.DataColumn("backcolor", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbackcolor)
            ' The last argument, True, makes this unique constraint the table's primary key, which
            ' is what FindByfeedgroupid and Rows.Find depend on.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfeedgroupid}, true))
            ' Null ids and duplicates are rejected, repeating on the column itself what the
            ' primary key constraint already requires.
            Me.columnfeedgroupid.AllowDBNull = false
            Me.columnfeedgroupid.Unique = true
            ' Assigning a groupname longer than 2048 characters throws an ArgumentException.
            Me.columngroupname.MaxLength = 2048
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewfeedgroupsRow() As feedgroupsRow
            Return CType(Me.NewRow,feedgroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New feedgroupsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(feedgroupsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent feedgroupsRowChanged(Me, New feedgroupsRowChangeEvent(CType(e.Row,feedgroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Raised before the change is committed; an exception from a handler propagates out of
            ' the edit in progress.
            MyBase.OnRowChanging(e)
            RaiseEvent feedgroupsRowChanging(Me, New feedgroupsRowChangeEvent(CType(e.Row,feedgroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent feedgroupsRowDeleted(Me, New feedgroupsRowChangeEvent(CType(e.Row,feedgroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            ' Deleting fires while the row still holds its current values, and Deleted fires after
            ' the row is marked deleted.
            MyBase.OnRowDeleting(e)
            RaiseEvent feedgroupsRowDeleting(Me, New feedgroupsRowChangeEvent(CType(e.Row,feedgroupsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovefeedgroupsRow(ByVal row As feedgroupsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Same construction as the membership table's schema method; only the fixed tableTypeName
        ''' value differs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsHappyFish = New dsHappyFish
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            ' Must stay equal to this class's name for the schema to name the right table type.
            attribute2.FixedValue = "feedgroupsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class feedsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' Cached references to the feeds columns, one per column, read by the typed column
        ''' properties below and set when the columns are built or rebound by name.
        ''' </summary>
        Private columnfeedid As Global.System.Data.DataColumn
        
        Private columnfeedURL As Global.System.Data.DataColumn
        
        Private columndateAdded As Global.System.Data.DataColumn
        
        Private columnlocalDirectory As Global.System.Data.DataColumn
        
        Private columnscheduleType As Global.System.Data.DataColumn
        
        Private columnskipDownload As Global.System.Data.DataColumn
        
        Private columntitle As Global.System.Data.DataColumn
        
        Private columnlink As Global.System.Data.DataColumn
        
        Private columndescription As Global.System.Data.DataColumn
        
        Private columnlanguage As Global.System.Data.DataColumn
        
        Private columncopyright As Global.System.Data.DataColumn
        
        Private columnmanagingEditor As Global.System.Data.DataColumn
        
        Private columnwebMaster As Global.System.Data.DataColumn
        
        Private columnpubdate As Global.System.Data.DataColumn
        
        Private columnlastbuilddate As Global.System.Data.DataColumn
        
        Private columnttl As Global.System.Data.DataColumn
        
        Private columnrating As Global.System.Data.DataColumn
        
        Private columnskiphours As Global.System.Data.DataColumn
        
        Private columnskipdays As Global.System.Data.DataColumn
        
        Private columnautodeletetype As Global.System.Data.DataColumn
        
        Private columnautodeleteintervalcount As Global.System.Data.DataColumn
        
        Private columnautodeleteinterval As Global.System.Data.DataColumn
        
        Private columnkeepcount As Global.System.Data.DataColumn
        
        Private columnretainenclosures As Global.System.Data.DataColumn
        
        Private columnlastpruned As Global.System.Data.DataColumn
        
        Private columnchangegenre As Global.System.Data.DataColumn
        
        Private columngenre As Global.System.Data.DataColumn
        
        Private columnrenamefilestomatchitemtitle As Global.System.Data.DataColumn
        
        Private columnchecklast As Global.System.Data.DataColumn
        
        Private columnchecknext As Global.System.Data.DataColumn
        
        Private columncheckintervalunit As Global.System.Data.DataColumn
        
        Private columncheckintervalcount As Global.System.Data.DataColumn
        
        Private columncheckstarttime As Global.System.Data.DataColumn
        
        Private columndownloadcount As Global.System.Data.DataColumn
        
        Private columnimageurl As Global.System.Data.DataColumn
        
        Private columnimagetitle As Global.System.Data.DataColumn
        
        Private columnimagelink As Global.System.Data.DataColumn
        
        Private columnimagewidth As Global.System.Data.DataColumn
        
        Private columnimageheight As Global.System.Data.DataColumn
        
        Private columnimagedescription As Global.System.Data.DataColumn
        
        ''' <summary>
        ''' Sets the table name to feeds and runs InitClass between BeginInit and EndInit, so the
        ''' columns are created while the table is in its initializing state.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "feeds"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column; like every column property here it is Nothing until the
        ''' fields have been bound.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedURLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dateAddedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndateAdded
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property localDirectoryColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlocalDirectory
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property scheduleTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnscheduleType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property skipDownloadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnskipDownload
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columntitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property linkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property descriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property languageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlanguage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property copyrightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncopyright
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property managingEditorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnmanagingEditor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property webMasterColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnwebMaster
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property pubdateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnpubdate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lastbuilddateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlastbuilddate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ttlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnttl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ratingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrating
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property skiphoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnskiphours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property skipdaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnskipdays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeletetypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeletetype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeleteintervalcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeleteintervalcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeleteintervalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeleteinterval
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keepcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeepcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property retainenclosuresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnretainenclosures
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lastprunedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlastpruned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changegenreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangegenre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property genreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columngenre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property renamefilestomatchitemtitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrenamefilestomatchitemtitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checklastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchecklast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checknextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchecknext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkintervalunitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckintervalunit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkintervalcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckintervalcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkstarttimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckstarttime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property downloadcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndownloadcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imageurlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimageurl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagetitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagetitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagelinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagelink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagewidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagewidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imageheightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimageheight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagedescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagedescription
            End Get
        End Property
        
        ''' <summary>
        ''' Same as Rows.Count, and hidden from design-time property lists.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' Typed indexer over Rows; an out-of-range index throws from Rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As feedsRow
            Get
                Return CType(Me.Rows(index),feedsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' Typed counterparts of the base row events, carrying feedsRow instances.
        ''' </summary>
        Public Event feedsRowChanging As feedsRowChangeEventHandler
        
        Public Event feedsRowChanged As feedsRowChangeEventHandler
        
        Public Event feedsRowDeleting As feedsRowChangeEventHandler
        
        Public Event feedsRowDeleted As feedsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddfeedsRow(ByVal row As feedsRow)
            Me.Rows.Add(row)
        End Sub
        
    End Class
    
End Class
