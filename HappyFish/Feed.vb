Imports System.Xml
Imports System.Net

Public Class Feed

#Region "Variables, Properties, and Backing Stores"

    ''' <summary>
    ''' Stays False unless one of the three load attempts in the constructor reaches its end.
    ''' CompactLocalFeed checks it before pruning anything.
    ''' </summary>
    Private _feedLoadSucceeded As Boolean = False

    ''' <summary>
    ''' Holds whichever document the successful load attempt produced. FillChannelInfo and FillItems
    ''' both read from it, so they can only run after it has been assigned.
    ''' </summary>
    Private _FeedXMLDoc As XmlDocument
    Private _FeedURL As String

    ''' <summary>
    ''' Paired with _synchronizingObject in ThreadSafeTableUpdate: every table push from this class
    ''' goes through _synchronizingObject.Invoke, which runs this delegate on that object's thread.
    ''' </summary>
    Private _updateTableFromFeedDelegate As UpdateTableFromFeedDelegate
    Private _synchronizingObject As System.ComponentModel.ISynchronizeInvoke

    Private _SkipDownload As Boolean
    Private _Category As XmlNodeList
    Private _ImageURL As String = ""
    Private _ImageTitle As String = ""
    Private _ImageLink As String = ""
    ''' <summary>
    ''' Width and height keep these initial values only when the channel has no image element. Once
    ''' an image element exists, FillChannelInfo sets each to the parsed number or to 0.
    ''' </summary>
    Private _ImageWidth As Integer = 88
    Private _ImageHeight As Integer = 31
    Private _ImageDescription As String = ""
    ''' <summary>
    ''' Set at the end of FillChannelInfo and read by FillItems. It stays Nothing if FillChannelInfo
    ''' stops early on an exception.
    ''' </summary>
    Private _ItemNodes As XmlNodeList
    ''' <summary>
    ''' Grows by one FeedItem per item node, in document order. Nothing here clears it, so calling
    ''' FillItems again would append the same items a second time.
    ''' </summary>
    Private _FeedItems As New ArrayList
    Private _connStr As String
    Private _ErrorMessage As String
    Private _ErrorToString As String

    Private _Title As String
    Private _Link As String
    Private _Description As String
    Private _Language As String
    Private _Copyright As String
    Private _ManagingEditor As String
    Private _WebMaster As String
    Private _PubDate As Date
    Private _LastBuildDate As Date
    Private _Generator As String
    Private _Docs As String
    Private _TTL As Integer
    Private _Image As XmlNode
    Private _Rating As String
    Private _SkipHours As String
    Private _SkipDays As String

    Private _proxyUserName As String 'for storing the username
    Private _proxyPassword As String 'for storing the password 

#End Region

