Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class applicationsettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableapplicationsettings As applicationsettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property winWidth() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.winWidthColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'winWidth' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.winWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property winHeight() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.winHeightColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'winHeight' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.winHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suppressFeedCheckResult() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.suppressFeedCheckResultColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suppressFeedCheckResult' in table 'applicationsettings' is" & _ 
                            " DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.suppressFeedCheckResultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property playnotificationsound() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.playnotificationsoundColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playnotificationsound' in table 'applicationsettings' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.playnotificationsoundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property downloadTimeout() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.downloadTimeoutColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'downloadTimeout' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.downloadTimeoutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resumeDownloads() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.resumeDownloadsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resumeDownloads' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.resumeDownloadsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSimultaneousDownloads() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.maxSimultaneousDownloadsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSimultaneousDownloads' in table 'applicationsettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.maxSimultaneousDownloadsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkIntervalUnit() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.checkIntervalUnitColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkIntervalUnit' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.checkIntervalUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkIntervalCount() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.checkIntervalCountColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkIntervalCount' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.checkIntervalCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkStartTime() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.checkStartTimeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkStartTime' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.checkStartTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property browserHomePageOption() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.browserHomePageOptionColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'browserHomePageOption' in table 'applicationsettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.browserHomePageOptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property customHomePage() As String
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.customHomePageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'customHomePage' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.customHomePageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showFeedDetails() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.showFeedDetailsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showFeedDetails' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.showFeedDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showItemDetails() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.showItemDetailsColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showItemDetails' in table 'applicationsettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.showItemDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property defaultSyncItemCount() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationsettings.defaultSyncItemCountColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'defaultSyncItemCount' in table 'applicationsettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationsettings.defaultSyncItemCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinstallationIDNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.installationIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinstallationIDNull()
            Me(Me.tableapplicationsettings.installationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstimerOnNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.timerOnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettimerOnNull()
            Me(Me.tableapplicationsettings.timerOnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuppressAutoFamiliarizeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.suppressAutoFamiliarizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuppressAutoFamiliarizeNull()
            Me(Me.tableapplicationsettings.suppressAutoFamiliarizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncIfNewMaterialNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.syncIfNewMaterialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncIfNewMaterialNull()
            Me(Me.tableapplicationsettings.syncIfNewMaterialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowUnreadOnlyNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.showUnreadOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowUnreadOnlyNull()
            Me(Me.tableapplicationsettings.showUnreadOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowItemTypeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.showItemTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowItemTypeNull()
            Me(Me.tableapplicationsettings.showItemTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsoperatingModeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.operatingModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetoperatingModeNull()
            Me(Me.tableapplicationsettings.operatingModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdownloadModeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.downloadModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdownloadModeNull()
            Me(Me.tableapplicationsettings.downloadModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdefaultSavePathNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.defaultSavePathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdefaultSavePathNull()
            Me(Me.tableapplicationsettings.defaultSavePathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmakeSubDirsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.makeSubDirsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmakeSubDirsNull()
            Me(Me.tableapplicationsettings.makeSubDirsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdevicePollAtStartupNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.devicePollAtStartupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdevicePollAtStartupNull()
            Me(Me.tableapplicationsettings.devicePollAtStartupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocationXNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.locationXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocationXNull()
            Me(Me.tableapplicationsettings.locationXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocationYNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.locationYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocationYNull()
            Me(Me.tableapplicationsettings.locationYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswinWidthNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.winWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwinWidthNull()
            Me(Me.tableapplicationsettings.winWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswinHeightNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.winHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwinHeightNull()
            Me(Me.tableapplicationsettings.winHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuppressFeedCheckResultNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.suppressFeedCheckResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuppressFeedCheckResultNull()
            Me(Me.tableapplicationsettings.suppressFeedCheckResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsplaynotificationsoundNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.playnotificationsoundColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetplaynotificationsoundNull()
            Me(Me.tableapplicationsettings.playnotificationsoundColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdownloadTimeoutNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.downloadTimeoutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdownloadTimeoutNull()
            Me(Me.tableapplicationsettings.downloadTimeoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsresumeDownloadsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.resumeDownloadsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetresumeDownloadsNull()
            Me(Me.tableapplicationsettings.resumeDownloadsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSimultaneousDownloadsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.maxSimultaneousDownloadsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSimultaneousDownloadsNull()
            Me(Me.tableapplicationsettings.maxSimultaneousDownloadsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckIntervalUnitNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.checkIntervalUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckIntervalUnitNull()
            Me(Me.tableapplicationsettings.checkIntervalUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckIntervalCountNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.checkIntervalCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckIntervalCountNull()
            Me(Me.tableapplicationsettings.checkIntervalCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckStartTimeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.checkStartTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckStartTimeNull()
            Me(Me.tableapplicationsettings.checkStartTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbrowserHomePageOptionNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.browserHomePageOptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbrowserHomePageOptionNull()
            Me(Me.tableapplicationsettings.browserHomePageOptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscustomHomePageNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.customHomePageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcustomHomePageNull()
            Me(Me.tableapplicationsettings.customHomePageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowFeedDetailsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.showFeedDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowFeedDetailsNull()
            Me(Me.tableapplicationsettings.showFeedDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowItemDetailsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.showItemDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowItemDetailsNull()
            Me(Me.tableapplicationsettings.showItemDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdefaultSyncItemCountNull() As Boolean
            Return Me.IsNull(Me.tableapplicationsettings.defaultSyncItemCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdefaultSyncItemCountNull()
            Me(Me.tableapplicationsettings.defaultSyncItemCountColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class devicesRow
        Inherits Global.System.Data.DataRow
        
        Private tabledevices As devicesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabledevices = CType(Me.Table,devicesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deviceid() As Long
            Get
                Return CType(Me(Me.tabledevices.deviceidColumn),Long)
            End Get
            Set
                Me(Me.tabledevices.deviceidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property devicetype() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledevices.devicetypeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'devicetype' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.devicetypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property devicetag() As String
            Get
                Try 
                    Return CType(Me(Me.tabledevices.devicetagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'devicetag' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.devicetagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property name() As String
            Get
                Try 
                    Return CType(Me(Me.tabledevices.nameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'name' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.nameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autosync() As Long
            Get
                Try 
                    Return CType(Me(Me.tabledevices.autosyncColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autosync' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.autosyncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncdir() As String
            Get
                Try 
                    Return CType(Me(Me.tabledevices.syncdirColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncdir' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.syncdirColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property devicespecificsettings() As String
            Get
                Try 
                    Return CType(Me(Me.tabledevices.devicespecificsettingsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'devicespecificsettings' in table 'devices' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabledevices.devicespecificsettingsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdevicetypeNull() As Boolean
            Return Me.IsNull(Me.tabledevices.devicetypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdevicetypeNull()
            Me(Me.tabledevices.devicetypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdevicetagNull() As Boolean
            Return Me.IsNull(Me.tabledevices.devicetagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdevicetagNull()
            Me(Me.tabledevices.devicetagColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsnameNull() As Boolean
            Return Me.IsNull(Me.tabledevices.nameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetnameNull()
            Me(Me.tabledevices.nameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsautosyncNull() As Boolean
            Return Me.IsNull(Me.tabledevices.autosyncColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetautosyncNull()
            Me(Me.tabledevices.autosyncColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncdirNull() As Boolean
            Return Me.IsNull(Me.tabledevices.syncdirColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncdirNull()
            Me(Me.tabledevices.syncdirColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdevicespecificsettingsNull() As Boolean
            Return Me.IsNull(Me.tabledevices.devicespecificsettingsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdevicespecificsettingsNull()
            Me(Me.tabledevices.devicespecificsettingsColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class feedcategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedcategories As feedcategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedcategories = CType(Me.Table,feedcategoriesDataTable)
        End Sub
        
    End Class
    
End Class
