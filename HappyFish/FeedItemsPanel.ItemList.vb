Imports System.IO
Imports System.Net
Imports HFInterfaces

Partial Public Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    Friend WithEvents wbBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents lblWarnEmptyView As System.Windows.Forms.Label
    Friend WithEvents lvFeedItems As System.Windows.Forms.ListView

    Private _lvwColumnSorter As ListViewColumnSorter
    Private _tempHTMLFilePath As String
    Private _colPubDateWidth As Integer
    Private _colTitleWidth As Integer
    Private _colFileSizeWidth As Integer
    Private _colDateAquiredWidth As Integer
    Private _colCommentWidth As Integer
    Private _colFeedNameWidth As Integer ' feed name could well be the most important as at the time of development I have thousands of feeds
    Private _colAuthorWidth As Integer
    ' the following holds the feed id used when trying to delete or mark items as unread
    ' having it available saves continually looking for it
    Public _localFeedIDOfInterest As Integer
    ' following variable used when view loaded via a treenode
    Private _treenode As System.Windows.Forms.TreeNode

    Private _searchResults As List(Of LocalFeedItem)

    Public Sub ShowSearchResults(ByRef lfis As List(Of LocalFeedItem))
        ' need to set some properties here as this is called externally
        _searchResults = lfis
        Dim colPubDateLoaded As Boolean = False
        _treenode = Nothing
        _localFeedIDOfInterest = 0

        RefreshTabTitle(True)

        Me.lvFeedItems.BeginUpdate()

        Me.lvFeedItems.Items.Clear()
        Me.lvFeedItems.Columns.Clear()
        With Me.lvFeedItems
            .View = View.Details
            .FullRowSelect = True
            .Sorting = Windows.Forms.SortOrder.Descending
        End With
        Dim lfi As LocalFeedItem

        With My.Settings
            If .showColPubdate Then
                Me.lvFeedItems.Columns.Add("Publication Date", Me._colPubDateWidth, HorizontalAlignment.Left)
                ' it is likely that as a minimum we will show the columns pub date or title or both, though not today the html displays will just show a link
                ' to the feed item and a few html tags, so we need to handle this in case both options turned off
                ' now the code below will first setup to sort on the title column but if the pub date is turned on then that will be the primary sort, 
                ' secondary sort on title column, a constant for this
                Me._lvwColumnSorter.SortColumnTitle = "Publication Date"
                Me._lvwColumnSorter.Order = SortOrder.Descending
                colPubDateLoaded = True
            End If
            Me.lvFeedItems.Columns.Add("Title", Me._colTitleWidth, HorizontalAlignment.Left)
            If Not colPubDateLoaded Then
                Me._lvwColumnSorter.SortColumnTitle = "Title"
                Me._lvwColumnSorter.Order = SortOrder.Ascending
            End If
            If .showColFileSize Then Me.lvFeedItems.Columns.Add("File Size", Me._colFileSizeWidth, HorizontalAlignment.Left)
            If .showColDateAquired Then Me.lvFeedItems.Columns.Add("Date Aquired", Me._colDateAquiredWidth, HorizontalAlignment.Left)
            If .showColHFComments Then Me.lvFeedItems.Columns.Add("Comment", Me._colCommentWidth, HorizontalAlignment.Left)
            If .showColFeedTitle Then Me.lvFeedItems.Columns.Add("Feed Name", Me._colFeedNameWidth, HorizontalAlignment.Left)
            If .showColAuthor Then Me.lvFeedItems.Columns.Add("Author", Me._colAuthorWidth, HorizontalAlignment.Left)
            If .showColCategories Then Me.lvFeedItems.Columns.Add("Categories", Me._colCategoriesWidth, HorizontalAlignment.Left)
        End With

        For Each lfi In lfis
            ' set this programmatically as globally and feed level items/unread counter are different to the original read/unread code where you did both at once
            If _caller._appSettings.ShowUnreadOnly Then
                If Not lfi.IsRead Then
                    Select Case _caller._appSettings.ShowItemType
                        Case IApplicationSettings.ItemTypes.All
                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                        Case IApplicationSettings.ItemTypes.DownloadedEnclosures
                            If lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
                                Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                            End If
                        Case IApplicationSettings.ItemTypes.Items_NoEnclosure_Or_NotYetDownloaded
                            If lfi.EnclosureState <> ILocalFeedItem.EnclosureStates.NoEnc Then
                                Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                            End If
                    End Select
                End If
            Else
                Select Case _caller._appSettings.ShowItemType
                    Case IApplicationSettings.ItemTypes.All
                        Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                    Case IApplicationSettings.ItemTypes.DownloadedEnclosures
                        If lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                        End If
                    Case IApplicationSettings.ItemTypes.Items_NoEnclosure_Or_NotYetDownloaded
                        If lfi.EnclosureState <> ILocalFeedItem.EnclosureStates.NoEnc Then
                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(lfi))
                        End If
                End Select
            End If
        Next ' lfi
        Me.lvFeedItems.EndUpdate()
        Me.lvFeedItems.Update()
        Me.lblWarnEmptyView.Visible = (Me.lvFeedItems.Items.Count = 0)

        Me._lvwColumnSorter.SortColumnIndex = 0
        lvFeedItems.ListViewItemSorter = Me._lvwColumnSorter
        lvFeedItems.Sort()
        AlternateListViewItemBackground(lvFeedItems)

    End Sub

    Public Sub RefreshDisplayedItems(ByVal sender As Object, ByVal ShowFeedDetails As Boolean)
        ' this sub is much the same as the public one above
        Dim colPubDateLoaded As Boolean = False

        Dim i As Integer, j As Integer

        If Not Me.InvokeRequired Then
            'I can not either get too clever, only invoke once or if another background thread runs then it can invoke twice causing an error, really need to stop those threads talking to the 
            '  invoke event at the same time though in this situation
            Me.lvFeedItems.BeginUpdate()

            Me.lvFeedItems.Items.Clear()
            Me.lvFeedItems.Columns.Clear()
            With Me.lvFeedItems
                .View = View.Details
                .FullRowSelect = True
                .Sorting = Windows.Forms.SortOrder.Descending
            End With

            With My.Settings
                If .showColPubdate Then
                    Me.lvFeedItems.Columns.Add("Publication Date", Me._colPubDateWidth, HorizontalAlignment.Left)
                    ' it is likely that as a minimum we will show the columns pub date or title or both, though not today the html displays will just show a link
                    ' to the feed item and a few html tags, so we need to handle this in case both options turned off
                    ' now the code below will first setup to sort on the title column but if the pub date is turned on then that will be the primary sort, 
                    ' secondary sort on title column, a constant for this
                    Me._lvwColumnSorter.SortColumnTitle = "Publication Date"
                    Me._lvwColumnSorter.Order = SortOrder.Descending
                    colPubDateLoaded = True
                End If
                Me.lvFeedItems.Columns.Add("Title", Me._colTitleWidth, HorizontalAlignment.Left)
                If Not colPubDateLoaded Then
                    Me._lvwColumnSorter.SortColumnTitle = "Title"
                    Me._lvwColumnSorter.Order = SortOrder.Ascending
                End If
                If .showColFileSize Then Me.lvFeedItems.Columns.Add("File Size", Me._colFileSizeWidth, HorizontalAlignment.Left)
                If .showColDateAquired Then Me.lvFeedItems.Columns.Add("Date Aquired", Me._colDateAquiredWidth, HorizontalAlignment.Left)
                If .showColHFComments Then Me.lvFeedItems.Columns.Add("Comment", Me._colCommentWidth, HorizontalAlignment.Left)
                If .showColFeedTitle Then Me.lvFeedItems.Columns.Add("Feed Name", Me._colFeedNameWidth, HorizontalAlignment.Left)
                If .showColAuthor Then Me.lvFeedItems.Columns.Add("Author", Me._colAuthorWidth, HorizontalAlignment.Left)
                If .showColCategories Then Me.lvFeedItems.Columns.Add("Categories", Me._colCategoriesWidth, HorizontalAlignment.Left)
            End With

            For i = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _localFeedIDOfInterest Then
                    For j = 0 To _caller._allFeeds(i).Items.Length - 1
                        If Not _caller._allFeeds(i).Items(j).Deleted Then
                            ' set this programmatically as globally and feed level items/unread counter are different to the original read/unread code where you did both at once
                            If _caller._appSettings.ShowUnreadOnly Then
                                If Not _caller._allFeeds(i).Items(j).IsRead Then
                                    Select Case _caller._appSettings.ShowItemType
                                        Case IApplicationSettings.ItemTypes.All
                                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                        Case IApplicationSettings.ItemTypes.DownloadedEnclosures
                                            If _caller._allFeeds(i).Items(j).EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
                                                Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                            End If
                                        Case IApplicationSettings.ItemTypes.Items_NoEnclosure_Or_NotYetDownloaded
                                            If _caller._allFeeds(i).Items(j).EnclosureState <> ILocalFeedItem.EnclosureStates.NoEnc Then
                                                Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                            End If
                                    End Select
                                End If
                            Else
                                Select Case _caller._appSettings.ShowItemType
                                    Case IApplicationSettings.ItemTypes.All
                                        Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                    Case IApplicationSettings.ItemTypes.DownloadedEnclosures
                                        If _caller._allFeeds(i).Items(j).EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
                                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                        End If
                                    Case IApplicationSettings.ItemTypes.Items_NoEnclosure_Or_NotYetDownloaded
                                        If _caller._allFeeds(i).Items(j).EnclosureState <> ILocalFeedItem.EnclosureStates.NoEnc Then
                                            Me.lvFeedItems.Items.Add(Me.GenerateListViewItem(_caller._allFeeds(i).Items(j)))
                                        End If
                                End Select
                            End If

                            ' did have this withing the if else, but it screws the items displayed when you just change feeds in the tree view, while you are viewing the all item view
                        End If
                    Next
                    Me.lblWarnEmptyView.Visible = (Me.lvFeedItems.Items.Count = 0)
                    Me.lvFeedItems.EndUpdate()
                    Me.lvFeedItems.Update()

                    ' sort initially on the first column
                    Me.lvFeedItems.ListViewItemSorter = Me._lvwColumnSorter
                    Me._lvwColumnSorter.SortColumnIndex = 0
                    Me.lvFeedItems.Sort()


                    AlternateListViewItemBackground(Me.lvFeedItems)

                    If ShowFeedDetails Then
                        If _caller._appSettings.ShowFeedDetails = IApplicationSettings.FeedAndItemBrowsingOptions.ShowCustomisedHTML Then
                            ShowFeedDetailsHTML()
                        Else
                            Me.wbBrowser.Navigate(_caller._allFeeds(i).Link)
                        End If
                    End If
                    Exit For
                End If
            Next
            ' No feed of interest shown: the list was cleared, so end the update begun above.
            If i = _caller._allFeeds.Count Then Me.lvFeedItems.EndUpdate()

        Else
            Dim d As New RefreshDisplayedItemsDelegate(AddressOf RefreshDisplayedItems)
            Me.Invoke(d, New Object() {sender, ShowFeedDetails})
        End If

    End Sub

    Private Function GenerateListViewItem(ByVal lfi As ILocalFeedItem) As ListViewItem
        Dim lvItem As ListViewItem
        If My.Settings.showColPubdate Then
            ' if you can boolean fields in a data table in code then just gets the value and put it in below in the lvitem line
            If lfi.PubDate = #12:00:00 AM# Then
                lvItem = New ListViewItem("not avail")
            Else
                Try
                    lvItem = New ListViewItem(lfi.PubDate.ToShortDateString)
                Catch ex As Exception
                    lvItem = New ListViewItem(lfi.PubDate.ToShortDateString)
                End Try
            End If
        End If
        If lvItem Is Nothing Then
            lvItem = New ListViewItem(lfi.Title)
        Else
            lvItem.SubItems.Add(lfi.Title)
        End If
        lvItem.Tag = lfi.ItemID
        If My.Settings.showColFileSize Then
            Dim lvsi As New ListViewItem.ListViewSubItem
            If Not lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
                Dim dec As Decimal
                dec = CInt(lfi.EnclosureLength) / 1048576
                lvsi.Text = dec.ToString("N") & " MB"
                lvsi.Tag = dec
            Else
                lvsi.Text = ""
                lvsi.Tag = 0
            End If
            lvItem.SubItems.Add(lvsi)
        End If

        If My.Settings.showColDateAquired Then lvItem.SubItems.Add(lfi.DateAquired.ToShortDateString)
        If My.Settings.showColHFComments Then lvItem.SubItems.Add(lfi.HFComment)
        If My.Settings.showColFeedTitle Then
            Dim i As Integer
            For i = 0 To Me._caller._allFeeds.Count - 1
                If Me._caller._allFeeds.Item(i).FeedID = lfi.FeedID Then
                    lvItem.SubItems.Add(Me._caller._allFeeds.Item(i).Title)
                End If
            Next
        End If

        If My.Settings.showColAuthor Then lvItem.SubItems.Add(lfi.Author)
        If My.Settings.showColCategories AndAlso lfi.Categories.Length > 0 Then
            Dim temp As String = lfi.Categories(0)
            Dim i As Integer
            For i = 1 To lfi.Categories.Length - 1
                temp &= ", " & lfi.Categories(i)
            Next
            lvItem.SubItems.Add(temp)
        End If

        If Not lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc Then
            If lfi.EnclosureState = ILocalFeedItem.EnclosureStates.Downloaded Then
                lvItem.ImageIndex = 2
            Else
                lvItem.ImageIndex = 1
            End If
        Else
            lvItem.ImageIndex = 0
        End If

        ' I will make the font bold if unread
        If lfi.IsRead Then
            lvItem.Font = New System.Drawing.Font(lvItem.Font, FontStyle.Regular)
        Else
            lvItem.Font = New System.Drawing.Font(lvItem.Font, FontStyle.Bold)
        End If
        If lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NoEnc OrElse lfi.EnclosureState = ILocalFeedItem.EnclosureStates.Skipped Then
            ' do nothing
        Else
            lvItem.ForeColor = System.Drawing.Color.Red
        End If
        Return lvItem

    End Function

    Private Sub SetUpHTMLTempFileDir()
        Dim temp As String = Environment.GetFolderPath(Environment.SpecialFolder.InternetCache).ToString
        Dim di As New DirectoryInfo(temp & "\happyfish\")
        If Not di.Exists Then di.Create()
    End Sub

    Private Sub AlternateListViewItemBackground(ByVal lv As ListView)
        Try
            Dim ItemBackColor As Color
            If lv.Name = "lvLibrary" Then
                ItemBackColor = Color.AliceBlue
            Else
                ItemBackColor = Color.WhiteSmoke
            End If

            lv.BeginUpdate()
            Dim lvi As ListViewItem
            For Each lvi In lv.Items
                If lvi.Index Mod 2 = 0 Then
                    lvi.BackColor = ItemBackColor
                Else
                    lvi.BackColor = Color.White
                End If ' lvi.Index Mod 2 = 0
            Next ' lvi
            lv.EndUpdate()
            lv.Update()
        Catch ex As Exception

        End Try

    End Sub

    Private Sub ShowFeedDetailsHTML()

        Dim i As Integer
        For i = 0 To _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _localFeedIDOfInterest Then
                Dim strbFeedHeader As String = ""
                Dim imageStyling As String = ""
                If _caller._allFeeds(i).ImageURL = "" Then
                    strbFeedHeader = ""
                    imageStyling = ""
                Else
                    ' only need to consider the imagestyling if we have an image
                    Dim imageAlt As String = ""
                    ' now if the imagealt has not been set then the alt variable will be outside of the a tag
                    ' and if it has been set then the alt variable will take it value from the feed
                    If _caller._allFeeds(i).ImageDescription <> "" Then imageAlt = "alt=""" & WebUtility.HtmlEncode(_caller._allFeeds(i).ImageDescription) & """"
                    strbFeedHeader = "<a href=""" & WebUtility.HtmlEncode(_caller._allFeeds(i).Link) & """><img " & imageAlt & " src=""" & WebUtility.HtmlEncode(_caller._allFeeds(i).ImageURL) & """ /></a>" & vbCrLf
                    ' image height
                    If _caller._allFeeds(i).ImageHeight > 0 Then imageStyling = "style=""height:" & CType(_caller._allFeeds(i).ImageHeight, String) & ";"""

                End If
                ' this next statement does get used later, so don't go pulling it out below
                Dim strbCategories As String = ""
                If _caller._allFeeds(i).CategoryDomains.Count > 0 Then
                    If _caller._allFeeds(i).CategoryDomains.Count = 1 Then strbCategories = "<strong>Category:</strong> "
                    If _caller._allFeeds(i).CategoryDomains.Count > 1 Then strbCategories = "<strong>Categories:</strong> "
                    For Each kvpList As KeyValuePair(Of String, String) In _caller._allFeeds(i).CategoryDomains
                        If kvpList.Key <> "" Then
                            If kvpList.Value <> "" Then
                                If strbCategories = "<strong>Category:</strong> " Or strbCategories = "<strong>Categories:</strong> " Then
                                    strbCategories &= "<a href=""" & WebUtility.HtmlEncode(kvpList.Value) & """>" & WebUtility.HtmlEncode(kvpList.Key) & "</a>"
                                Else
                                    strbCategories &= ", " & "<a href=""" & WebUtility.HtmlEncode(kvpList.Value) & """>" & WebUtility.HtmlEncode(kvpList.Key) & "</a>"
                                End If
                            Else
                                If strbCategories = "<strong>Category:</strong> " Or strbCategories = "<strong>Categories:</strong> " Then
                                    strbCategories &= WebUtility.HtmlEncode(kvpList.Key)
                                Else
                                    strbCategories &= ", " & WebUtility.HtmlEncode(kvpList.Key)
                                End If
                            End If
                        End If
                    Next ' categorydomain in array
                End If

                Dim fs As New FileStream(Me._tempHTMLFilePath, FileMode.Create)
                Dim sw As New StreamWriter(fs)
                With sw
                    'Html head
                    .WriteLine("<html xmlns=""http://www.w3.org/1999/xhtml"">")
                    .WriteLine("<head>")
                    .WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=utf-8"" />")
                    .WriteLine("<link type=""text/css"" rel=""stylesheet"" href=""" & Environment.GetFolderPath(Environment.SpecialFolder.Personal) & "\HappyFish Data\hfstylesheet.css"" />")
                    .WriteLine("</head>")
                    .WriteLine("<body>")
                    .WriteLine("<div class=""outer-div"">")
                    ' Title banner bit
                    .WriteLine("<div class=""masthead-div""" & imageStyling & ">")
                    .WriteLine(strbFeedHeader)
                    .WriteLine(WebUtility.HtmlEncode(_caller._allFeeds(i).Title) & " <a class=""feed-info-header-a"" href=""" & WebUtility.HtmlEncode(_caller._allFeeds(i).Link) & """>" & WebUtility.HtmlEncode(_caller._allFeeds(i).Link) & "</a>")
                    .WriteLine("<br />" & WebUtility.HtmlEncode(_caller._allFeeds(i).Description))
                    .WriteLine("<br />Feed URL: <a class=""feed-info-header-a"" href=""" & WebUtility.HtmlEncode(_caller._allFeeds(i).FeedURL) & """>" & WebUtility.HtmlEncode(_caller._allFeeds(i).FeedURL) & "</a>")
                    .WriteLine("</div>")
                    ' main content bit
                    .WriteLine("<div class=""inner-div"">")
                    .WriteLine("<strong>Managing editor:</strong> " & WebUtility.HtmlEncode(_caller._allFeeds(i).ManagingEditor) & "<br />")
                    .WriteLine("<strong>Web master:</strong> " & WebUtility.HtmlEncode(_caller._allFeeds(i).WebMaster) & "<br />")
                    .WriteLine("<strong>Pub date:</strong> " & CType(_caller._allFeeds(i).PubDate, String) & "<br />")
                    ' if we have categories then write them
                    .Write(strbCategories)

                    .WriteLine("<br /><br />")
                    ' detailed information on my feed sync time and local directory info
                    .WriteLine("<div class=""feed-info-div"">")
                    .WriteLine("<div class=""feed-info-header-div"">Details:</div>")
                    .WriteLine("<div class=""inner-div"">")
                    .WriteLine("<strong>Next scheduled Check:</strong> " & _caller._allFeeds(i).NextCheck.ToLongDateString & " at " & _caller._allFeeds(i).NextCheck.ToShortTimeString & "<br />")
                    .WriteLine("<strong>Local directory:</strong> " & WebUtility.HtmlEncode(_caller._allFeeds(i).LocalDirectory) & "<br />")
                    .WriteLine("<strong>Date added:</strong> " & _caller._allFeeds(i).DateAdded.ToLongDateString)
                    .WriteLine("</div>") ' close inner div
                    .WriteLine("</div>") ' close div feed info
                    .WriteLine("</div>") ' close div inner
                    .WriteLine("</div>") ' close div outer - default stylesheet has no scroll bars on the body without it either this is allowing proper scroll bars on long items
                    .WriteLine("</body>")
                    'Write down the rest
                    .WriteLine("</html>")
                End With

                sw.Flush()
                sw.Close()
                fs.Close()

                Me.wbBrowser.Navigate(Me._tempHTMLFilePath)

            End If
        Next
    End Sub

    Private Sub MarkItemUnread(ByVal lvi As System.Windows.Forms.ListViewItem)
        ' remember that the listview item has as its key the localfeedid and title, but I want listview.items.key = localfeedid + _ + localfeeditemid
        ' now if you get the key and split it apart you will be able to updae the appropriate item
        If Not lvi.Font.Bold Then
            Dim i As Integer, j As Integer
            For i = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _localFeedIDOfInterest Then
                    For j = 0 To _caller._allFeeds(i).Items.Length - 1
                        If Not _caller._allFeeds(i).Items(j).Deleted Then
                            If _caller._allFeeds(i).Items(j).ItemID = CType(lvi.Tag, Integer) Then
                                _caller._allFeeds(i).Items(j).IsRead = False
                                lvi.Font = New System.Drawing.Font(lvi.Font, FontStyle.Bold)
                                RefreshTabTitle(False)
                            End If
                        End If
                    Next
                End If
            Next
        End If
    End Sub

End Class