#Region "Properties"

    Public ReadOnly Property ErrorMessage() As String
        Get
            Return _ErrorMessage
        End Get
    End Property

    Public ReadOnly Property ErrorToString() As String
        Get
            Return _ErrorToString
        End Get
    End Property

    Public ReadOnly Property FeedURL() As String
        Get
            Return _FeedURL
        End Get
    End Property

    ''' <summary>
    ''' Each access copies the ArrayList into a new typed array, so a loop that reads it repeatedly,
    ''' as CheckFeed does, builds a fresh array every time. An empty feed gives a zero-length array,
    ''' not Nothing.
    ''' </summary>
    Public ReadOnly Property FeedItems() As FeedItem()
        Get
            Return _FeedItems.ToArray(GetType(FeedItem))
        End Get
    End Property

    Public ReadOnly Property Title() As String
        Get
            Return _Title
        End Get
    End Property

    Public ReadOnly Property Link() As String
        Get
            Return _Link
        End Get
    End Property

    Public ReadOnly Property Description() As String
        Get
            Return _Description
        End Get
    End Property

    Public ReadOnly Property Language() As String
        Get
            Return _Language
        End Get
    End Property

    Public ReadOnly Property Copyright() As String
        Get
            Return _Copyright
        End Get
    End Property

    Public ReadOnly Property ManagingEditor() As String
        Get
            Return _ManagingEditor
        End Get
    End Property

    Public ReadOnly Property WebMaster() As String
        Get
            Return _WebMaster
        End Get
    End Property

    Public ReadOnly Property PubDate() As Date
        Get
            Return _PubDate
        End Get
    End Property

    Public ReadOnly Property LastBuildDate() As Date
        Get
            Return _LastBuildDate
        End Get
    End Property

    ''' <summary>
    ''' Returns the live node list from the loaded document, one node per category element directly
    ''' under the channel. UpdateChannelInfo and AddFeed turn each node into a category row.
    ''' </summary>
    Public ReadOnly Property Categories() As XmlNodeList
        Get
            Return _Category
        End Get
    End Property

    Public ReadOnly Property Generator() As String
        Get
            Return _Generator
        End Get
    End Property

    Public ReadOnly Property Docs() As String
        Get
            Return _Docs
        End Get
    End Property

    ''' <summary>
    ''' 0 means the channel had no ttl element, an empty one, or text that CInt could not convert.
    ''' </summary>
    Public ReadOnly Property TTL() As Integer
        Get
            Return _TTL
        End Get
    End Property

    ''' <summary>
    ''' Nothing when the channel has no image element. The image sub-fields are read into private
    ''' fields rather than exposed through this node.
    ''' </summary>
    Public ReadOnly Property Image() As XmlNode
        Get
            Return _Image
        End Get
    End Property

    Public ReadOnly Property Rating() As String
        Get
            Return _Rating
        End Get
    End Property

    Public ReadOnly Property SkipHours() As String
        Get
            Return _SkipHours
        End Get
    End Property

    Public ReadOnly Property SkipDays() As String
        Get
            Return _SkipDays
        End Get
    End Property

    ''' <summary>
    ''' True only after FillChannelInfo and FillItems have both returned in one of the load
    ''' attempts. FillChannelInfo swallows its own errors, so True does not guarantee that every
    ''' channel field was read.
    ''' </summary>
    Public ReadOnly Property FeedLoadSucceeded() As Boolean
        Get
            Return _feedLoadSucceeded
        End Get
    End Property

#End Region

#Region "New"

    ''' <summary>
    ''' Loading happens entirely inside the constructor, so a caller gets either a populated Feed or
    ''' one with FeedLoadSucceeded False and ErrorMessage/ErrorToString set. Up to three attempts
    ''' run in order: a proxy-aware load chosen by My.Settings.proxyOption, then a raw download to a
    ''' temporary file, then the same download with its bytes re-encoded. Each later attempt runs
    ''' only if the one before it threw.
    ''' </summary>
    Public Sub New(ByVal SynchronizingObject As System.ComponentModel.ISynchronizeInvoke, ByVal UpdateDelegate As UpdateTableFromFeedDelegate, ByVal FeedURL As String, ByVal WarnIfUnreachable As Boolean, ByVal ProxyUserName As String, ByVal ProxyPassword As String)

        _synchronizingObject = SynchronizingObject
        _updateTableFromFeedDelegate = UpdateDelegate

        _FeedURL = FeedURL

        _proxyUserName = ProxyUserName
        _proxyPassword = ProxyPassword

        'ok, here goes. we're going to want to load this feed. we may need to use credentials
        'in order to do so, though, so if we have a proxy, we'll have to do things differently
        Try

            ' This request is used only by the two proxy branches. The Case Else branch lets
            ' XmlDocument.Load fetch the URL itself.
            Dim req As WebRequest = WebRequest.Create(FeedURL)

            Select Case My.Settings.proxyOption
                Case frmMain.ProxyOptions.UseIEProxySettings
                    'need to look up the current value of the auto-proxy reg key 
                    Dim tempProxyStr As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyServer", Nothing))
                    ' CStr of a missing registry value gives Nothing, and VB string comparison
                    ' treats Nothing as equal to "". An absent value therefore also skips the
                    ' proxy assignment, and the request keeps its default proxy.
                    If tempProxyStr <> "" Then
                        ' A value with semicolons lists one proxy per scheme, and only tokens
                        ' starting with http= are used. For example,
                        ' "http=proxy:8080;https=proxy:8443" sets WebProxy("proxy:8080"). If no
                        ' token starts with http=, the default proxy stays.
                        If tempProxyStr.Contains(";") = True Then
                            Dim tempProxySplit As String() = tempProxyStr.Split(";"c)
                            For Each token As String In tempProxySplit
                                If token.StartsWith("http=") = True Then
                                    ' Replace strips the http= prefix. If several tokens started
                                    ' with http=, the last one would be the proxy left on the
                                    ' request.
                                    req.Proxy = New System.Net.WebProxy(token.Replace("http=", ""))
                                End If
                            Next
                        Else
                            ' A value without semicolons is one proxy for all schemes and is
                            ' passed through as given.
                            req.Proxy = New System.Net.WebProxy(tempProxyStr)
                        End If
                    End If
                    ' The body is parsed straight from the response stream. The StreamReader picks
                    ' its encoding from a byte order mark or otherwise reads it as UTF-8.
                    Dim resp As WebResponse = req.GetResponse()
                    Dim str As New System.IO.StreamReader(resp.GetResponseStream)

                    Dim xtr As New XmlTextReader(str)
                    ' With the resolver cleared, the reader does not fetch external DTDs or
                    ' entities referenced by the feed.
                    xtr.XmlResolver = Nothing

                    _FeedXMLDoc = New XmlDocument()
                    ' The Finally closes the reader, stream and response even when Load throws.
                    ' The exception still propagates to the outer Catch, so the fallback attempts
                    ' run.
                    Try
                        _FeedXMLDoc.Load(xtr)
                    Finally
                        xtr.Close()
                        str.Close()
                        resp.Close()
                    End Try

                    ' FillChannelInfo must run before FillItems because it is what sets
                    ' _ItemNodes.
                    FillChannelInfo()
                    FillItems()

                    ' Set last, so an exception anywhere above leaves it False and moves on to the
                    ' fallback attempts.
                    _feedLoadSucceeded = True
                Case frmMain.ProxyOptions.UseCustomProxySettings
                    ' The custom proxy address comes from settings. Credentials are attached only
                    ' when settings say the proxy needs authentication, using the username and
                    ' password passed to the constructor.
                    req.Proxy = New System.Net.WebProxy(My.Settings.proxyURL)
                    If My.Settings.proxyRequiresAuthentication = True Then
                        req.Proxy.Credentials = New NetworkCredential(_proxyUserName, _proxyPassword)
                    End If

                    Dim resp As WebResponse = req.GetResponse()
                    Dim str As New System.IO.StreamReader(resp.GetResponseStream)

                    Dim xtr As New XmlTextReader(str)
                    xtr.XmlResolver = Nothing

                    _FeedXMLDoc = New XmlDocument()
                    Try
                        _FeedXMLDoc.Load(xtr)
                    Finally
                        xtr.Close()
                        str.Close()
                        resp.Close()
                    End Try

                    FillChannelInfo()
                    FillItems()

                    _feedLoadSucceeded = True
                Case Else
                    'plain 'ol no-frills feed load here
                    _FeedXMLDoc = New XmlDocument()
                    _FeedXMLDoc.XmlResolver = Nothing
                    ' With no proxy option selected, XmlDocument.Load downloads the URL directly,
                    ' and no proxy or credentials are configured here.
                    _FeedXMLDoc.Load(_FeedURL)

                    FillChannelInfo()
                    FillItems()

                    _feedLoadSucceeded = True
            End Select

        Catch ex As Exception
            ' Any failure of the first attempt lands here: network or proxy errors, malformed XML,
            ' or an exception from FillItems.
            Console.WriteLine("load failed; trying first alternative method")

            'YAY! Alternative feed load method!
            Try
                ' The download is staged in a temporary file under the Internet cache folder,
                ' named from the current tick count so that each load uses its own file name.
                Dim DirectoryStr As String = System.Environment.GetFolderPath(Environment.SpecialFolder.InternetCache).ToString
                Dim TempFileStr As String = DirectoryStr & "\" & Now.Ticks.ToString & ".txt"

                Dim request As System.Net.HttpWebRequest = WebRequest.Create(_FeedURL)
                ' A browser-style User-Agent is sent. No proxy or credentials from settings are
                ' applied on this path.
                request.UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.0; SV1)"
                ' The implicit cast to HttpWebRequest means a URL whose scheme is not http or
                ' https throws here and falls through to the next attempt.
                Dim response As System.Net.HttpWebResponse = request.GetResponse()
                Dim fileStream As System.IO.FileStream = Nothing
                Try
                    Dim stream2 As System.IO.Stream = request.GetResponse().GetResponseStream()

                    fileStream = New System.IO.FileStream(TempFileStr, System.IO.FileMode.Create)
                    ' New Byte(25000) gives 25001 bytes because VB array bounds are inclusive.
                    ' Each Read asks for at most 25000 of them.
                    Dim byteArray As Byte() = New Byte(25000) {}
                    Dim bytesRead As Integer = 0

                    ' Copies the body chunk by chunk until Read returns 0. The final Write with a
                    ' count of 0 writes nothing.
                    Do
                        bytesRead = stream2.Read(byteArray, 0, 25000)
                        fileStream.Write(byteArray, 0, bytesRead)
                    Loop While bytesRead <> 0
                    fileStream.Flush()
                    ' The file must be closed before XmlDocument.Load opens it by path. The
                    ' Finally closes it again, and closing an already closed FileStream does
                    ' nothing.
                    If Not fileStream Is Nothing Then fileStream.Close()
                    If Not stream2 Is Nothing Then stream2.Close()

                    _FeedXMLDoc = New XmlDocument()
                    _FeedXMLDoc.XmlResolver = Nothing
                    _FeedXMLDoc.Load(TempFileStr)
                Finally
                    If Not fileStream Is Nothing Then fileStream.Close()
                    response.Close()
                    ' The temporary file is removed whether or not parsing succeeded.
                    System.IO.File.Delete(TempFileStr)
                End Try

                FillChannelInfo()
                FillItems()

                _feedLoadSucceeded = True

            Catch ex2 As Exception
                ' Third attempt: the same download as above, except each chunk is converted from
                ' ASCII to UTF-8 before it is written.
                Console.WriteLine("attempting to reencode")
                Try
                    Dim DirectoryStr As String = System.Environment.GetFolderPath(Environment.SpecialFolder.InternetCache).ToString
                    Dim TempFileStr As String = DirectoryStr & "\" & Now.Ticks.ToString & ".txt"

                    Dim request As System.Net.HttpWebRequest = WebRequest.Create(_FeedURL)
                    request.UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.0; SV1)"
                    Dim response As System.Net.HttpWebResponse = request.GetResponse()
                    Dim fileStream As System.IO.FileStream = Nothing
                    Try
                        Dim stream2 As System.IO.Stream = request.GetResponse().GetResponseStream()

                        fileStream = New System.IO.FileStream(TempFileStr, System.IO.FileMode.Create)
                        Dim byteArray As Byte() = New Byte(25000) {}
                        Dim bytesRead As Integer = 0

                        Dim OriginalEncoding As Text.Encoding = Text.Encoding.ASCII
                        Dim NewEncoding As Text.Encoding = Text.Encoding.UTF8

                        Do
                            bytesRead = stream2.Read(byteArray, 0, 25000)

                            ' Decoding as ASCII turns every byte above 127 into '?', which encodes
                            ' back to a single byte. For example, a byte 0xE9 is written as '?'.
                            ' Any byte sequence that is invalid in the declared encoding thus
                            ' becomes plain ASCII text the parser can read, at the cost of every
                            ' non-ASCII character.
                            Dim convertedArray As Byte() = Text.Encoding.Convert(OriginalEncoding, NewEncoding, byteArray)

                            fileStream.Write(convertedArray, 0, bytesRead)
                        Loop While bytesRead <> 0
                        fileStream.Flush()
                        If Not fileStream Is Nothing Then fileStream.Close()
                        If Not stream2 Is Nothing Then stream2.Close()

                        _FeedXMLDoc = New XmlDocument()
                        _FeedXMLDoc.XmlResolver = Nothing
                        _FeedXMLDoc.Load(TempFileStr)
                    Finally
                        If Not fileStream Is Nothing Then fileStream.Close()
                        response.Close()
                        System.IO.File.Delete(TempFileStr)
                    End Try

                    FillChannelInfo()
                    FillItems()

                    _feedLoadSucceeded = True

                Catch ex3 As Exception
                    ' All three attempts failed. The last exception's text is kept for the caller,
                    ' and FeedLoadSucceeded stays False.
                    Console.WriteLine(ex3.ToString)
                    _ErrorMessage = ex3.Message
                    _ErrorToString = ex3.ToString

                    ' The dialog is shown only when the caller asked for it. The cursor is reset
                    ' first so that a wait cursor set by the caller does not stay up during the
                    ' message.
                    If WarnIfUnreachable = True Then
                        Cursor.Current = Cursors.Default
                        MessageBox.Show("It appears that """ & _FeedURL & """ is either not a valid feed or is currently unavailable." & vbCrLf & vbCrLf & "Please check your entry and try again (being sure to use the full URL including http://).", "URL Error", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End Try
            End Try
        End Try

    End Sub

#End Region

#Region "Private Functions"

    ''' <summary>
    ''' Copies channel-level fields from the first channel element into the private fields. Each
    ''' text field becomes "" when its element is missing or empty, and otherwise its trimmed text.
    ''' Every step assumes node is not Nothing. A document with no channel element therefore throws
    ''' on the first access; the exception is only written to the console, and every later field,
    ''' including _ItemNodes, keeps its previous value.
    ''' </summary>
    Private Sub FillChannelInfo()

        Try
            ' //channel matches a channel element anywhere in the document, and only the first
            ' match is used.
            Dim XmlChannel As XmlNodeList = _FeedXMLDoc.SelectNodes("//channel")
            Dim node As XmlNode = XmlChannel.Item(0)

            'title
            If node.SelectSingleNode("title") Is Nothing OrElse node.SelectSingleNode("title").InnerText = "" Then
                _Title = ""
            Else
                _Title = node.SelectSingleNode("title").InnerText.Trim
            End If

            'link
            If node.SelectSingleNode("link") Is Nothing OrElse node.SelectSingleNode("link").InnerText = "" Then
                _Link = ""
            Else
                _Link = node.SelectSingleNode("link").InnerText.Trim
            End If

            'description
            If node.SelectSingleNode("description") Is Nothing OrElse node.SelectSingleNode("description").InnerText = "" Then
                _Description = ""
            Else
                _Description = node.SelectSingleNode("description").InnerText.Trim
            End If

            'language
            If node.SelectSingleNode("language") Is Nothing OrElse node.SelectSingleNode("language").InnerText = "" Then
                _Language = ""
            Else
                _Language = node.SelectSingleNode("language").InnerText.Trim
            End If

            'copyright
            If node.SelectSingleNode("copyright") Is Nothing OrElse node.SelectSingleNode("copyright").InnerText = "" Then
                _Copyright = ""
            Else
                _Copyright = node.SelectSingleNode("copyright").InnerText.Trim
            End If

            'managingEditor
            If node.SelectSingleNode("managingEditor") Is Nothing OrElse node.SelectSingleNode("managingEditor").InnerText = "" Then
                _ManagingEditor = ""
            Else
                _ManagingEditor = node.SelectSingleNode("managingEditor").InnerText.Trim
            End If

            'webMaster
            If node.SelectSingleNode("webMaster") Is Nothing OrElse node.SelectSingleNode("webMaster").InnerText = "" Then
                _WebMaster = ""
            Else
                _WebMaster = node.SelectSingleNode("webMaster").InnerText.Trim
            End If

            'pubDate
            If node.SelectSingleNode("pubDate") Is Nothing OrElse node.SelectSingleNode("pubDate").InnerText = "" Then
                _PubDate = Now
            Else
                ' Missing or empty dates fall back to the current time. Present ones go through
                ' FriendlyDate, which returns Now instead of throwing when it cannot parse them.
                _PubDate = FriendlyDate(node.SelectSingleNode("pubDate").InnerText.Trim)
            End If

            'lastBuildDate
            If node.SelectSingleNode("lastBuildDate") Is Nothing OrElse node.SelectSingleNode("lastBuildDate").InnerText = "" Then
                _LastBuildDate = Now
            Else
                _LastBuildDate = FriendlyDate(node.SelectSingleNode("lastBuildDate").InnerText.Trim)
            End If

            'generator
            If node.SelectSingleNode("generator") Is Nothing OrElse node.SelectSingleNode("generator").InnerText = "" Then
                _Generator = ""
            Else
                _Generator = node.SelectSingleNode("generator").InnerText.Trim
            End If

            'docs
            If node.SelectSingleNode("docs") Is Nothing OrElse node.SelectSingleNode("docs").InnerText = "" Then
                _Docs = ""
            Else
                _Docs = node.SelectSingleNode("docs").InnerText.Trim
            End If

            'ttl
            Try
                ' The Try around ttl stops a non-numeric value, such as "sixty", from aborting the
                ' remaining fields; it becomes 0 instead.
                If node.SelectSingleNode("ttl") Is Nothing OrElse node.SelectSingleNode("ttl").InnerText = "" Then
                    _TTL = 0
                Else
                    _TTL = CInt(node.SelectSingleNode("ttl").InnerText)
                End If
            Catch ex As Exception
                _TTL = 0
            End Try
            'rating
            If node.SelectSingleNode("rating") Is Nothing OrElse node.SelectSingleNode("rating").InnerText = "" Then
                _Rating = ""
            Else
                _Rating = node.SelectSingleNode("rating").InnerText.Trim
            End If
            'skipHours
            If node.SelectSingleNode("skipHours") Is Nothing OrElse node.SelectSingleNode("skipHours").InnerText = "" Then
                _SkipHours = ""
            Else
                _SkipHours = node.SelectSingleNode("skipHours").InnerText.Trim
            End If
            'skipDays
            If node.SelectSingleNode("skipDays") Is Nothing OrElse node.SelectSingleNode("skipDays").InnerText = "" Then
                _SkipDays = ""
            Else
                _SkipDays = node.SelectSingleNode("skipDays").InnerText.Trim
            End If

            ' Categories and the image are taken only from direct children of the channel node.
            _Category = node.SelectNodes("category")
            _Image = node.SelectSingleNode("image")

            ' The image sub-fields are only touched when an image element exists. Otherwise they
            ' keep their initial values: "" for the texts and the preset width and height.
            If Not (_Image Is Nothing) Then
                If node.SelectSingleNode("image/url") Is Nothing OrElse node.SelectSingleNode("image/url").InnerText = "" Then
                    _ImageURL = ""
                Else
                    _ImageURL = node.SelectSingleNode("image/url").InnerText.Trim
                End If

                If node.SelectSingleNode("image/title") Is Nothing OrElse node.SelectSingleNode("image/title").InnerText = "" Then
                    _ImageTitle = ""
                Else
                    _ImageTitle = node.SelectSingleNode("image/title").InnerText.Trim
                End If

                If node.SelectSingleNode("image/link") Is Nothing OrElse node.SelectSingleNode("image/link").InnerText = "" Then
                    _ImageLink = ""
                Else
                    _ImageLink = node.SelectSingleNode("image/link").InnerText.Trim
                End If

                Try
                    ' Same pattern as ttl: a missing, empty or non-numeric width or height becomes
                    ' 0.
                    If node.SelectSingleNode("image/width") Is Nothing OrElse node.SelectSingleNode("image/width").InnerText = "" Then
                        _ImageWidth = 0
                    Else
                        _ImageWidth = CInt(node.SelectSingleNode("image/width").InnerText)
                    End If
                Catch ex As Exception
                    _ImageWidth = 0
                End Try
                Try
                    If node.SelectSingleNode("image/height") Is Nothing OrElse node.SelectSingleNode("image/height").InnerText = "" Then
                        _ImageHeight = 0
                    Else
                        _ImageHeight = CInt(node.SelectSingleNode("image/height").InnerText)
                    End If
                Catch ex As Exception
                    _ImageHeight = 0
                End Try

                If node.SelectSingleNode("image/description") Is Nothing OrElse node.SelectSingleNode("image/description").InnerText = "" Then
                    _ImageDescription = ""
                Else
                    _ImageDescription = node.SelectSingleNode("image/description").InnerText.Trim
                End If

                'sanity check
                If _ImageTitle.Length > 128 Then _ImageTitle = _ImageTitle.Substring(0, 128)
                ' Image title and description are capped at 128 and 256 characters. For example, a
                ' 300-character description keeps its first 256.
                If _ImageDescription.Length > 256 Then _ImageDescription = _ImageDescription.Substring(0, 256)

            End If

            node = Nothing

            ' Every text field is capped at a fixed length before it can reach a feeds row.
            ' _FeedURL is shortened here too, so both the FeedURL property and the value AddFeed
            ' later searches for are in the truncated form.
            If _FeedURL.Length > 2048 Then _FeedURL = _FeedURL.Substring(0, 2048)
            If _Title.Length > 256 Then _Title = _Title.Substring(0, 256)
            If _Link.Length > 2048 Then _Link = _Link.Substring(0, 2048)
            If _Description.Length > 1024 Then _Description = _Description.Substring(0, 1024)
            If _Language.Length > 50 Then _Language = _Language.Substring(0, 50)
            If _Copyright.Length > 256 Then _Copyright = _Copyright.Substring(0, 256)
            If _ManagingEditor.Length > 128 Then _ManagingEditor = _ManagingEditor.Substring(0, 128)
            If _WebMaster.Length > 128 Then _WebMaster = _WebMaster.Substring(0, 128)
            If _Rating.Length > 256 Then _Rating = _Rating.Substring(0, 256)
            If _SkipHours.Length > 10 Then _SkipHours = _SkipHours.Substring(0, 10)
            If _SkipDays.Length > 10 Then _SkipDays = _SkipDays.Substring(0, 10)

            ' //item finds item elements anywhere in the document, not only under the chosen
            ' channel, so items placed beside the channel element are also collected.
            _ItemNodes = _FeedXMLDoc.SelectNodes("//item")

        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Wraps each item node in a FeedItem and appends it to _FeedItems. If FillChannelInfo failed
    ''' before setting _ItemNodes, the For Each over Nothing throws, and the constructor moves on to
    ''' its next load attempt.
    ''' </summary>
    Private Sub FillItems()

        For Each Item As XmlNode In _ItemNodes

            Dim FeedItem As New FeedItem(Item)
            _FeedItems.Add(FeedItem)

        Next

    End Sub

#End Region

#Region "Complex Private Functions"

    ''' <summary>
    ''' Refreshes an existing feed's stored row and its categories from the freshly loaded channel
    ''' data. It writes the channel fields (title is not among them) and pushes the feeds table if
    ''' it has changes. It then replaces the feed's category rows: old ones are deleted, pushed and
    ''' the table refilled, and new ones are added from _Category and pushed.
    ''' </summary>
    Private Sub UpdateChannelInfo(ByVal FeedID As Integer, ByRef _dsHF As HappyFishDataSource.dsHappyFish, ByRef _taFeeds As HappyFishDataSource.dsHappyFishTableAdapters.feedsTableAdapter, ByRef _taFeedCats As HappyFishDataSource.dsHappyFishTableAdapters.feedCategoriesTableAdapter)
        ' Select with a quoted integer relies on DataTable expression conversion; for example,
        ' FeedID 7 gives "feedid = '7'". If no row matches, feedRows(0) throws, and CheckFeed, the
        ' caller shown here, swallows the exception.
        Dim feedRows() As HappyFishDataSource.dsHappyFish.feedsRow = _dsHF.feeds.Select("feedid = '" & FeedID & "'")
        With feedRows(0)
            .feedURL = _FeedURL

            .link = _Link
            .description = _Description
            .language = _Language
            .copyright = _Copyright
            .managingEditor = _ManagingEditor
            .webMaster = _WebMaster
            .pubdate = _PubDate
            .lastbuilddate = _LastBuildDate
            .ttl = _TTL
            .rating = _Rating
            .skiphours = _SkipHours
            .skipdays = _SkipDays
            .imageurl = _ImageURL
            .imagetitle = _ImageTitle
            .imagelink = _ImageLink
            .imagewidth = _ImageWidth
            .imageheight = _ImageHeight
            .imagedescription = _ImageDescription
        End With

        Try
            ' GetChanges returns Nothing when no row in the feeds table has pending changes, and
            ' in that case the push through the synchronizing object is skipped.
            If _dsHF.feeds.GetChanges() Is Nothing Then
            Else
                ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.feeds)
            End If
        Catch ex As Exception

        End Try

        ' The feed's existing category rows are deleted and pushed before the new ones are added,
        ' so the stored categories end up matching only what the current channel lists.
        Dim FeedCatRows() As HappyFishDataSource.dsHappyFish.feedCategoriesRow = _dsHF.feedCategories.Select("feedid = '" & FeedID & "'")
        If FeedCatRows.Length > 0 Then
            For Each r As HappyFishDataSource.dsHappyFish.feedCategoriesRow In FeedCatRows
                r.Delete()
            Next
            ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.feedcats)
            ' Reloads the category table from the adapter after the deletions have been pushed and
            ' before the new rows are added.
            _taFeedCats.Fill(_dsHF.feedCategories)
        End If

        ' If the channel has no category elements, the feed ends up with no stored categories.
        If Not _Category.Count = 0 Then
            Dim strCategory As String = ""
            Dim strDomain As String = ""

            For Each CategoryNode As XmlNode In _Category

                strCategory = CategoryNode.InnerText
                strDomain = ""
                ' Only a domain attribute is read. A category without one gets an empty domain.
                For Each att As XmlAttribute In CategoryNode.Attributes
                    If att.Name = "domain" Then
                        strDomain = att.InnerText
                    End If
                Next

                ' Category text and domain are each capped at 2048 characters.
                If strCategory.Length > 2048 Then strCategory = strCategory.Substring(0, 2048)
                If strDomain.Length > 2048 Then strDomain = strDomain.Substring(0, 2048)

                Dim newFeedCat As HappyFishDataSource.dsHappyFish.feedCategoriesRow
                newFeedCat = _dsHF.feedCategories.NewfeedCategoriesRow()
                With newFeedCat
                    .category = strCategory
                    .domain = strDomain
                    .feedid = FeedID
                End With
                _dsHF.feedCategories.AddfeedCategoriesRow(newFeedCat)
            Next
            ' One push covers all the category rows added in the loop.
            ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.feedcats)
        End If

    End Sub

#Region "Publics"

    ' Returns the ID of the new feed, or 0 if unsuccessful.
    Public Function AddFeed(ByRef AppSettings As HFInterfaces.IApplicationSettings, ByRef _dsHF As HappyFishDataSource.dsHappyFish, ByRef _taFeeds As HappyFishDataSource.dsHappyFishTableAdapters.feedsTableAdapter, ByRef _taFeedCats As HappyFishDataSource.dsHappyFishTableAdapters.feedCategoriesTableAdapter) As Integer
        ' Creates a feeds row from the loaded channel data, fixed defaults and the application
        ' settings, pushes it, and reads back its feedID by matching the URL. Any exception,
        ' including finding no row for the URL, is logged and turned into a return value of 0.
        Try
            Dim newFeed As HappyFishDataSource.dsHappyFish.feedsRow = _dsHF.feeds.NewfeedsRow()
            With newFeed
                .feedURL = _FeedURL
                .title = _Title
                .link = _Link
                .description = _Description
                .language = _Language
                .copyright = _Copyright
                .managingEditor = _ManagingEditor
                .webMaster = _WebMaster
                .pubdate = _PubDate
                .lastbuilddate = _LastBuildDate
                .ttl = _TTL
                .rating = _Rating
                .skiphours = _SkipHours
                .skipdays = _SkipDays
                .imageurl = _ImageURL
                .imagetitle = _ImageTitle
                .imagelink = _ImageLink
                .imagewidth = _ImageWidth
                .imageheight = _ImageHeight
                .imagedescription = _ImageDescription
                ' Flags are stored as 1/0 through BooleanToBit. A new feed therefore starts with
                ' downloads not skipped, enclosures not retained, no ID3 genre change and no file
                ' renaming.
                .skipDownload = BooleanToBit(False)
                .dateAdded = Now()
                ' The local folder is the default save path, plus a subfolder built from the feed
                ' title when subfolders are enabled.
                .localDirectory = GenerateLocalDirectoryPath(AppSettings.MakeSubDirs, AppSettings.DefaultSavePath)
                ' New feeds use the global schedule, never auto-delete, and keep 5 items. The
                ' remaining auto-delete fields are filled in as well, even though Never is chosen.
                .scheduleType = HFInterfaces.IApplicationSettings.ScheduleTypes.UseGlobal
                .autodeletetype = HFInterfaces.IApplicationSettings.AutoDeleteTypes.Never
                .autodeleteintervalcount = 1
                .autodeleteinterval = HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals.Months
                .keepcount = 5
                .retainenclosures = BooleanToBit(False)
                .lastpruned = Now()
                .changeid3genre = BooleanToBit(False)
                .renamefilestomatchitemtitle = BooleanToBit(False)
                .id3genre = "!matchFeedTitle!"
                .checklast = Now()
                .checknext = AppSettings.BootstrapNewGlobalCheckTime()
                .checkintervalunit = AppSettings.CheckIntervalUnit
                .checkintervalcount = AppSettings.CheckIntervalCount
                ' The start time is stored as its tick count.
                .checkstarttime = AppSettings.CheckStartTime.Ticks
                .downloadcount = 0
            End With

            _dsHF.feeds.AddfeedsRow(newFeed)
            ' Invoke waits for the update delegate to finish, so the refill below runs only after
            ' the new row has been pushed.
            ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.feeds)

            _taFeeds.Fill(_dsHF.feeds)

            Dim FeedRows() As DataRow = _dsHF.feeds.Select("feedURL = '" & Replace(_FeedURL, "'", "''") & "'")
            Dim FeedID As Integer = FeedRows(0).Item("feedID")

            ' A missing row never reaches this test, because FeedRows(0) throws first and the
            ' Catch returns 0. This only catches a stored ID of 0.
            If FeedID = 0 Then
                'oops: couldn't find the feed we just added. return the error code...
                Return 0
            End If

            If Not _Category.Count = 0 Then
                Dim strCategory As String = ""
                Dim strDomain As String = ""

                For Each CategoryNode As XmlNode In _Category

                    strCategory = CategoryNode.InnerText
                    strDomain = ""
                    For Each att As XmlAttribute In CategoryNode.Attributes
                        If att.Name = "domain" Then
                            strDomain = att.InnerText
                        End If
                    Next

                    If strCategory.Length > 2048 Then strCategory = strCategory.Substring(0, 2048)
                    If strDomain.Length > 2048 Then strDomain = strDomain.Substring(0, 2048)

                    Dim newFeedCat As HappyFishDataSource.dsHappyFish.feedCategoriesRow
                    newFeedCat = _dsHF.feedCategories.NewfeedCategoriesRow()
                    With newFeedCat
                        .category = strCategory
                        .domain = strDomain
                        .feedid = FeedID
                    End With
                    _dsHF.feedCategories.AddfeedCategoriesRow(newFeedCat)
                Next
                ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.feedcats)
                ' The category table is refilled only when categories were added.
                _taFeedCats.Fill(_dsHF.feedCategories)
            End If

            'super- no errors...
            Return FeedID

        Catch ex As Exception
            Console.WriteLine(ex.ToString)
            Return 0
        End Try

    End Function

    ''' <summary>
    ''' Brings the stored item history in line with the loaded feed. It optionally refreshes channel
    ''' info, then adds every item whose guid is not yet in ItemsTable for this feed, then prunes
    ''' flagged-deleted items that have left the feed. It returns the itemids of the rows it added,
    ''' in the order added; the list is empty when nothing was new.
    ''' </summary>
    Public Function CheckFeed(ByVal feedID As Integer, ByVal ItemsTable As HappyFishDataSource.dsHappyFish.itemsDataTable, ByVal SkipDownload As Boolean, ByVal NoChannelInfoRefresh As Boolean, ByRef _dsHF As HappyFishDataSource.dsHappyFish, ByRef _taFeeds As HappyFishDataSource.dsHappyFishTableAdapters.feedsTableAdapter, ByRef _taFeedCats As HappyFishDataSource.dsHappyFishTableAdapters.feedCategoriesTableAdapter, ByRef _taItems As HappyFishDataSource.dsHappyFishTableAdapters.itemsTableAdapter, ByRef _taItemCats As HappyFishDataSource.dsHappyFishTableAdapters.itemCategoriesTableAdapter, ByRef _taItemSyncs As HappyFishDataSource.dsHappyFishTableAdapters.itemSynchronizationsTableAdapter) As List(Of Integer)

        ' Errors during the channel refresh are ignored, so the item check still runs.
        If NoChannelInfoRefresh = False Then
            Try
                UpdateChannelInfo(feedID, _dsHF, _taFeeds, _taFeedCats)
            Catch ex As Exception

            End Try

        End If

        ' Items are walked from the last in the document to the first, so the last one is added
        ' first. For example, with three items the indexes visited are 2, 1, 0.
        Dim nextItemNum As Integer = FeedItems.Length
        ' Assigning to the function name sets up the implicit return variable. The explicit Return
        ' below hands back this same list.
        CheckFeed = New List(Of Integer) ' will store a list of the int IDs of the rows we add to the items history

        Dim newItemID As Integer = 0
        While nextItemNum > 0
            newItemID = 0

            ' A guid counts as already stored only for this feedID, so the same guid under another
            ' feed is still added. Quotes are doubled just as in AddFeed.
            Dim FeedItemRows() As HappyFishDataSource.dsHappyFish.itemsRow = ItemsTable.Select("guid = '" & FeedItems(nextItemNum - 1).GUID.ToString.Replace("'", "''") & "' AND feedid = '" & feedID & "'")

            If FeedItemRows.Length = 0 Then
                'this is a new item: woohoo!
                newItemID = AddFeedItemToHistory(feedID, FeedItems(nextItemNum - 1), SkipDownload, _dsHF, _taItems, _taItemCats)
                ' AddFeedItemToHistory returns 0 when the id it found is 0, and such rows are left
                ' out of the result.
                If Not newItemID = 0 Then
                    CheckFeed.Add(newItemID)
                End If
            Else
                'ho, hum, yeah yeah yeah; we already have this one: next!
            End If

            nextItemNum -= 1
        End While

        ' Pruning runs after the adds, and CompactLocalFeed itself skips it when the load failed.
        CompactLocalFeed(feedID, _dsHF, _taItems, _taItemCats, _taItemSyncs)

        Return CheckFeed ' a list of the int IDs of the rows we add to the items history

    End Function

#End Region

#Region "Privates"

    ''' <summary>
    ''' Adds one FeedItem as an items row, pushes it, and refills the table to find the row again by
    ''' feedid and guid. It then stores the item's categories. Returns the itemid found, or 0 if
    ''' that id is 0.
    ''' </summary>
    Private Function AddFeedItemToHistory(ByVal feedID As Integer, ByVal fi As FeedItem, ByVal SkipDownload As Boolean, ByRef _dsHF As HappyFishDataSource.dsHappyFish, ByRef _taItems As HappyFishDataSource.dsHappyFishTableAdapters.itemsTableAdapter, ByRef _taItemCats As HappyFishDataSource.dsHappyFishTableAdapters.itemCategoriesTableAdapter) As Integer

        Dim strEnclosureUrl As String = ""
        Dim llEnclosureLength As Long = 0
        Dim strEnclosureType As String = ""
        Dim strEnclosureLocalPath As String = ""
        ' Starts from the item's own enclosure state, which is overridden only for items that have
        ' an enclosure when downloads are not skipped.
        Dim iesEnclosureState As HFInterfaces.ILocalFeedItem.EnclosureStates = fi.EnclosureState

        ' Items without an enclosure keep an empty URL, type and path and a length of 0. An item
        ' with an enclosure and SkipDownload False is stored as PendingDownload; with SkipDownload
        ' True it keeps fi.EnclosureState.
        If Not (iesEnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.NoEnclosure) Then
            strEnclosureUrl = fi.EnclosureURL
            llEnclosureLength = fi.EnclosureLength
            strEnclosureType = fi.EnclosureType
            strEnclosureLocalPath = ""
            If SkipDownload = False Then
                iesEnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.PendingDownload
            End If
        End If

        ' New items start unread and not deleted, with an empty hfcomment and the current time as
        ' the acquisition date.
        Dim newItem As HappyFishDataSource.dsHappyFish.itemsRow = _dsHF.items.NewitemsRow()
        With newItem
            .title = fi.Title
            .link = fi.Link
            .description = fi.Description
            .author = fi.Author
            .comments = fi.Comments
            .guid = fi.GUID
            .ispermalink = BooleanToBit(fi.GUIDisPermalink)
            .pubdate = fi.PubDate
            .source = fi.SourceText
            .sourceurl = fi.SourceURL
            .isread = BooleanToBit(False)
            .dateaquired = Now
            .deleted = BooleanToBit(False)
            .hfcomment = ""
            .feedid = feedID

            .enclosureurl = strEnclosureUrl
            .enclosurelength = llEnclosureLength
            .enclosurefiletype = strEnclosureType
            .enclosurelocalpath = strEnclosureLocalPath
            .enclosurestate = iesEnclosureState
        End With
        _dsHF.items.AdditemsRow(newItem)

        Try
            ' A failed push is only logged. The refill and the guid lookup below still run.
            ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.items)
        Catch ex As Exception
            Console.WriteLine(ex.ToString)
        End Try

        _taItems.Fill(_dsHF.items)

        ' The new row is found again by feedid and guid in the refilled table. If no matching row
        ' is there, itemRows(0) throws and the exception leaves this method.
        Dim itemRows() As DataRow = _dsHF.items.Select("feedid = '" & feedID & "' AND guid = '" & Replace(fi.GUID, "'", "''") & "'")
        Dim itemID As Integer = itemRows(0).Item("itemid")
        ' Comparing an Integer with Nothing compares it with 0, so this branch runs for any
        ' non-zero itemid.
        If Not itemID = Nothing Then

            If Not fi.Categories.Count = 0 Then
                Dim strCategory As String = ""
                Dim strDomain As String = ""

                For Each CategoryNode As XmlNode In fi.Categories

                    strCategory = CategoryNode.InnerText
                    strDomain = ""
                    For Each att As XmlAttribute In CategoryNode.Attributes
                        If att.Name = "domain" Then
                            strDomain = att.InnerText
                        End If
                    Next

                    If strCategory.Length > 2048 Then strCategory = strCategory.Substring(0, 2048)
                    If strDomain.Length > 2048 Then strDomain = strDomain.Substring(0, 2048)

                    Dim newItemCat As HappyFishDataSource.dsHappyFish.itemCategoriesRow
                    newItemCat = _dsHF.itemCategories.NewitemCategoriesRow()
                    With newItemCat
                        .category = strCategory
                        .domain = strDomain
                        .itemid = itemID
                    End With
                    _dsHF.itemCategories.AdditemCategoriesRow(newItemCat)
                Next
                ' Categories are pushed once, after all rows for this item are added, and then the
                ' table is refilled.
                ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.itemcats)
                _taItemCats.Fill(_dsHF.itemCategories)
            End If

            Return itemID
        Else
            Return 0
        End If

    End Function

    ''' <summary>
    ''' Removes items the user flagged as deleted once their guid no longer appears in the loaded
    ''' feed, together with their category and synchronization rows. A flagged row whose guid is
    ''' still in the feed is kept. For example, with flagged guids A and B and only A still
    ''' published, only B is removed. Keeping A means CheckFeed's guid lookup still finds it, as
    ''' long as its lookup table holds that row, and does not add it back as new.
    ''' </summary>
    Private Sub CompactLocalFeed(ByVal FeedID As Integer, ByRef _dsHF As HappyFishDataSource.dsHappyFish, ByRef _taItems As HappyFishDataSource.dsHappyFishTableAdapters.itemsTableAdapter, ByRef _taItemCats As HappyFishDataSource.dsHappyFishTableAdapters.itemCategoriesTableAdapter, ByRef _taItemSyncs As HappyFishDataSource.dsHappyFishTableAdapters.itemSynchronizationsTableAdapter)
        ' Without a successful load FeedItems is empty, so every flagged row would look absent
        ' from the feed. This guard stops pruning after a failed download.
        If _feedLoadSucceeded = True Then
            ' deleted is compared with BooleanToBit(True), the value 1 stored for flagged items.
            Dim FeedItemRows() As HappyFishDataSource.dsHappyFish.itemsRow = _dsHF.items.Select("deleted = '" & BooleanToBit(True) & "' AND feedID = '" & FeedID & "'")
            For Each ItemRow As HappyFishDataSource.dsHappyFish.itemsRow In FeedItemRows
                Dim Remove As Boolean = True
                ' The id is read before Delete because a row marked deleted no longer gives access
                ' to its current values.
                Dim RemoveItemID As Integer = ItemRow.Item("itemid")
                ' The inner loop scans every feed item, even after a match. A single match is
                ' enough to keep the row.
                For Each fi As FeedItem In FeedItems
                    RemoveItemID = ItemRow.Item("itemid")
                    If fi.GUID = CStr(ItemRow.Item("guid")) Then
                        Remove = False
                    End If
                Next

                If Remove = True Then
                    ' Delete only marks the row in the dataset. It is stored by the pushes below.
                    ItemRow.Delete()
                    DeleteItemCategoryRows(RemoveItemID, _dsHF)
                    DeleteItemSynchronizations(RemoveItemID, _dsHF)
                End If
            Next

            Try
                ' Items, item categories and item synchronizations are pushed in that order. This
                ' happens only when the items table has pending changes, which is the case
                ' whenever at least one row was removed above. Push errors are ignored.
                If _dsHF.items.GetChanges() Is Nothing Then
                Else
                    ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.items)
                    ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.itemcats)
                    ThreadSafeTableUpdate(frmMain.ThreadSafeUpdateTables.itemsyncs)
                End If
            Catch ex As Exception

            End Try

        End If
    End Sub

    ''' <summary>
    ''' Marks every itemCategories row of the item as deleted in the dataset. The removal is stored
    ''' when CompactLocalFeed pushes itemcats.
    ''' </summary>
    Private Sub DeleteItemCategoryRows(ByVal itemID As Integer, ByRef _dsHF As HappyFishDataSource.dsHappyFish)
        Dim ItemCatRows() As HappyFishDataSource.dsHappyFish.itemCategoriesRow = _dsHF.itemCategories.Select("itemid = '" & itemID & "'")
        For Each ItemCatRow As HappyFishDataSource.dsHappyFish.itemCategoriesRow In ItemCatRows
            ItemCatRow.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Marks every itemSynchronizations row of the item as deleted in the dataset. The removal is
    ''' stored when CompactLocalFeed pushes itemsyncs.
    ''' </summary>
    Private Sub DeleteItemSynchronizations(ByVal itemID As Integer, ByRef _dsHF As HappyFishDataSource.dsHappyFish)
        Dim ItemSyncRows() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow = _dsHF.itemSynchronizations.Select("itemid = '" & itemID & "'")
        For Each ItemSyncRow As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow In ItemSyncRows
            ItemSyncRow.Delete()
        Next
    End Sub

    ''' <summary>
    ''' Builds the storage folder for a new feed from the save path and, when MakeSubDirs is on,
    ''' from the feed title.
    ''' </summary>
    Private Function GenerateLocalDirectoryPath(ByVal MakeSubDirs As Boolean, ByVal DefaultSavePath As String) As String

        If MakeSubDirs = True Then

            ' The pattern turns every backslash and every : < > / * ? | or double quote into a
            ' space. For example, the title Show: A/B becomes "Show  A B". All other characters,
            ' including leading and trailing spaces and dots, are kept.
            Dim folderName As String = System.Text.RegularExpressions.Regex.Replace(_Title, "^\\|\\|[:<>/\*?|""]", " ")
            ' A title made only of spaces and dots, such as "..", would name the current or parent
            ' folder, so its dots become spaces. An empty title stays empty, and the path then
            ' ends in a backslash.
            If folderName.Trim(" "c, "."c).Length = 0 Then folderName = folderName.Replace("."c, " "c)
            Return DefaultSavePath & "\" & folderName
        Else
            Return DefaultSavePath
        End If

    End Function

#End Region

#End Region

    ''' <summary>
    ''' Turns a feed date string into a Date and never throws; empty input and any value it cannot
    ''' parse give Now. Date.Parse is tried first. On failure the string is lower-cased, and a
    ''' trailing zone name or single zone letter is swapped for a numeric offset before parsing
    ''' again.
    ''' </summary>
    Public Function FriendlyDate(ByVal RawPubDateFromFeed As String) As Date
        Try
            ' VB string comparison treats Nothing as "", so a Nothing input also returns Now.
            If RawPubDateFromFeed = "" Then
                Return Now()
            Else

                ' Date.Parse follows the current culture's date rules, so the same text can parse
                ' directly on one machine and reach the fallbacks on another.
                Return Date.Parse(RawPubDateFromFeed)
            End If

        Catch ex As Exception
            Try
                '11 Jan 2006 22:26:47 UT
                If RawPubDateFromFeed.ToLower.EndsWith("ut") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("ut", ""))
                End If
                ' Replace removes every occurrence of the zone text in the string, not only the
                ' trailing one.
                If RawPubDateFromFeed.ToLower.EndsWith("gmt") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("gmt", ""))
                End If
                ' The named zones become fixed offsets: est -5, edt -4, cst -6, cdt -5, mst -7,
                ' mdt -6, pst -8, pdt -7. For example, "... 10:00:00 PST" becomes "... 10:00:00
                ' -8".
                If RawPubDateFromFeed.ToLower.EndsWith("est") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("est", " -5"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("edt") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("edt", " -4"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("cst") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("cst", " -6"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("cdt") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("cdt", " -5"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("mst") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("mst", " -7"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("mdt") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("mdt", " -6"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("pst") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("pst", " -8"))
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("pdt") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("pdt", " -7"))
                End If
                ' A single trailing letter maps to an offset: a to i give +1 to +9, k to m give
                ' +10 to +12, and n to y give -1 to -12. Remove drops only the last character; for
                ' example, "... 10:00:00 A" becomes "... 10:00:00  +1".
                If RawPubDateFromFeed.ToLower.EndsWith("a") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +1")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("b") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +2")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("c") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +3")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("d") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +4")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("e") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +5")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("f") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +6")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("g") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +7")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("h") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +8")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("i") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +9")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("k") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +10")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("l") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +11")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("m") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " +12")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("n") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -1")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("o") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -2")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("p") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -3")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("q") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -4")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("r") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -5")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("s") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -6")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("t") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -7")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("u") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -8")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("v") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -9")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("w") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -10")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("x") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -11")
                End If
                If RawPubDateFromFeed.ToLower.EndsWith("y") Then
                    Return Date.Parse(RawPubDateFromFeed.ToLower.Remove(RawPubDateFromFeed.Length - 1) & " -12")
                End If

                'well, none of that worked...
                Return Now()

            Catch exx As Exception
                ' If a fallback parse also throws, the current time is returned.
                Return Now()
            End Try
        End Try

    End Function

    ''' <summary>
    ''' Maps a three-letter month name to its number, ignoring case. Any other text gives 1.
    ''' </summary>
    Private Function MonthIntegerFromAbbreviation(ByVal Abbreviation As String) As Integer
        Select Case Abbreviation.ToLower
            Case "jan"
                Return 1
            Case "feb"
                Return 2
            Case "mar"
                Return 3
            Case "apr"
                Return 4
            Case "may"
                Return 5
            Case "jun"
                Return 6
            Case "jul"
                Return 7
            Case "aug"
                Return 8
            Case "sep"
                Return 9
            Case "oct"
                Return 10
            Case "nov"
                Return 11
            Case "dec"
                Return 12
        End Select
        Return 1 'emergency return...
    End Function

    ''' <summary>
    ''' Boolean flags are stored as integers: 1 for True, 0 for False.
    ''' </summary>
    Private Function BooleanToBit(ByVal value As Boolean) As Integer
        If value = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

#Region "Thread-Safe-Passthroughs"

    ''' <summary>
    ''' The signature of the table-update callback the owner passes to the constructor. Its argument
    ''' names which table to push.
    ''' </summary>
    Public Delegate Sub UpdateTableFromFeedDelegate(ByVal tableToUpdate As HappyFish.frmMain.ThreadSafeUpdateTables)

    ''' <summary>
    ''' Runs the update delegate on the synchronizing object's thread. Invoke waits for the delegate
    ''' to finish and passes its exceptions back here, so callers can refill a table right after a
    ''' push, and their Try blocks see push failures.
    ''' </summary>
    Private Sub ThreadSafeTableUpdate(ByVal tableToUpdate As HappyFish.frmMain.ThreadSafeUpdateTables)
        _synchronizingObject.Invoke(_updateTableFromFeedDelegate, New Object() {tableToUpdate})
    End Sub

#End Region

End Class
