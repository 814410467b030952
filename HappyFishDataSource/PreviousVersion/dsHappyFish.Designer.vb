Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class applicationsettingsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showItemDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowItemDetails
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property defaultSyncItemCountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndefaultSyncItemCount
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As applicationsettingsRow
            Get
                Return CType(Me.Rows(index),applicationsettingsRow)
            End Get
        End Property
        
        Public Event applicationsettingsRowChanging As applicationsettingsRowChangeEventHandler
        
        Public Event applicationsettingsRowChanged As applicationsettingsRowChangeEventHandler
        
        Public Event applicationsettingsRowDeleting As applicationsettingsRowChangeEventHandler
        
        Public Event applicationsettingsRowDeleted As applicationsettingsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddapplicationsettingsRow(ByVal row As applicationsettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddapplicationsettingsRow( _
                    ByVal appSettingID As Long,  _
                    ByVal installationID As String,  _
                    ByVal timerOn As Long,  _
                    ByVal suppressAutoFamiliarize As Long,  _
                    ByVal syncIfNewMaterial As Long,  _
                    ByVal showUnreadOnly As Long,  _
                    ByVal showItemType As Long,  _
                    ByVal operatingMode As Long,  _
                    ByVal downloadMode As Long,  _
                    ByVal defaultSavePath As String,  _
                    ByVal makeSubDirs As Long,  _
                    ByVal devicePollAtStartup As Long,  _
                    ByVal locationX As Long,  _
                    ByVal locationY As Long,  _
                    ByVal winWidth As Long,  _
                    ByVal winHeight As Long,  _
                    ByVal suppressFeedCheckResult As Long,  _
                    ByVal playnotificationsound As Long,  _
                    ByVal downloadTimeout As Long,  _
                    ByVal resumeDownloads As Long,  _
                    ByVal maxSimultaneousDownloads As Long,  _
                    ByVal checkIntervalUnit As Long,  _
                    ByVal checkIntervalCount As Long,  _
                    ByVal checkStartTime As Long,  _
                    ByVal browserHomePageOption As Long,  _
                    ByVal customHomePage As String,  _
                    ByVal showFeedDetails As Long,  _
                    ByVal showItemDetails As Long,  _
                    ByVal defaultSyncItemCount As Long) As applicationsettingsRow
            Dim rowapplicationsettingsRow As applicationsettingsRow = CType(Me.NewRow,applicationsettingsRow)
            Dim columnValuesArray() As Object = New Object() {appSettingID, installationID, timerOn, suppressAutoFamiliarize, syncIfNewMaterial, showUnreadOnly, showItemType, operatingMode, downloadMode, defaultSavePath, makeSubDirs, devicePollAtStartup, locationX, locationY, winWidth, winHeight, suppressFeedCheckResult, playnotificationsound, downloadTimeout, resumeDownloads, maxSimultaneousDownloads, checkIntervalUnit, checkIntervalCount, checkStartTime, browserHomePageOption, customHomePage, showFeedDetails, showItemDetails, defaultSyncItemCount}
            rowapplicationsettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowapplicationsettingsRow)
            Return rowapplicationsettingsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByappSettingID(ByVal appSettingID As Long) As applicationsettingsRow
            Return CType(Me.Rows.Find(New Object() {appSettingID}),applicationsettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As applicationsettingsDataTable = CType(MyBase.Clone,applicationsettingsDataTable)
            cln.InitVars()
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New applicationsettingsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnappSettingID = MyBase.Columns("appSettingID")
            Me.columninstallationID = MyBase.Columns("installationID")
            Me.columntimerOn = MyBase.Columns("timerOn")
            Me.columnsuppressAutoFamiliarize = MyBase.Columns("suppressAutoFamiliarize")
            Me.columnsyncIfNewMaterial = MyBase.Columns("syncIfNewMaterial")
            Me.columnshowUnreadOnly = MyBase.Columns("showUnreadOnly")
            Me.columnshowItemType = MyBase.Columns("showItemType")
            Me.columnoperatingMode = MyBase.Columns("operatingMode")
            Me.columndownloadMode = MyBase.Columns("downloadMode")
            Me.columndefaultSavePath = MyBase.Columns("defaultSavePath")
            Me.columnmakeSubDirs = MyBase.Columns("makeSubDirs")
            Me.columndevicePollAtStartup = MyBase.Columns("devicePollAtStartup")
            Me.columnlocationX = MyBase.Columns("locationX")
            Me.columnlocationY = MyBase.Columns("locationY")
            Me.columnwinWidth = MyBase.Columns("winWidth")
            Me.columnwinHeight = MyBase.Columns("winHeight")
            Me.columnsuppressFeedCheckResult = MyBase.Columns("suppressFeedCheckResult")
            Me.columnplaynotificationsound = MyBase.Columns("playnotificationsound")
            Me.columndownloadTimeout = MyBase.Columns("downloadTimeout")
            Me.columnresumeDownloads = MyBase.Columns("resumeDownloads")
            Me.columnmaxSimultaneousDownloads = MyBase.Columns("maxSimultaneousDownloads")
            Me.columncheckIntervalUnit = MyBase.Columns("checkIntervalUnit")
            Me.columncheckIntervalCount = MyBase.Columns("checkIntervalCount")
            Me.columncheckStartTime = MyBase.Columns("checkStartTime")
            Me.columnbrowserHomePageOption = MyBase.Columns("browserHomePageOption")
            Me.columncustomHomePage = MyBase.Columns("customHomePage")
            Me.columnshowFeedDetails = MyBase.Columns("showFeedDetails")
            Me.columnshowItemDetails = MyBase.Columns("showItemDetails")
            Me.columndefaultSyncItemCount = MyBase.Columns("defaultSyncItemCount")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnappSettingID = New Global.System.Data.DataColumn("appSettingID", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnappSettingID)
            Me.columninstallationID = New Global.System.Data.DataColumn("installationID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninstallationID)
            Me.columntimerOn = New Global.System.Data.DataColumn("timerOn", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntimerOn)
            Me.columnsuppressAutoFamiliarize = New Global.System.Data.DataColumn("suppressAutoFamiliarize", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuppressAutoFamiliarize)
            Me.columnsyncIfNewMaterial = New Global.System.Data.DataColumn("syncIfNewMaterial", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncIfNewMaterial)
            Me.columnshowUnreadOnly = New Global.System.Data.DataColumn("showUnreadOnly", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowUnreadOnly)
            Me.columnshowItemType = New Global.System.Data.DataColumn("showItemType", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowItemType)
            Me.columnoperatingMode = New Global.System.Data.DataColumn("operatingMode", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoperatingMode)
            Me.columndownloadMode = New Global.System.Data.DataColumn("downloadMode", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadMode)
            Me.columndefaultSavePath = New Global.System.Data.DataColumn("defaultSavePath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefaultSavePath)
            Me.columnmakeSubDirs = New Global.System.Data.DataColumn("makeSubDirs", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmakeSubDirs)
            Me.columndevicePollAtStartup = New Global.System.Data.DataColumn("devicePollAtStartup", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndevicePollAtStartup)
            Me.columnlocationX = New Global.System.Data.DataColumn("locationX", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocationX)
            Me.columnlocationY = New Global.System.Data.DataColumn("locationY", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocationY)
            Me.columnwinWidth = New Global.System.Data.DataColumn("winWidth", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwinWidth)
            Me.columnwinHeight = New Global.System.Data.DataColumn("winHeight", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwinHeight)
            Me.columnsuppressFeedCheckResult = New Global.System.Data.DataColumn("suppressFeedCheckResult", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuppressFeedCheckResult)
            Me.columnplaynotificationsound = New Global.System.Data.DataColumn("playnotificationsound", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplaynotificationsound)
            Me.columndownloadTimeout = New Global.System.Data.DataColumn("downloadTimeout", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadTimeout)
            Me.columnresumeDownloads = New Global.System.Data.DataColumn("resumeDownloads", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresumeDownloads)
            Me.columnmaxSimultaneousDownloads = New Global.System.Data.DataColumn("maxSimultaneousDownloads", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxSimultaneousDownloads)
            Me.columncheckIntervalUnit = New Global.System.Data.DataColumn("checkIntervalUnit", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckIntervalUnit)
            Me.columncheckIntervalCount = New Global.System.Data.DataColumn("checkIntervalCount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckIntervalCount)
            Me.columncheckStartTime = New Global.System.Data.DataColumn("checkStartTime", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckStartTime)
            Me.columnbrowserHomePageOption = New Global.System.Data.DataColumn("browserHomePageOption", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrowserHomePageOption)
            Me.columncustomHomePage = New Global.System.Data.DataColumn("customHomePage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomHomePage)
            Me.columnshowFeedDetails = New Global.System.Data.DataColumn("showFeedDetails", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowFeedDetails)
            Me.columnshowItemDetails = New Global.System.Data.DataColumn("showItemDetails", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowItemDetails)
            Me.columndefaultSyncItemCount = New Global.System.Data.DataColumn("defaultSyncItemCount", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefaultSyncItemCount)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnappSettingID}, true))
            Me.columnappSettingID.AllowDBNull = false
            Me.columnappSettingID.Unique = true
            Me.columninstallationID.MaxLength = 100
            Me.columndefaultSavePath.MaxLength = 2048
            Me.columncustomHomePage.MaxLength = 2048
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewapplicationsettingsRow() As applicationsettingsRow
            Return CType(Me.NewRow,applicationsettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New applicationsettingsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(applicationsettingsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.applicationsettingsRowChangedEvent) Is Nothing) Then
                RaiseEvent applicationsettingsRowChanged(Me, New applicationsettingsRowChangeEvent(CType(e.Row,applicationsettingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.applicationsettingsRowChangingEvent) Is Nothing) Then
                RaiseEvent applicationsettingsRowChanging(Me, New applicationsettingsRowChangeEvent(CType(e.Row,applicationsettingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.applicationsettingsRowDeletedEvent) Is Nothing) Then
                RaiseEvent applicationsettingsRowDeleted(Me, New applicationsettingsRowChangeEvent(CType(e.Row,applicationsettingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.applicationsettingsRowDeletingEvent) Is Nothing) Then
                RaiseEvent applicationsettingsRowDeleting(Me, New applicationsettingsRowChangeEvent(CType(e.Row,applicationsettingsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveapplicationsettingsRow(ByVal row As applicationsettingsRow)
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
            attribute2.FixedValue = "applicationsettingsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class devicesDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columndeviceid As Global.System.Data.DataColumn
        
        Private columndevicetype As Global.System.Data.DataColumn
        
        Private columndevicetag As Global.System.Data.DataColumn
        
        Private columnname As Global.System.Data.DataColumn
        
        Private columnautosync As Global.System.Data.DataColumn
        
        Private columnsyncdir As Global.System.Data.DataColumn
        
        Private columndevicespecificsettings As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "devices"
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
        Public ReadOnly Property deviceidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeviceid
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicetypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicetype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicetagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicetag
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property nameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnname
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autosyncColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautosync
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property syncdirColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnsyncdir
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicespecificsettingsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicespecificsettings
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As devicesRow
            Get
                Return CType(Me.Rows(index),devicesRow)
            End Get
        End Property
        
        Public Event devicesRowChanging As devicesRowChangeEventHandler
        
        Public Event devicesRowChanged As devicesRowChangeEventHandler
        
        Public Event devicesRowDeleting As devicesRowChangeEventHandler
        
        Public Event devicesRowDeleted As devicesRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AdddevicesRow(ByVal row As devicesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AdddevicesRow(ByVal deviceid As Long, ByVal devicetype As Long, ByVal devicetag As String, ByVal name As String, ByVal autosync As Long, ByVal syncdir As String, ByVal devicespecificsettings As String) As devicesRow
            Dim rowdevicesRow As devicesRow = CType(Me.NewRow,devicesRow)
            Dim columnValuesArray() As Object = New Object() {deviceid, devicetype, devicetag, name, autosync, syncdir, devicespecificsettings}
            rowdevicesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowdevicesRow)
            Return rowdevicesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBydeviceid(ByVal deviceid As Long) As devicesRow
            Return CType(Me.Rows.Find(New Object() {deviceid}),devicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As devicesDataTable = CType(MyBase.Clone,devicesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New devicesDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columndeviceid = MyBase.Columns("deviceid")
            Me.columndevicetype = MyBase.Columns("devicetype")
            Me.columndevicetag = MyBase.Columns("devicetag")
            Me.columnname = MyBase.Columns("name")
            Me.columnautosync = MyBase.Columns("autosync")
            Me.columnsyncdir = MyBase.Columns("syncdir")
            Me.columndevicespecificsettings = MyBase.Columns("devicespecificsettings")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columndeviceid = New Global.System.Data.DataColumn("deviceid", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndeviceid)
            Me.columndevicetype = New Global.System.Data.DataColumn("devicetype", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndevicetype)
            Me.columndevicetag = New Global.System.Data.DataColumn("devicetag", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndevicetag)
            Me.columnname = New Global.System.Data.DataColumn("name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnname)
            Me.columnautosync = New Global.System.Data.DataColumn("autosync", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautosync)
            Me.columnsyncdir = New Global.System.Data.DataColumn("syncdir", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncdir)
            Me.columndevicespecificsettings = New Global.System.Data.DataColumn("devicespecificsettings", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndevicespecificsettings)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columndeviceid}, true))
            Me.columndeviceid.AllowDBNull = false
            Me.columndeviceid.Unique = true
            Me.columndevicetag.MaxLength = 50
            Me.columnname.MaxLength = 50
            Me.columnsyncdir.MaxLength = 2048
            Me.columndevicespecificsettings.MaxLength = 50
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewdevicesRow() As devicesRow
            Return CType(Me.NewRow,devicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New devicesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(devicesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.devicesRowChangedEvent) Is Nothing) Then
                RaiseEvent devicesRowChanged(Me, New devicesRowChangeEvent(CType(e.Row,devicesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.devicesRowChangingEvent) Is Nothing) Then
                RaiseEvent devicesRowChanging(Me, New devicesRowChangeEvent(CType(e.Row,devicesRow), e.Action))
            End If
        End Sub
        
    End Class
    
End Class
