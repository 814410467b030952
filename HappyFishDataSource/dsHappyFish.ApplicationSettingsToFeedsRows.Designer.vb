Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class applicationSettingsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcustomHomePageNull()
            Me(Me.tableapplicationSettings.customHomePageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowFeedDetailsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.showFeedDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowFeedDetailsNull()
            Me(Me.tableapplicationSettings.showFeedDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsshowItemDetailsNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.showItemDetailsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetshowItemDetailsNull()
            Me(Me.tableapplicationSettings.showItemDetailsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdefaultSyncItemCountNull() As Boolean
            Return Me.IsNull(Me.tableapplicationSettings.defaultSyncItemCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdefaultSyncItemCountNull()
            Me(Me.tableapplicationSettings.defaultSyncItemCountColumn) = Global.System.Convert.DBNull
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
        Public Property deviceid() As Integer
            Get
                Return CType(Me(Me.tabledevices.deviceidColumn),Integer)
            End Get
            Set
                Me(Me.tabledevices.deviceidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property devicetype() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledevices.devicetypeColumn),Integer)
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
        Public Property autosync() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabledevices.autosyncColumn),Integer)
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
    Public Class feedCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedCategories As feedCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedCategories = CType(Me.Table,feedCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property categoryid() As Integer
            Get
                Return CType(Me(Me.tablefeedCategories.categoryidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeedCategories.categoryidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedCategories.feedidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedCategories.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property category() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedCategories.categoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'category' in table 'feedCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedCategories.categoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedCategories.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'feedCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedCategories.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedCategories.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedCategories.feedidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscategoryNull() As Boolean
            Return Me.IsNull(Me.tablefeedCategories.categoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcategoryNull()
            Me(Me.tablefeedCategories.categoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tablefeedCategories.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tablefeedCategories.domainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedGroupMembershipRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedGroupMembership As feedGroupMembershipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedGroupMembership = CType(Me.Table,feedGroupMembershipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property membershipid() As Integer
            Get
                Return CType(Me(Me.tablefeedGroupMembership.membershipidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeedGroupMembership.membershipidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedgroupid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroupMembership.feedgroupidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedgroupid' in table 'feedGroupMembership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroupMembership.feedgroupidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroupMembership.feedidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedGroupMembership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroupMembership.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property issearch() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroupMembership.issearchColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'issearch' in table 'feedGroupMembership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroupMembership.issearchColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedgroupidNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroupMembership.feedgroupidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedgroupidNull()
            Me(Me.tablefeedGroupMembership.feedgroupidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroupMembership.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedGroupMembership.feedidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsissearchNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroupMembership.issearchColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetissearchNull()
            Me(Me.tablefeedGroupMembership.issearchColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedGroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedGroups As feedGroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedGroups = CType(Me.Table,feedGroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedgroupid() As Integer
            Get
                Return CType(Me(Me.tablefeedGroups.feedgroupidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeedGroups.feedgroupidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property groupname() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroups.groupnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'groupname' in table 'feedGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroups.groupnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property forecolor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroups.forecolorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'forecolor' in table 'feedGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroups.forecolorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property backcolor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedGroups.backcolorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'backcolor' in table 'feedGroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedGroups.backcolorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgroupnameNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroups.groupnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgroupnameNull()
            Me(Me.tablefeedGroups.groupnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsforecolorNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroups.forecolorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetforecolorNull()
            Me(Me.tablefeedGroups.forecolorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbackcolorNull() As Boolean
            Return Me.IsNull(Me.tablefeedGroups.backcolorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbackcolorNull()
            Me(Me.tablefeedGroups.backcolorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class feedsRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeeds As feedsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeeds = CType(Me.Table,feedsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Integer
            Get
                Return CType(Me(Me.tablefeeds.feedidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeeds.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedURL() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.feedURLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedURL' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.feedURLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dateAdded() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.dateAddedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateAdded' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.dateAddedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property localDirectory() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.localDirectoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'localDirectory' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.localDirectoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property scheduleType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.scheduleTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'scheduleType' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.scheduleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property skipDownload() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.skipDownloadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'skipDownload' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.skipDownloadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'title' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property link() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.linkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'link' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.linkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property language() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.languageColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'language' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.languageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property copyright() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.copyrightColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'copyright' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.copyrightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property managingEditor() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.managingEditorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'managingEditor' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.managingEditorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property webMaster() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.webMasterColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'webMaster' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.webMasterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pubdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.pubdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pubdate' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.pubdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastbuilddate() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.lastbuilddateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lastbuilddate' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.lastbuilddateColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
