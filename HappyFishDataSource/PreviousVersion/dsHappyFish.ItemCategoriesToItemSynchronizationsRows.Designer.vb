Option Strict Off
Option Explicit On

Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class itemcategoriesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitemcategories.itemidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemid' in table 'itemcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemcategories.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property category() As String
            Get
                Try 
                    Return CType(Me(Me.tableitemcategories.categoryColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'category' in table 'itemcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemcategories.categoryColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property domain() As String
            Get
                Try 
                    Return CType(Me(Me.tableitemcategories.domainColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'domain' in table 'itemcategories' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemcategories.domainColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsitemidNull() As Boolean
            Return Me.IsNull(Me.tableitemcategories.itemidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetitemidNull()
            Me(Me.tableitemcategories.itemidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscategoryNull() As Boolean
            Return Me.IsNull(Me.tableitemcategories.categoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcategoryNull()
            Me(Me.tableitemcategories.categoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdomainNull() As Boolean
            Return Me.IsNull(Me.tableitemcategories.domainColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdomainNull()
            Me(Me.tableitemcategories.domainColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class itemsRow
        Inherits Global.System.Data.DataRow
        
        Private tableitems As itemsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitems = CType(Me.Table,itemsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Long
            Get
                Return CType(Me(Me.tableitems.itemidColumn),Long)
            End Get
            Set
                Me(Me.tableitems.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property feedid() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.feedidColumn),Long)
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
        Public Property ispermalink() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.ispermalinkColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ispermalink' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.ispermalinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property pubdate() As String
            Get
                Try 
                    Return CType(Me(Me.tableitems.pubdateColumn),String)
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
        Public Property isread() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.isreadColumn),Long)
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
        Public Property deleted() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.deletedColumn),Long)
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
        Public Property enclosurelength() As Double
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurelengthColumn),Double)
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
        Public Property enclosurestate() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitems.enclosurestateColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'enclosurestate' in table 'items' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitems.enclosurestateColumn) = value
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
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class itemsynchronizationsRow
        Inherits Global.System.Data.DataRow
        
        Private tableitemsynchronizations As itemsynchronizationsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitemsynchronizations = CType(Me.Table,itemsynchronizationsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemsyncid() As Long
            Get
                Return CType(Me(Me.tableitemsynchronizations.itemsyncidColumn),Long)
            End Get
            Set
                Me(Me.tableitemsynchronizations.itemsyncidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property itemid() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitemsynchronizations.itemidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'itemid' in table 'itemsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemsynchronizations.itemidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property deviceid() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitemsynchronizations.deviceidColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deviceid' in table 'itemsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemsynchronizations.deviceidColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property dosync() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitemsynchronizations.dosyncColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dosync' in table 'itemsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemsynchronizations.dosyncColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property syncdone() As Long
            Get
                Try 
                    Return CType(Me(Me.tableitemsynchronizations.syncdoneColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncdone' in table 'itemsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tableitemsynchronizations.syncdoneColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsitemidNull() As Boolean
            Return Me.IsNull(Me.tableitemsynchronizations.itemidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetitemidNull()
            Me(Me.tableitemsynchronizations.itemidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdeviceidNull() As Boolean
            Return Me.IsNull(Me.tableitemsynchronizations.deviceidColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdeviceidNull()
            Me(Me.tableitemsynchronizations.deviceidColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdosyncNull() As Boolean
            Return Me.IsNull(Me.tableitemsynchronizations.dosyncColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdosyncNull()
            Me(Me.tableitemsynchronizations.dosyncColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IssyncdoneNull() As Boolean
            Return Me.IsNull(Me.tableitemsynchronizations.syncdoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetsyncdoneNull()
            Me(Me.tableitemsynchronizations.syncdoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
End Class
