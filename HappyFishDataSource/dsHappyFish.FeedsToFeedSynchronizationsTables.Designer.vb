Partial Public Class dsHappyFish
    Inherits Global.System.Data.DataSet
    
    Partial Public Class feedsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property skiphoursColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnskiphours
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property skipdaysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnskipdays
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeletetypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeletetype
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeleteintervalcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeleteintervalcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property autodeleteintervalColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnautodeleteinterval
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property keepcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnkeepcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property retainenclosuresColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnretainenclosures
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property lastprunedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnlastpruned
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changeid3titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangeid3title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id3titleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid3title
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changeid3artistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangeid3artist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id3artistColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid3artist
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changeid3albumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangeid3album
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id3albumColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid3album
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changeid3yearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangeid3year
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id3yearColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid3year
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property changeid3genreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchangeid3genre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property id3genreColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnid3genre
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property renamefilestomatchitemtitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnrenamefilestomatchitemtitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checklastColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchecklast
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checknextColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnchecknext
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkintervalunitColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckintervalunit
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkintervalcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckintervalcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property checkstarttimeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columncheckstarttime
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property downloadcountColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columndownloadcount
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imageurlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimageurl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagetitleColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagetitle
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagelinkColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagelink
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagewidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagewidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imageheightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimageheight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property imagedescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnimagedescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As feedsRow
            Get
                Return CType(Me.Rows(index),feedsRow)
            End Get
        End Property
        
        Public Event feedsRowChanging As feedsRowChangeEventHandler
        
        Public Event feedsRowChanged As feedsRowChangeEventHandler
        
        Public Event feedsRowDeleting As feedsRowChangeEventHandler
        
        Public Event feedsRowDeleted As feedsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddfeedsRow(ByVal row As feedsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddfeedsRow( _
                    ByVal feedURL As String,  _
                    ByVal dateAdded As Date,  _
                    ByVal localDirectory As String,  _
                    ByVal scheduleType As Integer,  _
                    ByVal skipDownload As Integer,  _
                    ByVal title As String,  _
                    ByVal link As String,  _
                    ByVal description As String,  _
                    ByVal language As String,  _
                    ByVal copyright As String,  _
                    ByVal managingEditor As String,  _
                    ByVal webMaster As String,  _
                    ByVal pubdate As Date,  _
                    ByVal lastbuilddate As Date,  _
                    ByVal ttl As Integer,  _
                    ByVal rating As String,  _
                    ByVal skiphours As String,  _
                    ByVal skipdays As String,  _
                    ByVal autodeletetype As Integer,  _
                    ByVal autodeleteintervalcount As Integer,  _
                    ByVal autodeleteinterval As Integer,  _
                    ByVal keepcount As Integer,  _
                    ByVal retainenclosures As Integer,  _
                    ByVal lastpruned As Date,  _
                    ByVal changeid3title As Integer,  _
                    ByVal id3title As String,  _
                    ByVal changeid3artist As Integer,  _
                    ByVal id3artist As String,  _
                    ByVal changeid3album As Integer,  _
                    ByVal id3album As String,  _
                    ByVal changeid3year As Integer,  _
                    ByVal id3year As String,  _
                    ByVal changeid3genre As Integer,  _
                    ByVal id3genre As String,  _
                    ByVal renamefilestomatchitemtitle As Integer,  _
                    ByVal checklast As Date,  _
                    ByVal checknext As Date,  _
                    ByVal checkintervalunit As Integer,  _
                    ByVal checkintervalcount As Integer,  _
                    ByVal checkstarttime As Long,  _
                    ByVal downloadcount As Integer,  _
                    ByVal imageurl As String,  _
                    ByVal imagetitle As String,  _
                    ByVal imagelink As String,  _
                    ByVal imagewidth As Integer,  _
                    ByVal imageheight As Integer,  _
                    ByVal imagedescription As String) As feedsRow
            Dim rowfeedsRow As feedsRow = CType(Me.NewRow,feedsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, feedURL, dateAdded, localDirectory, scheduleType, skipDownload, title, link, description, language, copyright, managingEditor, webMaster, pubdate, lastbuilddate, ttl, rating, skiphours, skipdays, autodeletetype, autodeleteintervalcount, autodeleteinterval, keepcount, retainenclosures, lastpruned, changeid3title, id3title, changeid3artist, id3artist, changeid3album, id3album, changeid3year, id3year, changeid3genre, id3genre, renamefilestomatchitemtitle, checklast, checknext, checkintervalunit, checkintervalcount, checkstarttime, downloadcount, imageurl, imagetitle, imagelink, imagewidth, imageheight, imagedescription}
            rowfeedsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowfeedsRow)
            Return rowfeedsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByfeedid(ByVal feedid As Integer) As feedsRow
            Return CType(Me.Rows.Find(New Object() {feedid}),feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overridable Function GetEnumerator() As Global.System.Collections.IEnumerator Implements Global.System.Collections.IEnumerable.GetEnumerator
            Return Me.Rows.GetEnumerator
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As feedsDataTable = CType(MyBase.Clone,feedsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New feedsDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnfeedid = MyBase.Columns("feedid")
            Me.columnfeedURL = MyBase.Columns("feedURL")
            Me.columndateAdded = MyBase.Columns("dateAdded")
            Me.columnlocalDirectory = MyBase.Columns("localDirectory")
            Me.columnscheduleType = MyBase.Columns("scheduleType")
            Me.columnskipDownload = MyBase.Columns("skipDownload")
            Me.columntitle = MyBase.Columns("title")
            Me.columnlink = MyBase.Columns("link")
            Me.columndescription = MyBase.Columns("description")
            Me.columnlanguage = MyBase.Columns("language")
            Me.columncopyright = MyBase.Columns("copyright")
            Me.columnmanagingEditor = MyBase.Columns("managingEditor")
            Me.columnwebMaster = MyBase.Columns("webMaster")
            Me.columnpubdate = MyBase.Columns("pubdate")
            Me.columnlastbuilddate = MyBase.Columns("lastbuilddate")
            Me.columnttl = MyBase.Columns("ttl")
            Me.columnrating = MyBase.Columns("rating")
            Me.columnskiphours = MyBase.Columns("skiphours")
            Me.columnskipdays = MyBase.Columns("skipdays")
            Me.columnautodeletetype = MyBase.Columns("autodeletetype")
            Me.columnautodeleteintervalcount = MyBase.Columns("autodeleteintervalcount")
            Me.columnautodeleteinterval = MyBase.Columns("autodeleteinterval")
            Me.columnkeepcount = MyBase.Columns("keepcount")
            Me.columnretainenclosures = MyBase.Columns("retainenclosures")
            Me.columnlastpruned = MyBase.Columns("lastpruned")
            Me.columnchangeid3title = MyBase.Columns("changeid3title")
            Me.columnid3title = MyBase.Columns("id3title")
            Me.columnchangeid3artist = MyBase.Columns("changeid3artist")
            Me.columnid3artist = MyBase.Columns("id3artist")
            Me.columnchangeid3album = MyBase.Columns("changeid3album")
            Me.columnid3album = MyBase.Columns("id3album")
            Me.columnchangeid3year = MyBase.Columns("changeid3year")
            Me.columnid3year = MyBase.Columns("id3year")
            Me.columnchangeid3genre = MyBase.Columns("changeid3genre")
            Me.columnid3genre = MyBase.Columns("id3genre")
            Me.columnrenamefilestomatchitemtitle = MyBase.Columns("renamefilestomatchitemtitle")
            Me.columnchecklast = MyBase.Columns("checklast")
            Me.columnchecknext = MyBase.Columns("checknext")
            Me.columncheckintervalunit = MyBase.Columns("checkintervalunit")
            Me.columncheckintervalcount = MyBase.Columns("checkintervalcount")
            Me.columncheckstarttime = MyBase.Columns("checkstarttime")
            Me.columndownloadcount = MyBase.Columns("downloadcount")
            Me.columnimageurl = MyBase.Columns("imageurl")
            Me.columnimagetitle = MyBase.Columns("imagetitle")
            Me.columnimagelink = MyBase.Columns("imagelink")
            Me.columnimagewidth = MyBase.Columns("imagewidth")
            Me.columnimageheight = MyBase.Columns("imageheight")
            Me.columnimagedescription = MyBase.Columns("imagedescription")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnfeedid = New Global.System.Data.DataColumn("feedid", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedid)
            Me.columnfeedURL = New Global.System.Data.DataColumn("feedURL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnfeedURL)
            Me.columndateAdded = New Global.System.Data.DataColumn("dateAdded", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndateAdded)
            Me.columnlocalDirectory = New Global.System.Data.DataColumn("localDirectory", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlocalDirectory)
            Me.columnscheduleType = New Global.System.Data.DataColumn("scheduleType", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnscheduleType)
            Me.columnskipDownload = New Global.System.Data.DataColumn("skipDownload", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskipDownload)
            Me.columntitle = New Global.System.Data.DataColumn("title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columntitle)
            Me.columnlink = New Global.System.Data.DataColumn("link", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlink)
            Me.columndescription = New Global.System.Data.DataColumn("description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndescription)
            Me.columnlanguage = New Global.System.Data.DataColumn("language", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlanguage)
            Me.columncopyright = New Global.System.Data.DataColumn("copyright", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncopyright)
            Me.columnmanagingEditor = New Global.System.Data.DataColumn("managingEditor", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnmanagingEditor)
            Me.columnwebMaster = New Global.System.Data.DataColumn("webMaster", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnwebMaster)
            Me.columnpubdate = New Global.System.Data.DataColumn("pubdate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnpubdate)
            Me.columnlastbuilddate = New Global.System.Data.DataColumn("lastbuilddate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastbuilddate)
            Me.columnttl = New Global.System.Data.DataColumn("ttl", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnttl)
            Me.columnrating = New Global.System.Data.DataColumn("rating", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrating)
            Me.columnskiphours = New Global.System.Data.DataColumn("skiphours", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskiphours)
            Me.columnskipdays = New Global.System.Data.DataColumn("skipdays", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnskipdays)
            Me.columnautodeletetype = New Global.System.Data.DataColumn("autodeletetype", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeletetype)
            Me.columnautodeleteintervalcount = New Global.System.Data.DataColumn("autodeleteintervalcount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeleteintervalcount)
            Me.columnautodeleteinterval = New Global.System.Data.DataColumn("autodeleteinterval", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnautodeleteinterval)
            Me.columnkeepcount = New Global.System.Data.DataColumn("keepcount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnkeepcount)
            Me.columnretainenclosures = New Global.System.Data.DataColumn("retainenclosures", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnretainenclosures)
            Me.columnlastpruned = New Global.System.Data.DataColumn("lastpruned", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnlastpruned)
            Me.columnchangeid3title = New Global.System.Data.DataColumn("changeid3title", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangeid3title)
            Me.columnid3title = New Global.System.Data.DataColumn("id3title", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid3title)
            Me.columnchangeid3artist = New Global.System.Data.DataColumn("changeid3artist", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangeid3artist)
            Me.columnid3artist = New Global.System.Data.DataColumn("id3artist", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid3artist)
            Me.columnchangeid3album = New Global.System.Data.DataColumn("changeid3album", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangeid3album)
            Me.columnid3album = New Global.System.Data.DataColumn("id3album", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid3album)
            Me.columnchangeid3year = New Global.System.Data.DataColumn("changeid3year", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangeid3year)
            Me.columnid3year = New Global.System.Data.DataColumn("id3year", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid3year)
            Me.columnchangeid3genre = New Global.System.Data.DataColumn("changeid3genre", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchangeid3genre)
            Me.columnid3genre = New Global.System.Data.DataColumn("id3genre", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnid3genre)
            Me.columnrenamefilestomatchitemtitle = New Global.System.Data.DataColumn("renamefilestomatchitemtitle", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnrenamefilestomatchitemtitle)
            Me.columnchecklast = New Global.System.Data.DataColumn("checklast", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchecklast)
            Me.columnchecknext = New Global.System.Data.DataColumn("checknext", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnchecknext)
            Me.columncheckintervalunit = New Global.System.Data.DataColumn("checkintervalunit", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckintervalunit)
            Me.columncheckintervalcount = New Global.System.Data.DataColumn("checkintervalcount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckintervalcount)
            Me.columncheckstarttime = New Global.System.Data.DataColumn("checkstarttime", GetType(Long), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columncheckstarttime)
            Me.columndownloadcount = New Global.System.Data.DataColumn("downloadcount", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columndownloadcount)
            Me.columnimageurl = New Global.System.Data.DataColumn("imageurl", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimageurl)
            Me.columnimagetitle = New Global.System.Data.DataColumn("imagetitle", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagetitle)
            Me.columnimagelink = New Global.System.Data.DataColumn("imagelink", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagelink)
            Me.columnimagewidth = New Global.System.Data.DataColumn("imagewidth", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagewidth)
            Me.columnimageheight = New Global.System.Data.DataColumn("imageheight", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimageheight)
            Me.columnimagedescription = New Global.System.Data.DataColumn("imagedescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnimagedescription)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnfeedid}, true))
            Me.columnfeedid.AutoIncrement = true
            Me.columnfeedid.AllowDBNull = false
            Me.columnfeedid.ReadOnly = true
            Me.columnfeedid.Unique = true
            Me.columnfeedURL.MaxLength = 2048
            Me.columnlocalDirectory.MaxLength = 520
            Me.columntitle.MaxLength = 256
            Me.columnlink.MaxLength = 2048
            Me.columndescription.MaxLength = 1024
            Me.columnlanguage.MaxLength = 50
            Me.columncopyright.MaxLength = 256
            Me.columnmanagingEditor.MaxLength = 128
            Me.columnwebMaster.MaxLength = 128
            Me.columnrating.MaxLength = 256
            Me.columnskiphours.MaxLength = 10
            Me.columnskipdays.MaxLength = 10
            Me.columnid3title.MaxLength = 100
            Me.columnid3artist.MaxLength = 100
            Me.columnid3album.MaxLength = 100
            Me.columnid3year.MaxLength = 100
            Me.columnid3genre.MaxLength = 100
            Me.columnimageurl.MaxLength = 536870911
            Me.columnimagetitle.MaxLength = 128
            Me.columnimagelink.MaxLength = 536870911
            Me.columnimagedescription.MaxLength = 256
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewfeedsRow() As feedsRow
            Return CType(Me.NewRow,feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New feedsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(feedsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.feedsRowChangedEvent) Is Nothing) Then
                RaiseEvent feedsRowChanged(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.feedsRowChangingEvent) Is Nothing) Then
                RaiseEvent feedsRowChanging(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.feedsRowDeletedEvent) Is Nothing) Then
                RaiseEvent feedsRowDeleted(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.feedsRowDeletingEvent) Is Nothing) Then
                RaiseEvent feedsRowDeleting(Me, New feedsRowChangeEvent(CType(e.Row,feedsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovefeedsRow(ByVal row As feedsRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence
            Dim ds As dsHappyFish = New dsHappyFish
            xs.Add(ds.GetSchemaSerializable)
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "feedsDataTable"
            type.Attributes.Add(attribute2)
            type.Particle = sequence
            Return type
        End Function
    End Class
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class feedSynchronizationsDataTable
        Inherits Global.System.Data.DataTable
        Implements Global.System.Collections.IEnumerable
        
        Private columnfeedsyncid As Global.System.Data.DataColumn
        
        Private columnfeedid As Global.System.Data.DataColumn
        
        Private columndeviceid As Global.System.Data.DataColumn
        
        Private columnsyncProfileType As Global.System.Data.DataColumn
        
        Private columnrecentCount As Global.System.Data.DataColumn
        
        Private columndosync As Global.System.Data.DataColumn
        
        Private columnsyncdone As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "feedSynchronizations"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property feedsyncidColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnfeedsyncid
            End Get
        End Property
        
    End Class
    
End Class
