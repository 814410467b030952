Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ttl() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.ttlColumn),Integer)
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
        Public Property autodeletetype() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeletetypeColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeletetype' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeletetypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autodeleteintervalcount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeleteintervalcountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeleteintervalcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeleteintervalcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property autodeleteinterval() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.autodeleteintervalColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'autodeleteinterval' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.autodeleteintervalColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property keepcount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.keepcountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'keepcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.keepcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property retainenclosures() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.retainenclosuresColumn),Integer)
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
        Public Property changeid3title() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changeid3titleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changeid3title' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changeid3titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id3title() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.id3titleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id3title' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.id3titleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property changeid3artist() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changeid3artistColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changeid3artist' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changeid3artistColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id3artist() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.id3artistColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id3artist' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.id3artistColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property changeid3album() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changeid3albumColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changeid3album' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changeid3albumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id3album() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.id3albumColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id3album' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.id3albumColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property changeid3year() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changeid3yearColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changeid3year' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changeid3yearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id3year() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.id3yearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id3year' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.id3yearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property changeid3genre() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.changeid3genreColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'changeid3genre' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.changeid3genreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property id3genre() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.id3genreColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'id3genre' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.id3genreColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property renamefilestomatchitemtitle() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.renamefilestomatchitemtitleColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'renamefilestomatchitemtitle' in table 'feeds' is DBNull.", e)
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
        Public Property checkintervalunit() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checkintervalunitColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkintervalunit' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checkintervalunitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkintervalcount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checkintervalcountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkintervalcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checkintervalcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property checkstarttime() As Long
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.checkstarttimeColumn),Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkstarttime' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.checkstarttimeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property downloadcount() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.downloadcountColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'downloadcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.downloadcountColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imageurl() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imageurlColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imageurl' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imageurlColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imagetitle() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imagetitleColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagetitle' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imagetitleColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imagelink() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imagelinkColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagelink' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imagelinkColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imagewidth() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imagewidthColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagewidth' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imagewidthColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imageheight() As Integer
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imageheightColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imageheight' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imageheightColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property imagedescription() As String
            Get
                Try 
                    Return CType(Me(Me.tablefeeds.imagedescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagedescription' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tablefeeds.imagedescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsfeedURLNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.feedURLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetfeedURLNull()
            Me(Me.tablefeeds.feedURLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdateAddedNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.dateAddedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdateAddedNull()
            Me(Me.tablefeeds.dateAddedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslocalDirectoryNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.localDirectoryColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlocalDirectoryNull()
            Me(Me.tablefeeds.localDirectoryColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsscheduleTypeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.scheduleTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetscheduleTypeNull()
            Me(Me.tablefeeds.scheduleTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsskipDownloadNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skipDownloadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetskipDownloadNull()
            Me(Me.tablefeeds.skipDownloadColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.titleColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SettitleNull()
            Me(Me.tablefeeds.titleColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslinkNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.linkColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlinkNull()
            Me(Me.tablefeeds.linkColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.descriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetdescriptionNull()
            Me(Me.tablefeeds.descriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslanguageNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.languageColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlanguageNull()
            Me(Me.tablefeeds.languageColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IscopyrightNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.copyrightColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetcopyrightNull()
            Me(Me.tablefeeds.copyrightColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsmanagingEditorNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.managingEditorColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetmanagingEditorNull()
            Me(Me.tablefeeds.managingEditorColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IswebMasterNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.webMasterColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetwebMasterNull()
            Me(Me.tablefeeds.webMasterColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IspubdateNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.pubdateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetpubdateNull()
            Me(Me.tablefeeds.pubdateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IslastbuilddateNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.lastbuilddateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetlastbuilddateNull()
            Me(Me.tablefeeds.lastbuilddateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsttlNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.ttlColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetttlNull()
            Me(Me.tablefeeds.ttlColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsratingNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.ratingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetratingNull()
            Me(Me.tablefeeds.ratingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsskiphoursNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skiphoursColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetskiphoursNull()
            Me(Me.tablefeeds.skiphoursColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsskipdaysNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skipdaysColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetskipdaysNull()
            Me(Me.tablefeeds.skipdaysColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsautodeletetypeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeletetypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetautodeletetypeNull()
            Me(Me.tablefeeds.autodeletetypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsautodeleteintervalcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeleteintervalcountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetautodeleteintervalcountNull()
            Me(Me.tablefeeds.autodeleteintervalcountColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsautodeleteintervalNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeleteintervalColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetautodeleteintervalNull()
            Me(Me.tablefeeds.autodeleteintervalColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskeepcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.keepcountColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkeepcountNull()
            Me(Me.tablefeeds.keepcountColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
