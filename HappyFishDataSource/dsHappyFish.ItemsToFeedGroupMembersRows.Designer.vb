Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class itemsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property sourceurl() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.sourceurlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'sourceurl' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.sourceurlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property isread() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.isreadColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'isread' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.isreadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dateaquired() As Date
            Get
                Try 
                    Return CType(Me(Me.tableitems.dateaquiredColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dateaquired' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.dateaquiredColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deleted() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.deletedColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deleted' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.deletedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property hfcomment() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.hfcommentColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'hfcomment' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.hfcommentColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosureurl() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosureurlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosureurl' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosureurlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosurelength() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurelengthColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosurelength' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosurelengthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosurefiletype() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurefiletypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosurefiletype' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosurefiletypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosurelocalpath() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurelocalpathColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosurelocalpath' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosurelocalpathColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosuredownloaddate() As Date
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosuredownloaddateColumn),Date)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosuredownloaddate' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosuredownloaddateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property enclosurestate() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurestateColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosurestate' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosurestateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemcolor() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitems.itemcolorColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemcolor' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.itemcolorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tableitems.feedidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedidNull()
            Me(Me.tableitems.feedidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tableitems.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tableitems.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslinkNull() As Boolean
            Return Me.IsNull(Me.tableitems.linkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlinkNull()
            Me(Me.tableitems.linkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tableitems.descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tableitems.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsauthorNull() As Boolean
            Return Me.IsNull(Me.tableitems.authorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetauthorNull()
            Me(Me.tableitems.authorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscommentsNull() As Boolean
            Return Me.IsNull(Me.tableitems.commentsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcommentsNull()
            Me(Me.tableitems.commentsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsguidNull() As Boolean
            Return Me.IsNull(Me.tableitems.guidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetguidNull()
            Me(Me.tableitems.guidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsispermalinkNull() As Boolean
            Return Me.IsNull(Me.tableitems.ispermalinkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetispermalinkNull()
            Me(Me.tableitems.ispermalinkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspubdateNull() As Boolean
            Return Me.IsNull(Me.tableitems.pubdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpubdateNull()
            Me(Me.tableitems.pubdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssourceNull() As Boolean
            Return Me.IsNull(Me.tableitems.sourceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsourceNull()
            Me(Me.tableitems.sourceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssourceurlNull() As Boolean
            Return Me.IsNull(Me.tableitems.sourceurlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsourceurlNull()
            Me(Me.tableitems.sourceurlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsisreadNull() As Boolean
            Return Me.IsNull(Me.tableitems.isreadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetisreadNull()
            Me(Me.tableitems.isreadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdateaquiredNull() As Boolean
            Return Me.IsNull(Me.tableitems.dateaquiredColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdateaquiredNull()
            Me(Me.tableitems.dateaquiredColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeletedNull() As Boolean
            Return Me.IsNull(Me.tableitems.deletedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeletedNull()
            Me(Me.tableitems.deletedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IshfcommentNull() As Boolean
            Return Me.IsNull(Me.tableitems.hfcommentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SethfcommentNull()
            Me(Me.tableitems.hfcommentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosureurlNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosureurlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosureurlNull()
            Me(Me.tableitems.enclosureurlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosurelengthNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosurelengthColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosurelengthNull()
            Me(Me.tableitems.enclosurelengthColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosurefiletypeNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosurefiletypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosurefiletypeNull()
            Me(Me.tableitems.enclosurefiletypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosurelocalpathNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosurelocalpathColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosurelocalpathNull()
            Me(Me.tableitems.enclosurelocalpathColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosuredownloaddateNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosuredownloaddateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosuredownloaddateNull()
            Me(Me.tableitems.enclosuredownloaddateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsenclosurestateNull() As Boolean
            Return Me.IsNull(Me.tableitems.enclosurestateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetenclosurestateNull()
            Me(Me.tableitems.enclosurestateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsitemcolorNull() As Boolean
            Return Me.IsNull(Me.tableitems.itemcolorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetitemcolorNull()
            Me(Me.tableitems.itemcolorColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class itemSynchronizationsRow
        Inherits Global.System.Data.DataRow
        
        Private tableitemSynchronizations As itemSynchronizationsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitemSynchronizations = CType(Me.Table,itemSynchronizationsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemsyncid() As Integer
            Get
                Return CType(Me(Me.tableitemSynchronizations.itemsyncidColumn),Integer)
            End Get
            Set
                Me(Me.tableitemSynchronizations.itemsyncidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemSynchronizations.itemidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemid' in table 'itemSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemSynchronizations.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deviceid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemSynchronizations.deviceidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deviceid' in table 'itemSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemSynchronizations.deviceidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dosync() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemSynchronizations.dosyncColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dosync' in table 'itemSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemSynchronizations.dosyncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncdone() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemSynchronizations.syncdoneColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncdone' in table 'itemSynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemSynchronizations.syncdoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsitemidNull() As Boolean
            Return Me.IsNull(Me.tableitemSynchronizations.itemidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetitemidNull()
            Me(Me.tableitemSynchronizations.itemidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeviceidNull() As Boolean
            Return Me.IsNull(Me.tableitemSynchronizations.deviceidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeviceidNull()
            Me(Me.tableitemSynchronizations.deviceidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdosyncNull() As Boolean
            Return Me.IsNull(Me.tableitemSynchronizations.dosyncColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdosyncNull()
            Me(Me.tableitemSynchronizations.dosyncColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncdoneNull() As Boolean
            Return Me.IsNull(Me.tableitemSynchronizations.syncdoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncdoneNull()
            Me(Me.tableitemSynchronizations.syncdoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class itemTagsRow
        Inherits Global.System.Data.DataRow
        
        Private tableitemTags As itemTagsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitemTags = CType(Me.Table,itemTagsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemtagid() As Integer
            Get
                Return CType(Me(Me.tableitemTags.itemtagidColumn),Integer)
            End Get
            Set
                Me(Me.tableitemTags.itemtagidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tagid() As Integer
            Get
                Try 
                    Return CType(Me(Me.tableitemTags.tagidColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tagid' in table 'itemTags' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemTags.tagidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstagidNull() As Boolean
            Return Me.IsNull(Me.tableitemTags.tagidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettagidNull()
            Me(Me.tableitemTags.tagidColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class searchesRow
        Inherits Global.System.Data.DataRow
        
        Private tablesearches As searchesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesearches = CType(Me.Table,searchesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchID() As Integer
            Get
                Return CType(Me(Me.tablesearches.searchIDColumn),Integer)
            End Get
            Set
                Me(Me.tablesearches.searchIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchTitle() As String
            Get
                Return CType(Me(Me.tablesearches.searchTitleColumn),String)
            End Get
            Set
                Me(Me.tablesearches.searchTitleColumn) = value
            End Set
        End Property
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class searchRulesRow
        Inherits Global.System.Data.DataRow
        
        Private tablesearchRules As searchRulesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablesearchRules = CType(Me.Table,searchRulesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchRuleID() As Integer
            Get
                Return CType(Me(Me.tablesearchRules.searchRuleIDColumn),Integer)
            End Get
            Set
                Me(Me.tablesearchRules.searchRuleIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchRule() As Byte()
            Get
                Try 
                    Return CType(Me(Me.tablesearchRules.searchRuleColumn),Byte())
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'searchRule' in table 'searchRules' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesearchRules.searchRuleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchSequence() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesearchRules.searchSequenceColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'searchSequence' in table 'searchRules' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesearchRules.searchSequenceColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property searchID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablesearchRules.searchIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'searchID' in table 'searchRules' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablesearchRules.searchIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssearchRuleNull() As Boolean
            Return Me.IsNull(Me.tablesearchRules.searchRuleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsearchRuleNull()
            Me(Me.tablesearchRules.searchRuleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssearchSequenceNull() As Boolean
            Return Me.IsNull(Me.tablesearchRules.searchSequenceColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsearchSequenceNull()
            Me(Me.tablesearchRules.searchSequenceColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssearchIDNull() As Boolean
            Return Me.IsNull(Me.tablesearchRules.searchIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsearchIDNull()
            Me(Me.tablesearchRules.searchIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tagsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletags As tagsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletags = CType(Me.Table,tagsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tagid() As Integer
            Get
                Return CType(Me(Me.tabletags.tagidColumn),Integer)
            End Get
            Set
                Me(Me.tabletags.tagidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tag() As String
            Get
                Try 
                    Return CType(Me(Me.tabletags.tagColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'tag' in table 'tags' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletags.tagColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstagNull() As Boolean
            Return Me.IsNull(Me.tabletags.tagColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettagNull()
            Me(Me.tabletags.tagColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class feedGroupMembersRow
        Inherits Global.System.Data.DataRow
        
        Private tablefeedGroupMembers As feedGroupMembersDataTable
        
    End Class
    
End Class
