Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet

    Partial Public Class feedsRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property checkintervalcount() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeeds.checkintervalcountColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkintervalcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeeds.checkintervalcountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property checkstarttime() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeeds.checkstarttimeColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'checkstarttime' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeeds.checkstarttimeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property downloadcount() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeeds.downloadcountColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'downloadcount' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeeds.downloadcountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imageurl() As String
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imageurlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imageurl' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablefeeds.imageurlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imagetitle() As String
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imagetitleColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagetitle' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablefeeds.imagetitleColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imagelink() As String
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imagelinkColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagelink' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablefeeds.imagelinkColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imagewidth() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imagewidthColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagewidth' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeeds.imagewidthColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imageheight() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imageheightColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imageheight' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeeds.imageheightColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property imagedescription() As String
            Get
                Try
                    Return CType(Me(Me.tablefeeds.imagedescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'imagedescription' in table 'feeds' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tablefeeds.imagedescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfeedURLNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.feedURLColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfeedURLNull()
            Me(Me.tablefeeds.feedURLColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdateAddedNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.dateAddedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdateAddedNull()
            Me(Me.tablefeeds.dateAddedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslocalDirectoryNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.localDirectoryColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlocalDirectoryNull()
            Me(Me.tablefeeds.localDirectoryColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsscheduleTypeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.scheduleTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetscheduleTypeNull()
            Me(Me.tablefeeds.scheduleTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsskipDownloadNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skipDownloadColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetskipDownloadNull()
            Me(Me.tablefeeds.skipDownloadColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IstitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.titleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SettitleNull()
            Me(Me.tablefeeds.titleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslinkNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.linkColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlinkNull()
            Me(Me.tablefeeds.linkColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdescriptionNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.descriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdescriptionNull()
            Me(Me.tablefeeds.descriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslanguageNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.languageColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlanguageNull()
            Me(Me.tablefeeds.languageColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscopyrightNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.copyrightColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcopyrightNull()
            Me(Me.tablefeeds.copyrightColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsmanagingEditorNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.managingEditorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetmanagingEditorNull()
            Me(Me.tablefeeds.managingEditorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IswebMasterNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.webMasterColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetwebMasterNull()
            Me(Me.tablefeeds.webMasterColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IspubdateNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.pubdateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetpubdateNull()
            Me(Me.tablefeeds.pubdateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslastbuilddateNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.lastbuilddateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlastbuilddateNull()
            Me(Me.tablefeeds.lastbuilddateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsttlNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.ttlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetttlNull()
            Me(Me.tablefeeds.ttlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsratingNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.ratingColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetratingNull()
            Me(Me.tablefeeds.ratingColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsskiphoursNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skiphoursColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetskiphoursNull()
            Me(Me.tablefeeds.skiphoursColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsskipdaysNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.skipdaysColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetskipdaysNull()
            Me(Me.tablefeeds.skipdaysColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsautodeletetypeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeletetypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetautodeletetypeNull()
            Me(Me.tablefeeds.autodeletetypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsautodeleteintervalcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeleteintervalcountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetautodeleteintervalcountNull()
            Me(Me.tablefeeds.autodeleteintervalcountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsautodeleteintervalNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.autodeleteintervalColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetautodeleteintervalNull()
            Me(Me.tablefeeds.autodeleteintervalColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IskeepcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.keepcountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetkeepcountNull()
            Me(Me.tablefeeds.keepcountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsretainenclosuresNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.retainenclosuresColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetretainenclosuresNull()
            Me(Me.tablefeeds.retainenclosuresColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IslastprunedNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.lastprunedColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetlastprunedNull()
            Me(Me.tablefeeds.lastprunedColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IschangegenreNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.changegenreColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetchangegenreNull()
            Me(Me.tablefeeds.changegenreColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsgenreNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.genreColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetgenreNull()
            Me(Me.tablefeeds.genreColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrenamefilestomatchitemtitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.renamefilestomatchitemtitleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrenamefilestomatchitemtitleNull()
            Me(Me.tablefeeds.renamefilestomatchitemtitleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IschecklastNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checklastColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetchecklastNull()
            Me(Me.tablefeeds.checklastColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IschecknextNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checknextColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetchecknextNull()
            Me(Me.tablefeeds.checknextColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscheckintervalunitNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkintervalunitColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcheckintervalunitNull()
            Me(Me.tablefeeds.checkintervalunitColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscheckintervalcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkintervalcountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcheckintervalcountNull()
            Me(Me.tablefeeds.checkintervalcountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IscheckstarttimeNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.checkstarttimeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetcheckstarttimeNull()
            Me(Me.tablefeeds.checkstarttimeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdownloadcountNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.downloadcountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdownloadcountNull()
            Me(Me.tablefeeds.downloadcountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimageurlNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imageurlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimageurlNull()
            Me(Me.tablefeeds.imageurlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimagetitleNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagetitleColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimagetitleNull()
            Me(Me.tablefeeds.imagetitleColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimagelinkNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagelinkColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimagelinkNull()
            Me(Me.tablefeeds.imagelinkColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimagewidthNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagewidthColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimagewidthNull()
            Me(Me.tablefeeds.imagewidthColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimageheightNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imageheightColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimageheightNull()
            Me(Me.tablefeeds.imageheightColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsimagedescriptionNull() As Boolean
            Return Me.IsNull(Me.tablefeeds.imagedescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetimagedescriptionNull()
            Me(Me.tablefeeds.imagedescriptionColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class feedsynchronizationsRow
        Inherits Global.System.Data.DataRow

        Private tablefeedsynchronizations As feedsynchronizationsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tablefeedsynchronizations = CType(Me.Table, feedsynchronizationsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property feedsyncid() As Long
            Get
                Return CType(Me(Me.tablefeedsynchronizations.feedsyncidColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.feedsyncidColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property feedid() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.feedidColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'feedid' in table 'feedsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.feedidColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property deviceid() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.deviceidColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'deviceid' in table 'feedsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.deviceidColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property syncProfileType() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.syncProfileTypeColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncProfileType' in table 'feedsynchronizations' is DBNull" & _
                            ".", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.syncProfileTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property recentCount() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.recentCountColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'recentCount' in table 'feedsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.recentCountColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property dosync() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.dosyncColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'dosync' in table 'feedsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.dosyncColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property syncdone() As Long
            Get
                Try
                    Return CType(Me(Me.tablefeedsynchronizations.syncdoneColumn), Long)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'syncdone' in table 'feedsynchronizations' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Long)
                Me(Me.tablefeedsynchronizations.syncdoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsfeedidNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.feedidColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetfeedidNull()
            Me(Me.tablefeedsynchronizations.feedidColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdeviceidNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.deviceidColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdeviceidNull()
            Me(Me.tablefeedsynchronizations.deviceidColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssyncProfileTypeNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.syncProfileTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsyncProfileTypeNull()
            Me(Me.tablefeedsynchronizations.syncProfileTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsrecentCountNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.recentCountColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetrecentCountNull()
            Me(Me.tablefeedsynchronizations.recentCountColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsdosyncNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.dosyncColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetdosyncNull()
            Me(Me.tablefeedsynchronizations.dosyncColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IssyncdoneNull() As Boolean
            Return Me.IsNull(Me.tablefeedsynchronizations.syncdoneColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetsyncdoneNull()
            Me(Me.tablefeedsynchronizations.syncdoneColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class itemcategoriesRow
        Inherits Global.System.Data.DataRow

        Private tableitemcategories As itemcategoriesDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tableitemcategories = CType(Me.Table, itemcategoriesDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property categoryid() As Long
            Get
                Return CType(Me(Me.tableitemcategories.categoryidColumn), Long)
            End Get
            Set(ByVal value As Long)
                Me(Me.tableitemcategories.categoryidColumn) = value
            End Set
        End Property

    End Class

End Class
