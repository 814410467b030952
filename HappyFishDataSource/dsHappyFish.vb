' Defines a typed DataSet with strongly typed tables for application settings and devices, along
' with XML schema provider functions that describe the dataset and its tables to XML serializers.
' Each table constructor either builds its columns through InitClass or restores them from
' serialization or cloning. In the second case, InitVars rebinds the cached column fields by name,
' and the typed column properties return those fields. Rows are made through NewRow, which reaches
' the NewRowFromBuilder override, so every row in the table can be cast to the typed row class.
' Overridden row-change hooks call the base first and then raise typed events carrying the typed
' row and the original action.
Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    ''' <summary>
    ''' Builds the schema type that stands for the whole dataset. It adds the dataset's own
    ''' serializable schema to the supplied set. It then returns a complex type whose single
    ''' sequence item is a wildcard limited to the dataset's namespace, so serialized content is
    ''' checked against that added schema and not described inline.
    ''' </summary>
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        ' A fresh instance is built only to read its schema and Namespace, so each call pays for
        ' constructing the full dataset and its tables.
        Dim ds As dsHappyFish = New dsHappyFish()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        xs.Add(ds.GetSchemaSerializable)
        ' The wildcard keeps its default occurrence of exactly one, which matches the single
        ' dataset root element.
        Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any1.Namespace = ds.Namespace
        sequence.Items.Add(any1)
        type.Particle = sequence
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class applicationSettingsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        ''' <summary>
        ''' The column fields are filled either by InitClass, which creates the columns, or by
        ''' InitVars, which looks them up by name; the typed column properties return these
        ''' references as they stand.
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
        
        ''' <summary>
        ''' The columns and the primary key constraint are created between BeginInit and EndInit, so
        ''' the table's initialization completes once all of them are in place.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "applicationSettings"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies table-level settings from an existing table but creates no columns, so every
        ''' column field stays Nothing until InitVars runs on a table that has the columns. The
        ''' table passed in must belong to a DataSet, or reading table.DataSet raises a
        ''' NullReferenceException.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            ' CaseSensitive, Locale and Namespace are copied only when the source table overrides
            ' its dataset's value, so a table that simply inherited the dataset setting keeps
            ' inheriting it here.
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            ' Locales are compared by their string names, not by reference, so two equal cultures
            ' count as the same and are not copied.
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        ''' <summary>
        ''' The base constructor rebuilds the columns from the serialized data, and InitVars then
        ''' points the typed column fields at those rebuilt columns by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached column object, which is only as current as the last InitClass or
        ''' InitVars call on this instance.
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property showFeedDetailsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnshowFeedDetails
            End Get
        End Property
        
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
        
        ''' <summary>
        ''' Counts every entry in Rows, which includes rows marked Deleted that have not yet been
        ''' accepted, so it can exceed the number of live settings rows.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        ''' <summary>
        ''' The cast cannot fail for rows made by this table because NewRowFromBuilder produces
        ''' applicationSettingsRow. An index outside zero to Count minus one raises an
        ''' IndexOutOfRangeException from the Rows collection.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As applicationSettingsRow
            Get
                Return CType(Me.Rows(index),applicationSettingsRow)
            End Get
        End Property
        
        ''' <summary>
        ''' The four typed events are raised from the OnRow overrides below, each after the base
        ''' DataTable handling has run.
        ''' </summary>
        Public Event applicationSettingsRowChanging As applicationSettingsRowChangeEventHandler
        
        Public Event applicationSettingsRowChanged As applicationSettingsRowChangeEventHandler
        
        Public Event applicationSettingsRowDeleting As applicationSettingsRowChangeEventHandler
        
        Public Event applicationSettingsRowDeleted As applicationSettingsRowChangeEventHandler
        
        ''' <summary>
        ''' The row must have been created by this table, for example through
        ''' NewapplicationSettingsRow. Adding it checks the unique key and column limits, and a row
        ''' that is already in a table is rejected.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddapplicationSettingsRow(ByVal row As applicationSettingsRow)
            Me.Rows.Add(row)
        End Sub
        
        ''' <summary>
        ''' Creates, fills and adds a row in one call, taking one argument per column after the key,
        ''' 28 in all. Any column limit that is broken raises an exception before the row is added.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddapplicationSettingsRow( _
                    ByVal installationID As String,  _
                    ByVal timerOn As Integer,  _
                    ByVal suppressAutoFamiliarize As Integer,  _
                    ByVal syncIfNewMaterial As Integer,  _
                    ByVal showUnreadOnly As Integer,  _
                    ByVal showItemType As Integer,  _
                    ByVal operatingMode As Integer,  _
                    ByVal downloadMode As Integer,  _
                    ByVal defaultSavePath As String,  _
                    ByVal makeSubDirs As Integer,  _
                    ByVal devicePollAtStartup As Integer,  _
                    ByVal locationX As Integer,  _
                    ByVal locationY As Integer,  _
                    ByVal winWidth As Integer,  _
                    ByVal winHeight As Integer,  _
                    ByVal suppressFeedCheckResult As Integer,  _
                    ByVal playnotificationsound As Integer,  _
                    ByVal downloadTimeout As Integer,  _
                    ByVal resumeDownloads As Integer,  _
                    ByVal maxSimultaneousDownloads As Integer,  _
                    ByVal checkIntervalUnit As Integer,  _
                    ByVal checkIntervalCount As Integer,  _
                    ByVal checkStartTime As Long,  _
                    ByVal browserHomePageOption As Integer,  _
                    ByVal customHomePage As String,  _
                    ByVal showFeedDetails As Integer,  _
                    ByVal showItemDetails As Integer,  _
                    ByVal defaultSyncItemCount As Integer) As applicationSettingsRow
            ' NewRow already assigns the next auto-increment appSettingID when the row is created,
            ' even if the row is never added. With the default seed 0 and step 1, the first row
            ' gets 0 and the second gets 1.
            Dim rowapplicationSettingsRow As applicationSettingsRow = CType(Me.NewRow,applicationSettingsRow)
            ' The positions must match the column order in InitClass: index 0 is appSettingID, 1
            ' is installationID and so on, up to 28 for defaultSyncItemCount. The Nothing in slot
            ' 0 leaves the auto-increment key as NewRow set it and does not write the read-only
            ' column.
            Dim columnValuesArray() As Object = New Object() {Nothing, installationID, timerOn, suppressAutoFamiliarize, syncIfNewMaterial, showUnreadOnly, showItemType, operatingMode, downloadMode, defaultSavePath, makeSubDirs, devicePollAtStartup, locationX, locationY, winWidth, winHeight, suppressFeedCheckResult, playnotificationsound, downloadTimeout, resumeDownloads, maxSimultaneousDownloads, checkIntervalUnit, checkIntervalCount, checkStartTime, browserHomePageOption, customHomePage, showFeedDetails, showItemDetails, defaultSyncItemCount}
            ' Assigning ItemArray checks each value against its column, so an installationID
            ' longer than 128 characters or a customHomePage longer than 2048 characters raises an
            ' exception here, and the row is not added.
            rowapplicationSettingsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowapplicationSettingsRow)
            Return rowapplicationSettingsRow
        End Function
        
        ''' <summary>
        ''' Rows.Find searches by the primary key that Constraint1 sets on appSettingID. It returns
        ''' Nothing when no row has that key, and the cast of Nothing simply yields Nothing.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByappSettingID(ByVal appSettingID As Integer) As applicationSettingsRow
            Return CType(Me.Rows.Find(New Object() {appSettingID}),applicationSettingsRow)
        End Function
        
        ''' <summary>
        ''' Enumerates the underlying DataRow objects as plain Object items, so For Each callers
        ''' need to cast to applicationSettingsRow themselves.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        ''' <summary>
        ''' The base Clone copies the schema into a new typed instance obtained from CreateInstance.
        ''' InitVars then rebinds the column fields to the clone's own columns by name, so the
        ''' clone's column properties do not refer to columns of the original table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As applicationSettingsDataTable = CType(MyBase.Clone,applicationSettingsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        ''' <summary>
        ''' Gives the base Clone and Copy logic an instance of this typed class rather than a plain
        ''' DataTable, which is what makes the cast in Clone succeed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New applicationSettingsDataTable()
        End Function
        
        ''' <summary>
        ''' Each lookup is by column name, and the DataColumnCollection string indexer returns
        ''' Nothing for an unknown name, so a name here that differs from InitClass leaves that
        ''' field Nothing and no error is raised.
        ''' </summary>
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
        
        ''' <summary>
        ''' The order of the Columns.Add calls fixes each column's ordinal, which
        ''' AddapplicationSettingsRow relies on when it builds its ItemArray.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            ' Every column uses MappingType.Element, so each value is written to XML as a child
            ' element of the row, not as an attribute.
            Me.columnappSettingID = New Global.System.Data.DataColumn("appSettingID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnappSettingID)
            Me.columninstallationID = New Global.System.Data.DataColumn("installationID", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columninstallationID)
            Me.columntimerOn = New Global.System.Data.DataColumn("timerOn", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntimerOn)
            Me.columnsuppressAutoFamiliarize = New Global.System.Data.DataColumn("suppressAutoFamiliarize", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuppressAutoFamiliarize)
            Me.columnsyncIfNewMaterial = New Global.System.Data.DataColumn("syncIfNewMaterial", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsyncIfNewMaterial)
            Me.columnshowUnreadOnly = New Global.System.Data.DataColumn("showUnreadOnly", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowUnreadOnly)
            Me.columnshowItemType = New Global.System.Data.DataColumn("showItemType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowItemType)
            Me.columnoperatingMode = New Global.System.Data.DataColumn("operatingMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnoperatingMode)
            Me.columndownloadMode = New Global.System.Data.DataColumn("downloadMode", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadMode)
            Me.columndefaultSavePath = New Global.System.Data.DataColumn("defaultSavePath", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefaultSavePath)
            Me.columnmakeSubDirs = New Global.System.Data.DataColumn("makeSubDirs", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmakeSubDirs)
            Me.columndevicePollAtStartup = New Global.System.Data.DataColumn("devicePollAtStartup", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndevicePollAtStartup)
            Me.columnlocationX = New Global.System.Data.DataColumn("locationX", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocationX)
            Me.columnlocationY = New Global.System.Data.DataColumn("locationY", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocationY)
            Me.columnwinWidth = New Global.System.Data.DataColumn("winWidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwinWidth)
            Me.columnwinHeight = New Global.System.Data.DataColumn("winHeight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwinHeight)
            Me.columnsuppressFeedCheckResult = New Global.System.Data.DataColumn("suppressFeedCheckResult", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnsuppressFeedCheckResult)
            Me.columnplaynotificationsound = New Global.System.Data.DataColumn("playnotificationsound", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnplaynotificationsound)
            Me.columndownloadTimeout = New Global.System.Data.DataColumn("downloadTimeout", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadTimeout)
            Me.columnresumeDownloads = New Global.System.Data.DataColumn("resumeDownloads", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnresumeDownloads)
            Me.columnmaxSimultaneousDownloads = New Global.System.Data.DataColumn("maxSimultaneousDownloads", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmaxSimultaneousDownloads)
            Me.columncheckIntervalUnit = New Global.System.Data.DataColumn("checkIntervalUnit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckIntervalUnit)
            Me.columncheckIntervalCount = New Global.System.Data.DataColumn("checkIntervalCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckIntervalCount)
            ' checkStartTime is the only column typed Long, and it matches the Long parameter of
            ' AddapplicationSettingsRow.
            Me.columncheckStartTime = New Global.System.Data.DataColumn("checkStartTime", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckStartTime)
            Me.columnbrowserHomePageOption = New Global.System.Data.DataColumn("browserHomePageOption", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnbrowserHomePageOption)
            Me.columncustomHomePage = New Global.System.Data.DataColumn("customHomePage", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncustomHomePage)
            Me.columnshowFeedDetails = New Global.System.Data.DataColumn("showFeedDetails", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowFeedDetails)
            Me.columnshowItemDetails = New Global.System.Data.DataColumn("showItemDetails", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnshowItemDetails)
            Me.columndefaultSyncItemCount = New Global.System.Data.DataColumn("defaultSyncItemCount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndefaultSyncItemCount)
            ' The final argument marks Constraint1 as the primary key, which is what lets
            ' FindByappSettingID call Rows.Find with a single key value.
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnappSettingID}, true))
            ' With AutoIncrement on, the key is generated by the table, and ReadOnly blocks
            ' changes to it once a row is in the table, so callers supply no key.
            Me.columnappSettingID.AutoIncrement = true
            ' AllowDBNull False, combined with the primary key, means every added row must carry a
            ' key, which the auto-increment already provides.
            Me.columnappSettingID.AllowDBNull = false
            Me.columnappSettingID.ReadOnly = true
            Me.columnappSettingID.Unique = true
            ' MaxLength is enforced when a value is assigned, so a string longer than the limit
            ' for installationID, defaultSavePath or customHomePage is rejected instead of being
            ' cut short.
            Me.columninstallationID.MaxLength = 128
            Me.columndefaultSavePath.MaxLength = 536870911
            Me.columncustomHomePage.MaxLength = 2048
        End Sub
        
        ''' <summary>
        ''' Returns a detached row that is filled with defaults and the next auto-increment key. It
        ''' becomes part of the table only after AddapplicationSettingsRow or Rows.Add.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewapplicationSettingsRow() As applicationSettingsRow
            Return CType(Me.NewRow,applicationSettingsRow)
        End Function
        
        ''' <summary>
        ''' The base NewRow calls this to build each row, which is why the CType casts to
        ''' applicationSettingsRow in this class succeed for rows made by this table.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New applicationSettingsRow(builder)
        End Function
        
        ''' <summary>
        ''' Reports the typed row class to the base table, so arrays of rows that the base creates
        ''' for this table use that type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(applicationSettingsRow)
        End Function
        
        ''' <summary>
        ''' The base handler runs first, so untyped RowChanged subscribers see the change before the
        ''' typed event. The check on the backing delegate skips building the event arguments when
        ''' nobody has subscribed.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.applicationSettingsRowChangedEvent) Is Nothing) Then
                RaiseEvent applicationSettingsRowChanged(Me, New applicationSettingsRowChangeEvent(CType(e.Row,applicationSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Fires before a change is committed, so a typed subscriber that throws can stop the
        ''' change, just as an untyped RowChanging handler can.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.applicationSettingsRowChangingEvent) Is Nothing) Then
                RaiseEvent applicationSettingsRowChanging(Me, New applicationSettingsRowChangeEvent(CType(e.Row,applicationSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' By the time this fires, the row is in the Deleted state, so most of its current values
        ''' can no longer be read through it.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.applicationSettingsRowDeletedEvent) Is Nothing) Then
                RaiseEvent applicationSettingsRowDeleted(Me, New applicationSettingsRowChangeEvent(CType(e.Row,applicationSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Raised before the delete takes effect, while the row's values can still be read.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.applicationSettingsRowDeletingEvent) Is Nothing) Then
                RaiseEvent applicationSettingsRowDeleting(Me, New applicationSettingsRowChangeEvent(CType(e.Row,applicationSettingsRow), e.Action))
            End If
        End Sub
        
        ''' <summary>
        ''' Rows.Remove acts like Delete followed by AcceptChanges, so the row leaves the table at
        ''' once and no pending deletion is kept for a later update to a data source.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemoveapplicationSettingsRow(ByVal row As applicationSettingsRow)
            Me.Rows.Remove(row)
        End Sub
        
        ''' <summary>
        ''' Describes this table to XML serializers. It registers the dataset schema in the set and
        ''' returns a type holding an optional run of XML Schema elements (an inline schema)
        ''' followed by one required diffgram element. Two fixed attributes name the dataset
        ''' namespace and this table's type.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsHappyFish = New dsHappyFish()
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            ' Decimal.MaxValue is how XmlSchemaAny expresses an unbounded maximum, so any number
            ' of inline schema elements, including none, is allowed.
            any1.MaxOccurs = Decimal.MaxValue
            ' Lax processing validates matching elements only when their schema is known and
            ' otherwise accepts them unchecked.
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            ' MinOccurs 1 with the default MaxOccurs of 1 requires exactly one diffgram element,
            ' which carries the table's rows and their change state.
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            ' The fixed tableTypeName ties the schema to this class name, so renaming the class
            ' without changing this string makes them disagree.
            attribute2.FixedValue = "applicationSettingsDataTable"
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
        
        ''' <summary>
        ''' Same construction pattern as the settings table: the table name is set before InitClass
        ''' builds the columns within BeginInit and EndInit.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "devices"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        ''' <summary>
        ''' Copies only settings that differ from the source table's dataset and builds no columns,
        ''' so the column fields stay Nothing until InitVars runs; the source table must belong to a
        ''' DataSet.
        ''' </summary>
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
        
        ''' <summary>
        ''' The serialized data restores the columns, and InitVars then rebinds the typed column
        ''' fields to them by name.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        ''' <summary>
        ''' Returns the cached deviceid column, which is current only after InitClass or InitVars
        ''' has run on this instance.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property deviceidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndeviceid
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached devicetype column under the same rule as the other column properties.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicetypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicetype
            End Get
        End Property
        
        ''' <summary>
        ''' Returns the cached devicetag column, which is Nothing on a table built by the copying
        ''' constructor until InitVars runs.
        ''' </summary>
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property devicetagColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndevicetag
            End Get
        End Property
        
    End Class
    
End Class
