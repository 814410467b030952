Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class applicationSettingsRow
        Inherits Global.System.Data.DataRow
        
        Private tableapplicationSettings As applicationSettingsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableapplicationSettings = CType(Me.Table,applicationSettingsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property appSettingID() As Integer
            Get
                Return CType(Me(Me.tableapplicationSettings.appSettingIDColumn),Integer)
            End Get
            Set
                Me(Me.tableapplicationSettings.appSettingIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property installationID() As String
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.installationIDColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'installationID' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.installationIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property timerOn() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.timerOnColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'timerOn' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.timerOnColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suppressAutoFamiliarize() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.suppressAutoFamiliarizeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suppressAutoFamiliarize' in table 'applicationSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.suppressAutoFamiliarizeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncIfNewMaterial() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.syncIfNewMaterialColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncIfNewMaterial' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.syncIfNewMaterialColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showUnreadOnly() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.showUnreadOnlyColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showUnreadOnly' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.showUnreadOnlyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showItemType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.showItemTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showItemType' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.showItemTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property operatingMode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.operatingModeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'operatingMode' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.operatingModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property downloadMode() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.downloadModeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'downloadMode' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.downloadModeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property defaultSavePath() As String
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.defaultSavePathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'defaultSavePath' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.defaultSavePathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property makeSubDirs() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.makeSubDirsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'makeSubDirs' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.makeSubDirsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property devicePollAtStartup() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.devicePollAtStartupColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'devicePollAtStartup' in table 'applicationSettings' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.devicePollAtStartupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property locationX() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.locationXColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'locationX' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.locationXColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property locationY() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.locationYColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'locationY' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.locationYColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property winWidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.winWidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'winWidth' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.winWidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property winHeight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.winHeightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'winHeight' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.winHeightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property suppressFeedCheckResult() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.suppressFeedCheckResultColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'suppressFeedCheckResult' in table 'applicationSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.suppressFeedCheckResultColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property playnotificationsound() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.playnotificationsoundColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'playnotificationsound' in table 'applicationSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.playnotificationsoundColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property downloadTimeout() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.downloadTimeoutColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'downloadTimeout' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.downloadTimeoutColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property resumeDownloads() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.resumeDownloadsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'resumeDownloads' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.resumeDownloadsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property maxSimultaneousDownloads() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.maxSimultaneousDownloadsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'maxSimultaneousDownloads' in table 'applicationSettings' is DB"& _ 
                            "Null.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.maxSimultaneousDownloadsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkIntervalUnit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.checkIntervalUnitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkIntervalUnit' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.checkIntervalUnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkIntervalCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.checkIntervalCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkIntervalCount' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.checkIntervalCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkStartTime() As Long
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.checkStartTimeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkStartTime' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.checkStartTimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property browserHomePageOption() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.browserHomePageOptionColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'browserHomePageOption' in table 'applicationSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.browserHomePageOptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property customHomePage() As String
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.customHomePageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'customHomePage' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.customHomePageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showFeedDetails() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.showFeedDetailsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showFeedDetails' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.showFeedDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property showItemDetails() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.showItemDetailsColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'showItemDetails' in table 'applicationSettings' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.showItemDetailsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property defaultSyncItemCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableapplicationSettings.defaultSyncItemCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'defaultSyncItemCount' in table 'applicationSettings' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tableapplicationSettings.defaultSyncItemCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsinstallationIDNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.installationIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetinstallationIDNull()
            Me(Me.tableapplicationSettings.installationIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstimerOnNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.timerOnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettimerOnNull()
            Me(Me.tableapplicationSettings.timerOnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuppressAutoFamiliarizeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.suppressAutoFamiliarizeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuppressAutoFamiliarizeNull()
            Me(Me.tableapplicationSettings.suppressAutoFamiliarizeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncIfNewMaterialNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.syncIfNewMaterialColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncIfNewMaterialNull()
            Me(Me.tableapplicationSettings.syncIfNewMaterialColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowUnreadOnlyNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.showUnreadOnlyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowUnreadOnlyNull()
            Me(Me.tableapplicationSettings.showUnreadOnlyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowItemTypeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.showItemTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowItemTypeNull()
            Me(Me.tableapplicationSettings.showItemTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsoperatingModeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.operatingModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetoperatingModeNull()
            Me(Me.tableapplicationSettings.operatingModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdownloadModeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.downloadModeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdownloadModeNull()
            Me(Me.tableapplicationSettings.downloadModeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdefaultSavePathNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.defaultSavePathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdefaultSavePathNull()
            Me(Me.tableapplicationSettings.defaultSavePathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmakeSubDirsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.makeSubDirsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmakeSubDirsNull()
            Me(Me.tableapplicationSettings.makeSubDirsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdevicePollAtStartupNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.devicePollAtStartupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdevicePollAtStartupNull()
            Me(Me.tableapplicationSettings.devicePollAtStartupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocationXNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.locationXColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocationXNull()
            Me(Me.tableapplicationSettings.locationXColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocationYNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.locationYColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocationYNull()
            Me(Me.tableapplicationSettings.locationYColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswinWidthNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.winWidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwinWidthNull()
            Me(Me.tableapplicationSettings.winWidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswinHeightNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.winHeightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwinHeightNull()
            Me(Me.tableapplicationSettings.winHeightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssuppressFeedCheckResultNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.suppressFeedCheckResultColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsuppressFeedCheckResultNull()
            Me(Me.tableapplicationSettings.suppressFeedCheckResultColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsplaynotificationsoundNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.playnotificationsoundColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetplaynotificationsoundNull()
            Me(Me.tableapplicationSettings.playnotificationsoundColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdownloadTimeoutNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.downloadTimeoutColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdownloadTimeoutNull()
            Me(Me.tableapplicationSettings.downloadTimeoutColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsresumeDownloadsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.resumeDownloadsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetresumeDownloadsNull()
            Me(Me.tableapplicationSettings.resumeDownloadsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmaxSimultaneousDownloadsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.maxSimultaneousDownloadsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmaxSimultaneousDownloadsNull()
            Me(Me.tableapplicationSettings.maxSimultaneousDownloadsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckIntervalUnitNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.checkIntervalUnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckIntervalUnitNull()
            Me(Me.tableapplicationSettings.checkIntervalUnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckIntervalCountNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.checkIntervalCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckIntervalCountNull()
            Me(Me.tableapplicationSettings.checkIntervalCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckStartTimeNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.checkStartTimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckStartTimeNull()
            Me(Me.tableapplicationSettings.checkStartTimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbrowserHomePageOptionNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.browserHomePageOptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbrowserHomePageOptionNull()
            Me(Me.tableapplicationSettings.browserHomePageOptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscustomHomePageNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.customHomePageColumn)
        End Function
        
    End Class
    
End Class
