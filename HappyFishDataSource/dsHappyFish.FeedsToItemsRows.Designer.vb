Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsretainenclosuresNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.retainenclosuresColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetretainenclosuresNull()
            Me(Me.tablefeeds.retainenclosuresColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslastprunedNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.lastprunedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlastprunedNull()
            Me(Me.tablefeeds.lastprunedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischangeid3titleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changeid3titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchangeid3titleNull()
            Me(Me.tablefeeds.changeid3titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid3titleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.id3titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid3titleNull()
            Me(Me.tablefeeds.id3titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischangeid3artistNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changeid3artistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchangeid3artistNull()
            Me(Me.tablefeeds.changeid3artistColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid3artistNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.id3artistColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid3artistNull()
            Me(Me.tablefeeds.id3artistColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischangeid3albumNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changeid3albumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchangeid3albumNull()
            Me(Me.tablefeeds.changeid3albumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid3albumNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.id3albumColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid3albumNull()
            Me(Me.tablefeeds.id3albumColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischangeid3yearNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changeid3yearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchangeid3yearNull()
            Me(Me.tablefeeds.changeid3yearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid3yearNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.id3yearColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid3yearNull()
            Me(Me.tablefeeds.id3yearColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Ischangeid3genreNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changeid3genreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setchangeid3genreNull()
            Me(Me.tablefeeds.changeid3genreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function Isid3genreNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.id3genreColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub Setid3genreNull()
            Me(Me.tablefeeds.id3genreColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrenamefilestomatchitemtitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.renamefilestomatchitemtitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrenamefilestomatchitemtitleNull()
            Me(Me.tablefeeds.renamefilestomatchitemtitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IschecklastNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checklastColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetchecklastNull()
            Me(Me.tablefeeds.checklastColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IschecknextNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checknextColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetchecknextNull()
            Me(Me.tablefeeds.checknextColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckintervalunitNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkintervalunitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckintervalunitNull()
            Me(Me.tablefeeds.checkintervalunitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckintervalcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkintervalcountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckintervalcountNull()
            Me(Me.tablefeeds.checkintervalcountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscheckstarttimeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkstarttimeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcheckstarttimeNull()
            Me(Me.tablefeeds.checkstarttimeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdownloadcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.downloadcountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdownloadcountNull()
            Me(Me.tablefeeds.downloadcountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimageurlNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imageurlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimageurlNull()
            Me(Me.tablefeeds.imageurlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimagetitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagetitleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimagetitleNull()
            Me(Me.tablefeeds.imagetitleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimagelinkNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagelinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimagelinkNull()
            Me(Me.tablefeeds.imagelinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimagewidthNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagewidthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimagewidthNull()
            Me(Me.tablefeeds.imagewidthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimageheightNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imageheightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimageheightNull()
            Me(Me.tablefeeds.imageheightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsimagedescriptionNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagedescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetimagedescriptionNull()
            Me(Me.tablefeeds.imagedescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedSynchronizationsRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedSynchronizations As feedSynchronizationsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedSynchronizations = CType(Me.Table,feedSynchronizationsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedsyncid() As Integer
            Get
                Return CType(Me(Me.tablefeedSynchronizations.feedsyncidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeedSynchronizations.feedsyncidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.feedidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deviceid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.deviceidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deviceid' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.deviceidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncProfileType() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.syncProfileTypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncProfileType' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.syncProfileTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property recentCount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.recentCountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'recentCount' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.recentCountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dosync() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.dosyncColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dosync' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.dosyncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncdone() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedSynchronizations.syncdoneColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncdone' in table 'feedSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedSynchronizations.syncdoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedSynchronizations.feedidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeviceidNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.deviceidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeviceidNull()
            Me(Me.tablefeedSynchronizations.deviceidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncProfileTypeNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.syncProfileTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncProfileTypeNull()
            Me(Me.tablefeedSynchronizations.syncProfileTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsrecentCountNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.recentCountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetrecentCountNull()
            Me(Me.tablefeedSynchronizations.recentCountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdosyncNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.dosyncColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdosyncNull()
            Me(Me.tablefeedSynchronizations.dosyncColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncdoneNull() As Boolean
            Return Me.IsNull(Me.tablefeedSynchronizations.syncdoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncdoneNull()
            Me(Me.tablefeedSynchronizations.syncdoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class feedTagsRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedTags As feedTagsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedTags = CType(Me.Table,feedTagsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedtagid() As Integer
            Get
                Return CType(Me(Me.tablefeedTags.feedtagidColumn),Integer)
            End Get
            Set
                Me(Me.tablefeedTags.feedtagidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tagid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeedTags.tagidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tagid' in table 'feedTags' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeedTags.tagidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstagidNull() As Boolean
            Return Me.IsNull(Me.tablefeedTags.tagidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettagidNull()
            Me(Me.tablefeedTags.tagidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class itemCategoriesRow
        Inherits Global.System.Data.DataRow
        
        Private tableitemCategories As itemCategoriesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitemCategories = CType(Me.Table,itemCategoriesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property categoryid() As Integer
            Get
                Return CType(Me(Me.tableitemCategories.categoryidColumn),Integer)
            End Get
            Set
                Me(Me.tableitemCategories.categoryidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemCategories.itemidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemid' in table 'itemCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemCategories.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property category() As String
            Get
                Try 
                    Return CType(Me(Me.tableitemCategories.categoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'category' in table 'itemCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemCategories.categoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableitemCategories.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'itemCategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemCategories.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsitemidNull() As Boolean
            Return Me.IsNull(Me.tableitemCategories.itemidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetitemidNull()
            Me(Me.tableitemCategories.itemidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscategoryNull() As Boolean
            Return Me.IsNull(Me.tableitemCategories.categoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcategoryNull()
            Me(Me.tableitemCategories.categoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tableitemCategories.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tableitemCategories.domainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class itemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableitems As itemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitems = CType(Me.Table,itemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Integer
            Get
                Return CType(Me(Me.tableitems.itemidColumn),Integer)
            End Get
            Set
                Me(Me.tableitems.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.feedidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.feedidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property title() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'title' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property link() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.linkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'link' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.linkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property description() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.descriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'description' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.descriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property author() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.authorColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'author' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.authorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property comments() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.commentsColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'comments' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.commentsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property guid() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.guidColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'guid' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.guidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ispermalink() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.ispermalinkColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ispermalink' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.ispermalinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pubdate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableitems.pubdateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'pubdate' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.pubdateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property source() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.sourceColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'source' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.sourceColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
