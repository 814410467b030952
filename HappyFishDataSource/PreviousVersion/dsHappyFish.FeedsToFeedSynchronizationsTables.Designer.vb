Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddfeedsRow(ByVal feedid As Long, ByVal feedURL As String, ByVal dateAdded As Date, ByVal localDirectory As String, ByVal scheduleType As Long, ByVal skipDownload As Long, ByVal title As String, ByVal link As String, ByVal description As String, ByVal language As String, ByVal copyright As String, ByVal managingEditor As String, ByVal webMaster As String, ByVal pubdate As String, ByVal lastbuilddate As String, ByVal ttl As String, ByVal rating As String, ByVal skiphours As String, ByVal skipdays As String, ByVal autodeletetype As Long, ByVal autodeleteintervalcount As Long, ByVal autodeleteinterval As Long, ByVal keepcount As Long, ByVal retainenclosures As Long, ByVal lastpruned As Date, ByVal changegenre As Long, ByVal genre As String, ByVal renamefilestomatchitemtitle As Long, ByVal checklast As Date, ByVal checknext As Date, ByVal checkintervalunit As Long, ByVal checkintervalcount As Long, ByVal checkstarttime As Long, ByVal downloadcount As Long, ByVal imageurl As String, ByVal imagetitle As String, ByVal imagelink As String, ByVal imagewidth As Long, ByVal imageheight As Long, ByVal imagedescription As String) As feedsRow
            Dim rowfeedsRow As feedsRow = CType(Me.NewRow,feedsRow)
            Dim columnValuesArray() As Object = New Object() {feedid, feedURL, dateAdded, localDirectory, scheduleType, skipDownload, title, link, description, language, copyright, managingEditor, webMaster, pubdate, lastbuilddate, ttl, rating, skiphours, skipdays, autodeletetype, autodeleteintervalcount, autodeleteinterval, keepcount, retainenclosures, lastpruned, changegenre, genre, renamefilestomatchitemtitle, checklast, checknext, checkintervalunit, checkintervalcount, checkstarttime, downloadcount, imageurl, imagetitle, imagelink, imagewidth, imageheight, imagedescription}
            rowfeedsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowfeedsRow)
            Return rowfeedsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByfeedid(ByVal feedid As Long) As feedsRow
            Return CType(Me.Rows.Find(New Object() {feedid}),feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As feedsDataTable = CType(MyBase.Clone,feedsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New feedsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfeedid = MyBase.Columns("feedid")
            Me.columnfeedURL = MyBase.Columns("feedURL")
            Me.columndateAdded = MyBase.Columns("dateAdded")
            Me.columnlocalDirectory = MyBase.Columns("localDirectory")
            Me.columnscheduleType = MyBase.Columns("scheduleType")
            Me.columnskipDownload = MyBase.Columns("skipDownload")
            Me.columntitle = MyBase.Columns("title")
            Me.columnlink = MyBase.Columns("link")
            Me.columndescription = MyBase.Columns("description")
            Me.columnlanguage = MyBase.Columns("language")
            Me.columncopyright = MyBase.Columns("copyright")
            Me.columnmanagingEditor = MyBase.Columns("managingEditor")
            Me.columnwebMaster = MyBase.Columns("webMaster")
            Me.columnpubdate = MyBase.Columns("pubdate")
            Me.columnlastbuilddate = MyBase.Columns("lastbuilddate")
            Me.columnttl = MyBase.Columns("ttl")
            Me.columnrating = MyBase.Columns("rating")
            Me.columnskiphours = MyBase.Columns("skiphours")
            Me.columnskipdays = MyBase.Columns("skipdays")
            Me.columnautodeletetype = MyBase.Columns("autodeletetype")
            Me.columnautodeleteintervalcount = MyBase.Columns("autodeleteintervalcount")
            Me.columnautodeleteinterval = MyBase.Columns("autodeleteinterval")
            Me.columnkeepcount = MyBase.Columns("keepcount")
            Me.columnretainenclosures = MyBase.Columns("retainenclosures")
            Me.columnlastpruned = MyBase.Columns("lastpruned")
            Me.columnchangegenre = MyBase.Columns("changegenre")
            Me.columngenre = MyBase.Columns("genre")
            Me.columnrenamefilestomatchitemtitle = MyBase.Columns("renamefilestomatchitemtitle")
            Me.columnchecklast = MyBase.Columns("checklast")
            Me.columnchecknext = MyBase.Columns("checknext")
            Me.columncheckintervalunit = MyBase.Columns("checkintervalunit")
            Me.columncheckintervalcount = MyBase.Columns("checkintervalcount")
            Me.columncheckstarttime = MyBase.Columns("checkstarttime")
            Me.columndownloadcount = MyBase.Columns("downloadcount")
            Me.columnimageurl = MyBase.Columns("imageurl")
            Me.columnimagetitle = MyBase.Columns("imagetitle")
            Me.columnimagelink = MyBase.Columns("imagelink")
            Me.columnimagewidth = MyBase.Columns("imagewidth")
            Me.columnimageheight = MyBase.Columns("imageheight")
            Me.columnimagedescription = MyBase.Columns("imagedescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfeedid = New Global.System.Data.DataColumn("feedid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedid)
            Me.columnfeedURL = New Global.System.Data.DataColumn("feedURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedURL)
            Me.columndateAdded = New Global.System.Data.DataColumn("dateAdded", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAdded)
            Me.columnlocalDirectory = New Global.System.Data.DataColumn("localDirectory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocalDirectory)
            Me.columnscheduleType = New Global.System.Data.DataColumn("scheduleType", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscheduleType)
            Me.columnskipDownload = New Global.System.Data.DataColumn("skipDownload", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskipDownload)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columnlink = New Global.System.Data.DataColumn("link", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlink)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.columnlanguage = New Global.System.Data.DataColumn("language", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlanguage)
            Me.columncopyright = New Global.System.Data.DataColumn("copyright", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncopyright)
            Me.columnmanagingEditor = New Global.System.Data.DataColumn("managingEditor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmanagingEditor)
            Me.columnwebMaster = New Global.System.Data.DataColumn("webMaster", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwebMaster)
            Me.columnpubdate = New Global.System.Data.DataColumn("pubdate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpubdate)
            Me.columnlastbuilddate = New Global.System.Data.DataColumn("lastbuilddate", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastbuilddate)
            Me.columnttl = New Global.System.Data.DataColumn("ttl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnttl)
            Me.columnrating = New Global.System.Data.DataColumn("rating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrating)
            Me.columnskiphours = New Global.System.Data.DataColumn("skiphours", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskiphours)
            Me.columnskipdays = New Global.System.Data.DataColumn("skipdays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskipdays)
            Me.columnautodeletetype = New Global.System.Data.DataColumn("autodeletetype", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeletetype)
            Me.columnautodeleteintervalcount = New Global.System.Data.DataColumn("autodeleteintervalcount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeleteintervalcount)
            Me.columnautodeleteinterval = New Global.System.Data.DataColumn("autodeleteinterval", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeleteinterval)
            Me.columnkeepcount = New Global.System.Data.DataColumn("keepcount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeepcount)
            Me.columnretainenclosures = New Global.System.Data.DataColumn("retainenclosures", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnretainenclosures)
            Me.columnlastpruned = New Global.System.Data.DataColumn("lastpruned", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastpruned)
            Me.columnchangegenre = New Global.System.Data.DataColumn("changegenre", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangegenre)
            Me.columngenre = New Global.System.Data.DataColumn("genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columngenre)
            Me.columnrenamefilestomatchitemtitle = New Global.System.Data.DataColumn("renamefilestomatchitemtitle", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrenamefilestomatchitemtitle)
            Me.columnchecklast = New Global.System.Data.DataColumn("checklast", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchecklast)
            Me.columnchecknext = New Global.System.Data.DataColumn("checknext", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchecknext)
            Me.columncheckintervalunit = New Global.System.Data.DataColumn("checkintervalunit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckintervalunit)
            Me.columncheckintervalcount = New Global.System.Data.DataColumn("checkintervalcount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckintervalcount)
            Me.columncheckstarttime = New Global.System.Data.DataColumn("checkstarttime", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckstarttime)
            Me.columndownloadcount = New Global.System.Data.DataColumn("downloadcount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadcount)
            Me.columnimageurl = New Global.System.Data.DataColumn("imageurl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimageurl)
            Me.columnimagetitle = New Global.System.Data.DataColumn("imagetitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagetitle)
            Me.columnimagelink = New Global.System.Data.DataColumn("imagelink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagelink)
            Me.columnimagewidth = New Global.System.Data.DataColumn("imagewidth", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagewidth)
            Me.columnimageheight = New Global.System.Data.DataColumn("imageheight", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimageheight)
            Me.columnimagedescription = New Global.System.Data.DataColumn("imagedescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagedescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfeedid}, true))
            Me.columnfeedid.AllowDBNull = false
            Me.columnfeedid.Unique = true
            Me.columnfeedURL.MaxLength = 2048
            Me.columnlocalDirectory.MaxLength = 2048
            Me.columntitle.MaxLength = 2048
            Me.columnlink.MaxLength = 2048
            Me.columndescription.MaxLength = 8000
            Me.columnlanguage.MaxLength = 50
            Me.columncopyright.MaxLength = 2048
            Me.columnmanagingEditor.MaxLength = 2048
            Me.columnwebMaster.MaxLength = 2048
            Me.columnpubdate.MaxLength = 2048
            Me.columnlastbuilddate.MaxLength = 2048
            Me.columnttl.MaxLength = 2048
            Me.columnrating.MaxLength = 2048
            Me.columnskiphours.MaxLength = 2048
            Me.columnskipdays.MaxLength = 2048
            Me.columngenre.MaxLength = 50
            Me.columnimageurl.MaxLength = 2048
            Me.columnimagetitle.MaxLength = 2048
            Me.columnimagelink.MaxLength = 2048
            Me.columnimagedescription.MaxLength = 2048
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewfeedsRow() As feedsRow
            Return CType(Me.NewRow,feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New feedsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.feedsRowChangedEvent) Is Nothing) Then
                RaiseEvent feedsRowChanged(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.feedsRowChangingEvent) Is Nothing) Then
                RaiseEvent feedsRowChanging(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.feedsRowDeletedEvent) Is Nothing) Then
                RaiseEvent feedsRowDeleted(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.feedsRowDeletingEvent) Is Nothing) Then
                RaiseEvent feedsRowDeleting(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovefeedsRow(ByVal row As feedsRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "feedsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class feedsynchronizationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfeedsyncid As Global.System.Data.DataColumn
        
        Private columnfeedid As Global.System.Data.DataColumn
        
        Private columndeviceid As Global.System.Data.DataColumn
        
        Private columnsyncProfileType As Global.System.Data.DataColumn
        
        Private columnrecentCount As Global.System.Data.DataColumn
        
        Private columndosync As Global.System.Data.DataColumn
        
        Private columnsyncdone As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "feedsynchronizations"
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedsyncidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedsyncid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deviceidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeviceid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syncProfileTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyncProfileType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property recentCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrecentCount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property dosyncColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndosync
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syncdoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyncdone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As feedsynchronizationsRow
            Get
                Return CType(Me.Rows(index),feedsynchronizationsRow)
            End Get
        End Property
        
        Public Event feedsynchronizationsRowChanging As feedsynchronizationsRowChangeEventHandler
        
        Public Event feedsynchronizationsRowChanged As feedsynchronizationsRowChangeEventHandler
        
        Public Event feedsynchronizationsRowDeleting As feedsynchronizationsRowChangeEventHandler
        
        Public Event feedsynchronizationsRowDeleted As feedsynchronizationsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddfeedsynchronizationsRow(ByVal row As feedsynchronizationsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddfeedsynchronizationsRow(ByVal feedsyncid As Long, ByVal feedid As Long, ByVal deviceid As Long, ByVal syncProfileType As Long, ByVal recentCount As Long, ByVal dosync As Long, ByVal syncdone As Long) As feedsynchronizationsRow
            Dim rowfeedsynchronizationsRow As feedsynchronizationsRow = CType(Me.NewRow,feedsynchronizationsRow)
            Dim columnValuesArray() As Object = New Object() {feedsyncid, feedid, deviceid, syncProfileType, recentCount, dosync, syncdone}
            rowfeedsynchronizationsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowfeedsynchronizationsRow)
            Return rowfeedsynchronizationsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByfeedsyncid(ByVal feedsyncid As Long) As feedsynchronizationsRow
            Return CType(Me.Rows.Find(New Object() {feedsyncid}),feedsynchronizationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As feedsynchronizationsDataTable = CType(MyBase.Clone,feedsynchronizationsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New feedsynchronizationsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfeedsyncid = MyBase.Columns("feedsyncid")
            Me.columnfeedid = MyBase.Columns("feedid")
            Me.columndeviceid = MyBase.Columns("deviceid")
            Me.columnsyncProfileType = MyBase.Columns("syncProfileType")
            Me.columnrecentCount = MyBase.Columns("recentCount")
            Me.columndosync = MyBase.Columns("dosync")
            Me.columnsyncdone = MyBase.Columns("syncdone")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfeedsyncid = New Global.System.Data.DataColumn("feedsyncid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedsyncid)
            Me.columnfeedid = New Global.System.Data.DataColumn("feedid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedid)
            Me.columndeviceid = New Global.System.Data.DataColumn("deviceid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeviceid)
            Me.columnsyncProfileType = New Global.System.Data.DataColumn("syncProfileType", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncProfileType)
            Me.columnrecentCount = New Global.System.Data.DataColumn("recentCount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrecentCount)
            Me.columndosync = New Global.System.Data.DataColumn("dosync", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndosync)
            Me.columnsyncdone = New Global.System.Data.DataColumn("syncdone", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncdone)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfeedsyncid}, true))
            Me.columnfeedsyncid.AllowDBNull = false
            Me.columnfeedsyncid.Unique = true
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewfeedsynchronizationsRow() As feedsynchronizationsRow
            Return CType(Me.NewRow,feedsynchronizationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New feedsynchronizationsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(feedsynchronizationsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.feedsynchronizationsRowChangedEvent) Is Nothing) Then
                RaiseEvent feedsynchronizationsRowChanged(Me, New feedsynchronizationsRowChangeEvent(CType(e.Row,feedsynchronizationsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.feedsynchronizationsRowChangingEvent) Is Nothing) Then
                RaiseEvent feedsynchronizationsRowChanging(Me, New feedsynchronizationsRowChangeEvent(CType(e.Row,feedsynchronizationsRow), e.Action))
            End If
        End Sub

    End Class
    
End Class
