Imports System.Xml

''' <summary>
''' Reads one item node once, at construction. All values are then exposed read-only, trimmed
''' where noted and cut to the storage field limits.
''' </summary>
Public Class FeedItem
    Private _Title As String
    Private _Link As String
    Private _Description As String
    Private _Author As String
    Private _Category As XmlNodeList
    Private _Comments As String
    Private _Enclosure As XmlNode
    Private _EnclosureURL As String
    Private _EnclosureLength As Long
    Private _EnclosureType As String
    Private _EnclosureState As HFInterfaces.ILocalFeedItem.EnclosureStates
    Private _GUIDNode As XmlNode
    Private _GUID_Text As String
    Private _GUIDisPermalink As Boolean
    Private _PubDate As Date
    Private _Source As XmlNode
    Private _Source_Text As String
    Private _Source_URL As String
    Private _Deleted As Boolean

    Private _FeedItem As XmlNode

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
    Public ReadOnly Property Author() As String
        Get
            Return _Author
        End Get
    End Property
    Public ReadOnly Property Comments() As String
        Get
            Return _Comments
        End Get
    End Property
    Public ReadOnly Property PubDate() As Date
        Get
            Return _PubDate
        End Get
    End Property
    Public ReadOnly Property Categories() As XmlNodeList
        Get
            Return _Category
        End Get
    End Property
    Public ReadOnly Property GUID() As String
        Get
            ' Callers comparing ids with stored ones must apply the same quote stripping and
            ' trimming.
            Return _GUID_Text.Replace("'", "").Trim 'HACK: For some reason, if one feed item has a property in the SQL DB
            'that contains a single quote, it won't turn back into a single quote when reading from the data source
        End Get
    End Property
    Public ReadOnly Property GUIDisPermalink() As Boolean
        Get
            Return _GUIDisPermalink
        End Get
    End Property
    Public ReadOnly Property SourceText() As String
        Get
            ' An item without a source element gives "" here, while SourceURL stays Nothing.
            If _Source_Text Is Nothing Then Return ""
            Return _Source_Text
        End Get
    End Property
    Public ReadOnly Property SourceURL() As String
        Get
            ' Nothing when the item has no source element, "" when the source has no url
            ' attribute.
            Return _Source_URL
        End Get
    End Property
    Public ReadOnly Property EnclosureURL() As String
        Get
            Return _EnclosureURL
        End Get
    End Property
    Public ReadOnly Property EnclosureLength() As Long
        Get
            Return _EnclosureLength
        End Get
    End Property
    Public ReadOnly Property EnclosureType() As String
        Get
            Return _EnclosureType
        End Get
    End Property
    Public ReadOnly Property EnclosureState() As HFInterfaces.ILocalFeedItem.EnclosureStates
        Get
            Return _EnclosureState
        End Get
    End Property

    ''' <summary>
    ''' Failures while reading are swallowed inside FillItemInfo, so this constructor does not
    ''' throw for bad or missing content.
    ''' </summary>
    Sub New(ByVal FeedItemNode As XmlNode)
        ' Kept so the whole markup can be hashed when no other id source exists.
        _FeedItem = FeedItemNode
        FillItemInfo()
    End Sub

    Private Sub FillItemInfo()
        ' Any exception ends filling without being reported. Fields not reached keep their
        ' defaults (Nothing, 0, False), so a constructed item can be partly filled.
        Try
            ' Relative names match only direct children without a namespace prefix, so
            ' prefixed elements are not read.
            If _FeedItem.SelectSingleNode("title") Is Nothing Then
                _Title = ""
            Else
                _Title = _FeedItem.SelectSingleNode("title").InnerText.Trim
            End If

            If _FeedItem.SelectSingleNode("link") Is Nothing Then
                _Link = ""
            Else
                _Link = _FeedItem.SelectSingleNode("link").InnerText.Trim
            End If

            If _FeedItem.SelectSingleNode("description") Is Nothing Then
                _Description = ""
            Else
                _Description = _FeedItem.SelectSingleNode("description").InnerText.Trim
            End If

            If _FeedItem.SelectSingleNode("author") Is Nothing Then
                _Author = ""
            Else
                _Author = _FeedItem.SelectSingleNode("author").InnerText.Trim
            End If

            If _FeedItem.SelectSingleNode("comments") Is Nothing Then
                _Comments = ""
            Else
                _Comments = _FeedItem.SelectSingleNode("comments").InnerText.Trim
            End If

            If _FeedItem.SelectSingleNode("pubDate") Is Nothing Then
                ' An item without a date is stamped with the time it was read, so it sorts as
                ' newest.
                _PubDate = Now
            Else
                ' Trimmed first so trailing whitespace does not stop the zone suffix tests in
                ' FriendlyDate from matching.
                _PubDate = FriendlyDate(_FeedItem.SelectSingleNode("pubDate").InnerText.Trim)
            End If

            _Source = _FeedItem.SelectSingleNode("source")
            If Not _Source Is Nothing Then
                _Source_Text = _Source.InnerText
                If _Source.Attributes("url") Is Nothing Then
                    _Source_URL = ""
                Else
                    _Source_URL = _Source.Attributes("url").InnerText
                End If
            End If

            ' SelectNodes gives an empty list, not Nothing, when there are no categories.
            ' Category values are neither trimmed nor cut.
            _Category = _FeedItem.SelectNodes("category")

            _Enclosure = _FeedItem.SelectSingleNode("enclosure")
            If _Enclosure Is Nothing Then
                _EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.None
            Else
                ' Undefined marks an item that has an enclosure. None is used only when the
                ' element is absent.
                _EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.Undefined
                Dim xn As XmlNode
                ' Attributes other than url, length and type are ignored. Any of the three
                ' that are missing leave their field at its default.
                For Each xn In _Enclosure.Attributes
                    Select Case xn.Name
                        Case "url"
                            'Value should not be more than 2048 characters
                            _EnclosureURL = xn.InnerText.Trim
                            ' Capped at 2048 to fit the storage field, the same limit used for
                            ' links and ids.
                            If _EnclosureURL.Length > 2048 Then _EnclosureURL = _EnclosureURL.Substring(0, 2048)
                        Case "length"
                            If xn.InnerText.Trim = "" Then
                                _EnclosureLength = 0
                            Else
                                Try
                                    ' Implicit string-to-Long conversion. Non-numeric or
                                    ' out-of-range text throws and is recorded as 0, the same
                                    ' as an empty value.
                                    _EnclosureLength = xn.InnerText.Trim
                                Catch ex As Exception
                                    _EnclosureLength = 0
                                End Try
                            End If
                        Case "type"
                            'Value should not be more than 50 characters
                            _EnclosureType = xn.InnerText
                            ' Capped at 50 to fit the storage field. Unlike the url, the value
                            ' is not trimmed first.
                            If _EnclosureType.Length > 50 Then _EnclosureType = _EnclosureType.Substring(0, 50)
                    End Select
                Next
            End If

            _GUIDNode = _FeedItem.SelectSingleNode("guid")
            If Not _GUIDNode Is Nothing Then
                _GUID_Text = _GUIDNode.InnerText
                _GUIDisPermalink = True
                Dim xn As XmlNode
                For Each xn In _GUIDNode.Attributes
                    ' The attribute name is matched case-sensitively. With no attributes, or
                    ' no isPermaLink, the value stays True.
                    If xn.Name = "isPermaLink" Then
                        _GUIDisPermalink = SafelyInterpretPermalinkValue(xn.InnerText)
                        'No need to check other attributes for GUID
                        Exit For
                    Else
                        _GUIDisPermalink = True
                    End If
                Next
            End If

            'If GUID is not initialized (the case if there is no GUID)...
            If _GUID_Text Is Nothing OrElse _GUID_Text = "" Then
                'Try to substitute a piece of info that should be unique for GUID
                If _EnclosureURL <> "" Then
                    ' VB's <> treats Nothing as equal to "", so an enclosure without a url
                    ' attribute falls through to the link, then the title.
                    _GUID_Text = _EnclosureURL
                ElseIf _Link <> "" Then
                    _GUID_Text = _Link
                ElseIf _Title <> "" Then
                    _GUID_Text = _Title
                Else
                    'If no unique piece of info can be found, just generate a hash using all the text in the item node
                    Dim sha1 As New System.Security.Cryptography.SHA1CryptoServiceProvider
                    Dim ascii As New System.Text.ASCIIEncoding
                    ' The hash is taken over the whole item markup, so the same item yields
                    ' the same id on every refresh, but any change to its text yields a new
                    ' id.
                    _GUID_Text = ascii.GetString(sha1.ComputeHash(ascii.GetBytes(_FeedItem.InnerXml)))
                End If
            End If

            'ENSURE THAT INFO WILL FIT IN DATABASE FIELDS
            'Field                  Maximum Length      Truncation Desired?
            '_Title                256                 Yes
            '_Link                  2048                No
            '_Author                128                 Yes
            '_GUID                  2048                No
            '_Source(_Text)         256                 Yes
            If _Title.Length > 256 Then _Title = _Title.Substring(0, 256)
            If _Link.Length > 2048 Then _Link = _Link.Substring(0, 2048)
            If _Author.Length > 128 Then _Author = _Author.Substring(0, 128)
            ' This runs after the fallback above, so a long enclosure url, link or title used
            ' as the id is bounded too.
            If _GUID_Text.Length > 2048 Then _GUID_Text = _GUID_Text.Substring(0, 2048)
            If _Source_Text.Length > 256 Then _Source_Text = _Source_Text.Substring(0, 256)
        Catch ex As Exception
            'Problem instantiating FeedItem
        End Try
    End Sub

    Private Function SafelyInterpretPermalinkValue(ByVal Value As String) As Boolean
        ' Trimmed and lowercased, so " True " and "TRUE" are accepted. Anything else counts as
        ' False.
        If Value.Trim.ToLower = "true" Then
            Return True
        ElseIf Value.Trim.ToLower = "false" Then
            Return False
        Else
            'In the case that the value is anything else (this wouldn't happen, for instance, if the XML doesn't specifiy true or false, but actually gives a non-compliant value)
            Return False
        End If
    End Function

    ''' <summary>
    ''' Never throws. An empty or unparseable value gives Now, so callers cannot tell a failed
    ''' parse from an item dated at read time.
    ''' </summary>
    Public Function FriendlyDate(ByVal RawPubDateFromFeed As String) As Date
        'This function is only found in this code
        'It is supposed to do its best job of interpreting all data for
        'PubDate elements. In the event that the date is not parsable,
        'the date for now is returned
        'Many major websites (cnn.com, reuters.com, pcworld.com, bbc.co.uk) do not
        'return valid PubDate values, and the only way to find that PubDate was to
        'view metadata inside Windows Vista. These values in the XML contained values
        'indicating timezone (ex: "GMT", "EST").  As you can see, this is not a valid
        'felid using the System.DateTime.Parse() method, so instead of making the user
        'think that they were missing a bunch of news, I added code to replace the
        'timezone with the -/+ format accepted in System.DateTime.Parse().
        'Many other sites return invalid date formats such as "Mon, 16 May 2005 20:49:38 EST",
        'These values always result in the date for now.  Some sites, however,
        'return "Mon, 16 May 2005 20:49:38 est" (note the lowercased "est").  This
        'caused the parser below to come up with incorrect values, despite the presence of
        'correct data.
        'The W3 date and time format is useful, but the timezones existing in the format are
        'not known to the Microsoft .NET System.DateTime.Parse() function. My code deals with this
        'by replacing current W3 definitions of timezones with those that are known by microsoft,
        'so that sites that properly comply with the W3 standards (many do not) will still
        'have correctly sorted drowdowns in Happy Fish.
        Try
            If RawPubDateFromFeed = "" Then Return Now
            ' Well-formed dates such as "Mon, 16 May 2005 20:49:38 GMT" parse here directly,
            ' and the zone handling below is never reached.
            Return Date.Parse(RawPubDateFromFeed)
        Catch ex As Exception
            ' Zones are matched on the lowercased string, so "EST" and "est" take the same
            ' path. The three-letter and "gmt"/"ut" tests must stay ahead of the single-letter
            ' ones, because "est", "pdt" and the like also end in a letter that has its own
            ' rule further down, and that rule would catch them first.
            Try
                'IMPLEMENTED TIMEZONE CORRECTION
                'THE REASON WHY THIS USED TO WORK IS BECAUSE THE ACTUAL DOCUMENTATION SAYS TO USE -/+ ZZZZ,
                'NOT TO USE A TIMEZONE AT ALL, BUT WHEN CERTAIN TIMEZONE LETTERS ARE TYPED IN, WE'VE
                'HACKED IF TO WORK ANYWAY.  WELL, HERE ARE THE ACTUAL TIMEZONE VALUES TO INPUT
                If RawPubDateFromFeed.ToLower.EndsWith("ut") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("ut", ""))
                If RawPubDateFromFeed.ToLower.EndsWith("gmt") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("gmt", ""))
                'CONTINENTAL US TIMEZONES
                If RawPubDateFromFeed.ToLower.EndsWith("est") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("est", " -5"))
                If RawPubDateFromFeed.ToLower.EndsWith("edt") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("edt", " -4"))
                If RawPubDateFromFeed.ToLower.EndsWith("cst") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("cst", " -6"))
                If RawPubDateFromFeed.ToLower.EndsWith("cdt") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("cdt", " -5"))
                If RawPubDateFromFeed.ToLower.EndsWith("mst") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("mst", " -7"))
                If RawPubDateFromFeed.ToLower.EndsWith("mdt") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("mdt", " -6"))
                If RawPubDateFromFeed.ToLower.EndsWith("pst") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("pst", " -8"))
                If RawPubDateFromFeed.ToLower.EndsWith("pdt") Then Return Date.Parse(RawPubDateFromFeed.ToLower.Replace("pdt", " -7"))
                'OTHER US TIMEZONES
                If RawPubDateFromFeed.ToLower.EndsWith("a") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +1")
                If RawPubDateFromFeed.ToLower.EndsWith("b") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +2")
                If RawPubDateFromFeed.ToLower.EndsWith("c") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +3")
                If RawPubDateFromFeed.ToLower.EndsWith("d") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +4")
                If RawPubDateFromFeed.ToLower.EndsWith("e") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +5")
                If RawPubDateFromFeed.ToLower.EndsWith("f") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +6")
                If RawPubDateFromFeed.ToLower.EndsWith("g") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +7")
                If RawPubDateFromFeed.ToLower.EndsWith("h") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +8")
                If RawPubDateFromFeed.ToLower.EndsWith("i") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +9")
                If RawPubDateFromFeed.ToLower.EndsWith("k") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +10")
                If RawPubDateFromFeed.ToLower.EndsWith("l") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +11")
                If RawPubDateFromFeed.ToLower.EndsWith("m") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " +12")
                If RawPubDateFromFeed.ToLower.EndsWith("n") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -1")
                If RawPubDateFromFeed.ToLower.EndsWith("o") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -2")
                If RawPubDateFromFeed.ToLower.EndsWith("p") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -3")
                If RawPubDateFromFeed.ToLower.EndsWith("q") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -4")
                If RawPubDateFromFeed.ToLower.EndsWith("r") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -5")
                If RawPubDateFromFeed.ToLower.EndsWith("s") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -6")
                If RawPubDateFromFeed.ToLower.EndsWith("t") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -7")
                If RawPubDateFromFeed.ToLower.EndsWith("u") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -8")
                If RawPubDateFromFeed.ToLower.EndsWith("v") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -9")
                If RawPubDateFromFeed.ToLower.EndsWith("w") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -10")
                If RawPubDateFromFeed.ToLower.EndsWith("x") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -11")
                If RawPubDateFromFeed.ToLower.EndsWith("y") Then Return Date.Parse(RawPubDateFromFeed.Substring(0, RawPubDateFromFeed.Length - 1) & " -12")
                ' The value ends in none of the handled zone letters, so the read time is
                ' used.
                Return Now
            Catch ex2 As Exception
                ' The rewritten string still did not parse.
                Return Now
            End Try
        End Try
    End Function
End Class
