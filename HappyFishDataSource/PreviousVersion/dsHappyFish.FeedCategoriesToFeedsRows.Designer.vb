Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedcategoriesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property categoryid() As Long
            Get
                Return CType(Me(Me.tablefeedcategories.categoryidColumn),Long)
            End Get
            Set
                Me(Me.tablefeedcategories.categoryidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeedcategories.feedidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedcategories.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property category() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedcategories.categoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'category' in table 'feedcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedcategories.categoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedcategories.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'feedcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedcategories.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedcategories.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedcategories.feedidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscategoryNull() As Boolean
            Return Me.IsNull(Me.tablefeedcategories.categoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcategoryNull()
            Me(Me.tablefeedcategories.categoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tablefeedcategories.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tablefeedcategories.domainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedgroupmembershipRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedgroupmembership As feedgroupmembershipDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedgroupmembership = CType(Me.Table,feedgroupmembershipDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property membershipid() As Long
            Get
                Return CType(Me(Me.tablefeedgroupmembership.membershipidColumn),Long)
            End Get
            Set
                Me(Me.tablefeedgroupmembership.membershipidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedgroupid() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeedgroupmembership.feedgroupidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedgroupid' in table 'feedgroupmembership' is DBNull"& _ 
                            ".", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedgroupmembership.feedgroupidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeedgroupmembership.feedidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedgroupmembership' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedgroupmembership.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedgroupidNull() As Boolean
            Return Me.IsNull(Me.tablefeedgroupmembership.feedgroupidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedgroupidNull()
            Me(Me.tablefeedgroupmembership.feedgroupidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedgroupmembership.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedgroupmembership.feedidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedgroupsRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedgroups As feedgroupsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedgroups = CType(Me.Table,feedgroupsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedgroupid() As Long
            Get
                Return CType(Me(Me.tablefeedgroups.feedgroupidColumn),Long)
            End Get
            Set
                Me(Me.tablefeedgroups.feedgroupidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property groupname() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeedgroups.groupnameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'groupname' in table 'feedgroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedgroups.groupnameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property forecolor() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeedgroups.forecolorColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'forecolor' in table 'feedgroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedgroups.forecolorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property backcolor() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeedgroups.backcolorColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'backcolor' in table 'feedgroups' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedgroups.backcolorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsgroupnameNull() As Boolean
            Return Me.IsNull(Me.tablefeedgroups.groupnameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetgroupnameNull()
            Me(Me.tablefeedgroups.groupnameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsforecolorNull() As Boolean
            Return Me.IsNull(Me.tablefeedgroups.forecolorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetforecolorNull()
            Me(Me.tablefeedgroups.forecolorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsbackcolorNull() As Boolean
            Return Me.IsNull(Me.tablefeedgroups.backcolorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetbackcolorNull()
            Me(Me.tablefeedgroups.backcolorColumn) = Global.System.Convert.DBNull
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
        Public Property feedid() As Long
            Get
                Return CType(Me(Me.tablefeeds.feedidColumn),Long)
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
        Public Property scheduleType() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.scheduleTypeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'scheduleType' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.scheduleTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property skipDownload() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.skipDownloadColumn),Long)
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
        Public Property pubdate() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.pubdateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pubdate' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.pubdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastbuilddate() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.lastbuilddateColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lastbuilddate' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.lastbuilddateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ttl() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.ttlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ttl' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.ttlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property rating() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.ratingColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'rating' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.ratingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property skiphours() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.skiphoursColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'skiphours' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.skiphoursColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property skipdays() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.skipdaysColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'skipdays' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.skipdaysColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autodeletetype() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeletetypeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeletetype' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeletetypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autodeleteintervalcount() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeleteintervalcountColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeleteintervalcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeleteintervalcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autodeleteinterval() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeleteintervalColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeleteinterval' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeleteintervalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keepcount() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.keepcountColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'keepcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.keepcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property retainenclosures() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.retainenclosuresColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'retainenclosures' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.retainenclosuresColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property lastpruned() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.lastprunedColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'lastpruned' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.lastprunedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property changegenre() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changegenreColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changegenre' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changegenreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property genre() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.genreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'genre' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.genreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property renamefilestomatchitemtitle() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.renamefilestomatchitemtitleColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'renamefilestomatchitemtitle' in table 'feeds' is DBNull."& _ 
                            "", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.renamefilestomatchitemtitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checklast() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checklastColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checklast' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checklastColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checknext() As Date
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checknextColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checknext' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checknextColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkintervalunit() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checkintervalunitColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkintervalunit' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checkintervalunitColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
