Imports System
Imports System.Web
Imports System.IO
Imports System.Data
Imports System.Drawing.Font
Imports HFInterfaces
Imports WeifenLuo.WinFormsUI

Partial Public Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent

    Private Sub ShowFeedItemHTML(ByVal lvi As System.Windows.Forms.ListViewItem)
        'an item has been clicked
        Dim idFocus As Integer = lvi.Tag    'the id of the feeditem will be stored in the Tag feild 	
        For X As Integer = 0 To _caller._allFeeds.Count - 1
            For T As Integer = 0 To _caller._allFeeds.Item(X).Items.Length - 1
                If _caller._allFeeds.Item(X).Items(T).ItemID = idFocus Then
                    If lvi.Font.Bold = True Then
                        'mark the item and it's feed as read if it was previously unread
                        Try
                            _caller._allFeeds.Item(X).Items(T).IsRead = True
                        Catch ex As Exception
                            Console.WriteLine(ex.ToString)
                        End Try

                        lvi.Font = New Font(lvi.Font, FontStyle.Regular)

                        If Me.Text = "Search Results" Then
                            For Each f As LocalFeed In Me._caller._allFeeds
                                If f.FeedID = Me._caller._allFeeds.Item(X).Items(T).FeedID Then
                                    Me._caller._persistentFeedPanel.RefreshNodeTitle(Me._caller._allFeeds(X).FeedID, System.Threading.Thread.CurrentThread)
                                End If
                            Next
                        Else
                            Me.RefreshTabTitle(False)
                        End If
                    End If

                    If _caller._appSettings.ShowItemDetails = IApplicationSettings.FeedAndItemBrowsingOptions.AlwaysShowItemContent Then
                        'display the html of the Item's Description
                        Dim enclosureinfo As String = ""
                        If Not _caller._allFeeds(X).Items(T).EnclosureState = ILocalFeedItem.EnclosureStates.NoEnclosure Then

                            Select Case _caller._allFeeds(X).Items(T).EnclosureState
                                Case ILocalFeedItem.EnclosureStates.EnclosureInLibrary

                                    Dim sizeInMB As Decimal = (CInt(_caller._allFeeds(X).Items(T).EnclosureLength) / 1048576)

                                    Dim localdirectory As String
                                    Try
                                        localdirectory = Path.GetDirectoryName(_caller._allFeeds(X).Items(T).EnclosureLocalPath)
                                    Catch ex As Exception
                                        localdirectory = " (local path not found)"
                                    End Try
                                    enclosureinfo = "   <div class=""enclosure-info-div"">" & vbCrLf & _
      "     <div class=""enclosure-info-header-div"">Enclosure Info</div>" & vbCrLf & _
      "     <div class=""inner-div"">" & _
      "     <strong>Filename:</strong>" & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).EnclosureFileName) & "<BR>" & _
      vbCrLf & "     <strong>Local path:</strong>" & System.Net.WebUtility.HtmlEncode(localdirectory) & "<BR> " & _
      vbCrLf & "     <strong>File type:</strong> " & _
      System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).EnclosureFileType) & "<BR>" & vbCrLf & _
  "     <strong>Size:</strong> " & sizeInMB.ToString("N") & "MB<BR>" & vbCrLf & _
      "     <strong>Source URL:</strong> " & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).EnclosureURL) & vbCrLf & " </div></div>" & vbCrLf

                                Case Else
                                    enclosureinfo = "   <div class=""enclosure-info-div"">" & vbCrLf & _
         "     <div class=""enclosure-info-header-div"">Enclosure Info</div>" & vbCrLf & _
         "     <div class=""inner-div"">" & _
         "     <strong>File type:</strong> " & _
         System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).EnclosureFileType) & "<BR>" & vbCrLf & _
     "     <strong>Source URL:</strong> " & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).EnclosureURL) & "<BR>" & vbCrLf & _
         "     NOT IN LIBRARY" & vbCrLf & " </div></div>" & vbCrLf
                            End Select
                        End If


                        Dim categoryinfo As String = ""
                        If _caller._allFeeds(X).Items(T).CategoryDomains.Count > 0 Then
                            If _caller._allFeeds(X).Items(T).CategoryDomains.Count = 1 Then
                                categoryinfo = "Category: "
                            End If
                            If _caller._allFeeds(X).Items(T).CategoryDomains.Count > 1 Then
                                categoryinfo = "Categories: "
                            End If

                            For Each kvp In _caller._allFeeds(X).Items(T).CategoryDomains
                                If Not kvp.Key = "" Then
                                    If Not kvp.Value = "" Then
                                        If categoryinfo = "Category: " Or categoryinfo = "Categories: " Then
                                            categoryinfo = categoryinfo & "<a href=""" & System.Net.WebUtility.HtmlEncode(kvp.Value) & """>" & System.Net.WebUtility.HtmlEncode(kvp.Key) & "</a>"
                                        Else
                                            categoryinfo = categoryinfo & ", <a href=""" & System.Net.WebUtility.HtmlEncode(kvp.Value) & """>" & System.Net.WebUtility.HtmlEncode(kvp.Key) & "</a>"
                                        End If
                                    Else
                                        If categoryinfo = "Category: " Or categoryinfo = "Categories: " Then
                                            categoryinfo = categoryinfo & System.Net.WebUtility.HtmlEncode(kvp.Key)
                                        Else
                                            categoryinfo = categoryinfo & ", " & System.Net.WebUtility.HtmlEncode(kvp.Key)
                                        End If
                                    End If
                                End If
                            Next
                        End If

                        Dim author As String = System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).Author)
                        Dim pubdate As String = System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).PubDate.ToString)
                        Dim itemdates As String = ""
                        If Not author = "" Then
                            itemdates = "posted by: " & author
                        End If
                        If Not pubdate = "" Then
                            If author = "" Then
                                itemdates = "posted: " & pubdate
                            Else
                                itemdates = itemdates & " on " & pubdate
                            End If
                        End If
                        Dim oFile As FileStream = New FileStream(_tempHTMLFilePath, FileMode.Create)
                        Dim oWriter As StreamWriter = New StreamWriter(oFile)
                        With oWriter
                            ' The description is the feed's own markup: the mark of the web keeps
                            ' it in the Internet zone rather than with local-file rights.
                            .WriteLine("<!-- saved from url=(0014)about:internet -->")
                            .WriteLine("<html xmlns=""http://www.w3.org/1999/xhtml"">")
                            .WriteLine("<head>")
                            .WriteLine("<meta http-equiv=""content-type"" content=""text/html; charset=utf-8"" />")
                            .WriteLine("<link type=""text/css"" rel=""stylesheet"" href=""" & _
                                          Environment.GetFolderPath(Environment.SpecialFolder.Personal) & _
                                          "\HappyFish Data\" & _
                                          "hfstylesheet.css" & _
                                          """ />")
                            .WriteLine("</head>")
                            .WriteLine("<body>")
                            .WriteLine("<div class=""feed-info-header-div"">")
                            If _caller._allFeeds(X).Items(T).Link = "" Then
                                .WriteLine("<span class=""feed-item-header-a"" href=""" & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).Link) & """>" & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).Title) & "</span>" & "</div>")
                            Else
                                .WriteLine("<a class=""feed-item-header-a"" href=""" & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).Link) & """>" & System.Net.WebUtility.HtmlEncode(_caller._allFeeds(X).Items(T).Title) & "</a>" & "</div>")
                            End If
                            .WriteLine("<div class=""inner-div"">")

                            .WriteLine(_caller._allFeeds(X).Items(T).Description.Replace("<br>", "<br style=""clear:both;"">").Replace("<br />", "<br style=""clear:both;"">") & "</div>" & vbCrLf)
                            .WriteLine("<br style=""clear:both;"" />")
                            .WriteLine("<div class=""posted-by-div"">")
                            .WriteLine(itemdates & vbCrLf)
                            .WriteLine("</div>")

                            .WriteLine(categoryinfo & vbCrLf)
                            .WriteLine(enclosureinfo)
                            .WriteLine("</body>")
                            .WriteLine("</html>")
                        End With
                        oWriter.Flush()
                        oWriter.Close()
                        oFile.Close()

                        wbBrowser.Navigate(_tempHTMLFilePath)

                    Else
                        wbBrowser.Navigate(_caller._allFeeds(X).Items(T).Link)
                    End If

                End If
            Next
        Next
    End Sub

    Private Sub lvFeedItemsRightClick(ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = System.Windows.Forms.MouseButtons.Right Then
            _rightClickedListViewItem = Nothing
            tsmiGetCheckedEnclosures.Visible = False
            tsmiDeleteCheckedItems.Visible = False
            tsmiMarkSelectedRead.Visible = False
            tsmiMarkSelectedUnread.Visible = False
            sepMulitSelect.Visible = False
            tsmiOpenEnclosure.Visible = False
            tsmiGetEnclosure.Visible = False
            tsmiMarkItemUnread.Visible = False
            tsmiDeleteItem.Visible = False
            tsmiOpenContainingFolder.Visible = False
            Separator1.Visible = False
            tsmiSelectAll.Enabled = lvFeedItems.Items.Count > 0
            tsmiInvertSelection.Enabled = lvFeedItems.Items.Count > 0
            tsmiMarkAllRead.Enabled = lvFeedItems.Items.Count > 0
            tsmiMarkAllUnread.Enabled = lvFeedItems.Items.Count > 0

            Dim lvi As System.Windows.Forms.ListViewItem
            With Me.lvFeedItems
                lvi = .GetItemAt(e.X, e.Y)
                If Not lvi Is Nothing Then
                    If lvFeedItems.SelectedItems.Count > 1 Then
                        If lvFeedItems.SelectedItems.Count > 1 Then

                            tsmiDeleteCheckedItems.Visible = True
                            tsmiMarkSelectedRead.Visible = True
                            tsmiMarkSelectedUnread.Visible = True
                            sepMulitSelect.Visible = True
                            For Each lvItem As ListViewItem In Me.lvFeedItems.SelectedItems
                                If Not lvItem.ImageIndex = 0 Then
                                    tsmiGetCheckedEnclosures.Visible = True
                                    Exit For
                                End If
                            Next
                            Console.WriteLine("more than one")
                        End If
                    Else
                        For X As Integer = 0 To _caller._allFeeds.Count - 1
                            If _caller._allFeeds(X).FeedID = _localFeedIDOfInterest Then

                                For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                                    If _caller._allFeeds(X).Items(T).ItemID = CInt(lvi.Tag) Then
                                        _rightClickedListViewItem = lvi
                                        Console.WriteLine(CInt(_caller._allFeeds(X).Items(T).EnclosureState))
                                        If _caller._allFeeds(X).Items(T).EnclosureState = ILocalFeedItem.EnclosureStates.EnclosureInLibrary Then
                                            tsmiOpenEnclosure.Visible = True
                                        Else
                                            tsmiOpenEnclosure.Visible = False
                                        End If
                                        If _caller._allFeeds(X).Items(T).EnclosureState = ILocalFeedItem.EnclosureStates.NoEnclosure Then
                                            tsmiGetEnclosure.Visible = False
                                        Else
                                            tsmiGetEnclosure.Visible = True
                                        End If
                                        If _caller._allFeeds(X).Items(T).EnclosureState = ILocalFeedItem.EnclosureStates.NoEnclosure Then
                                            tsmiOpenContainingFolder.Visible = False
                                        Else
                                            tsmiOpenContainingFolder.Visible = True
                                        End If



                                        tsmiMarkItemUnread.Visible = True
                                        tsmiDeleteItem.Visible = True
                                        Separator1.Visible = True
                                    End If
                                Next
                            End If
                        Next
                    End If

                End If
            End With
        End If
    End Sub

    Private Sub CheckForRSSLink()
        'Reset the discovered RSS button
        Dim discoveredRSS As New List(Of String)
        Dim collection As HtmlElementCollection = wbBrowser.Document.GetElementsByTagName("link")
        btnAutoDiscoverRSS.DropDownItems.Clear()

        For Each element As HtmlElement In collection
            If element.GetAttribute("type") = "application/rss+xml" AndAlso element.GetAttribute("href") <> "" Then
                If element.GetAttribute("href").StartsWith("/") Then
                    btnAutoDiscoverRSS.DropDownItems.Add(wbBrowser.Url.GetLeftPart(UriPartial.Authority) & element.GetAttribute("href"))
                Else
                    btnAutoDiscoverRSS.DropDownItems.Add(element.GetAttribute("href"))
                End If
            End If
        Next

        btnAutoDiscoverRSS.Visible = btnAutoDiscoverRSS.DropDownItems.Count > 0


    End Sub

    Private Sub DeleteItem()
        If Not _rightClickedListViewItem Is Nothing Then
            For X As Integer = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(X).FeedID = _localFeedIDOfInterest Then

                    For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                        If _caller._allFeeds(X).Items(T).ItemID = CInt(_rightClickedListViewItem.Tag) Then

                            If _caller._allFeeds(X).Items(T).EnclosureState = ILocalFeedItem.EnclosureStates.EnclosureInLibrary Then
                                Dim resultkeepenclosure As DialogResult
                                resultkeepenclosure = MessageBox.Show("Do you want to keep the enclosure file?", "Keep Enclosures?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                                If resultkeepenclosure = DialogResult.Yes Then
                                    _caller._allFeeds(X).Items(T).IsRead = True 'mark the item as read if it wasn't already
                                    _caller._allFeeds(X).Items(T).Delete(True)
                                    Me.lvFeedItems.Items.Remove(_rightClickedListViewItem)
                                ElseIf resultkeepenclosure = DialogResult.No Then
                                    _caller._allFeeds(X).Items(T).IsRead = True 'mark the item as read if it wasn't already
                                    _caller._allFeeds(X).Items(T).Delete(False)
                                    Me.lvFeedItems.Items.Remove(_rightClickedListViewItem)
                                Else 'cancel
                                    Exit Sub
                                End If
                            Else
                                _caller._allFeeds(X).Items(T).Delete(True)
                                Me.lvFeedItems.Items.Remove(_rightClickedListViewItem)
                            End If
                        End If
                    Next
                End If
            Next
            'changing the order of search results in the middle of a result set looks unprofessional
            AlternateListViewItemBackground(Me.lvFeedItems)
        End If
    End Sub

    Private Sub DeleteSelectedItems()
        If Me.lvFeedItems.SelectedItems.Count > 0 Then
            Dim keepenlosure As Boolean = True
            Dim hasenclosure As Boolean = False
            For Each anitem As ListViewItem In Me.lvFeedItems.SelectedItems 'checkthe selected listitems, set the delete enclosures boolean field
                If Not anitem.ImageIndex = 0 Then 'item has enclsoure check to delete or not
                    hasenclosure = True
                    Exit For
                End If
            Next

            If hasenclosure Then  'we only prompt if there are enclosures to be deleted
                Dim resultkeepenclosure As DialogResult
                resultkeepenclosure = MessageBox.Show("Do you want to keep any enclosure files?", "Keep Enclosures?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                If resultkeepenclosure = DialogResult.Yes Then
                    keepenlosure = True
                ElseIf resultkeepenclosure = DialogResult.No Then
                    keepenlosure = False
                Else
                    Exit Sub 'cancel
                End If
            End If

            Me.Cursor = Cursors.WaitCursor
            Dim lvItemsToDelete As New List(Of System.Windows.Forms.ListViewItem)

            For Each listviewitem As ListViewItem In Me.lvFeedItems.SelectedItems
                For X As Integer = 0 To _caller._allFeeds.Count - 1
                    For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                        If _caller._allFeeds(X).Items(T).ItemID = CInt(listviewitem.Tag) Then
                            _caller._allFeeds(X).Items(T).Delete(keepenlosure)
                            lvItemsToDelete.Add(listviewitem)
                        End If
                    Next
                Next
            Next

            For Each lvi As System.Windows.Forms.ListViewItem In lvItemsToDelete
                Me.lvFeedItems.Items.Remove(lvi)
            Next

            If Me.Text = "Search Results" Then
                _caller._persistentFeedPanel.LoadFeeds(System.Threading.Thread.CurrentThread, False)
            Else
                RefreshTabTitle(False)
            End If


            Me.Cursor = Cursors.Default
            AlternateListViewItemBackground(Me.lvFeedItems)
        End If
    End Sub

    Private Sub ShowWindowPaneOption(ByVal btn As System.Windows.Forms.ToolStripButton)
        btnShowItems.Checked = False
        btnShowItemsAndBrowser.Checked = False
        btnShowBrowser.Checked = False
        btn.Checked = True
    End Sub

    Private Sub ShowItemViewOption(ByVal btn As System.Windows.Forms.ToolStripButton)
        btnShowNews.Checked = False
        btnShowNewsAndEnclosures.Checked = False
        btnShowEnclosures.Checked = False
        btn.Checked = True
    End Sub

    Private Sub ChangeReadStateOfAllItems(ByVal isRead As Boolean)
        Me.Cursor = Cursors.WaitCursor
        For X As Integer = 0 To _caller._allFeeds.Count - 1
            If _caller._allFeeds(X).FeedID = _localFeedIDOfInterest Then
                Dim itemRows() As HappyFishDataSource.dsHappyFish.itemsRow 'CHHANGE THE ISREAD STATE IN THE DB
                itemRows = _caller._dsHF.items.Select("feedid = '" & _localFeedIDOfInterest & "'")
                For Each dr As HappyFishDataSource.dsHappyFish.itemsRow In itemRows
                    dr.isread = BooleanToBit(isRead)
                Next
                Try
                    _caller._dsConfig.taItems.Update(_caller._dsHF.items)
                Catch ex As Exception
                    Console.WriteLine("FeeditemsPanle.ChangeReadStateOfAllItems")
                    Console.WriteLine(ex.ToString)
                End Try

                For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                    _caller._allFeeds(X).Items(T).IsReadNoDB = isRead
                Next

                For Each lvi As ListViewItem In Me.lvFeedItems.Items
                    If isRead Then
                        lvi.Font = New Font(lvi.Font, FontStyle.Regular)
                    Else
                        lvi.Font = New Font(lvi.Font, FontStyle.Bold)
                    End If
                Next

                Me.RefreshTabTitle(False)
            End If
        Next
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub ChangeReadStateOfAllSearchItems(ByVal isRead As Boolean)

        If Not Me.lvFeedItems.Items.Count = 0 Then 'we have search results
            Me.Cursor = Cursors.WaitCursor
            Dim feedAffected As New List(Of Integer)
            For Each lvi As ListViewItem In Me.lvFeedItems.Items
                For X As Integer = 0 To _caller._allFeeds.Count - 1
                    For T As Integer = 0 To _caller._allFeeds(X).Items.Length - 1
                        If CInt(lvi.Tag) = _caller._allFeeds(X).Items(T).ItemID Then
                            If Not feedAffected.Contains(_caller._allFeeds(X).FeedID) Then
                                feedAffected.Add(_caller._allFeeds(X).FeedID)
                            End If
                            _caller._allFeeds(X).Items(T).IsRead = isRead

                            If isRead Then
                                lvi.Font = New Font(lvi.Font, FontStyle.Regular)
                            Else
                                lvi.Font = New Font(lvi.Font, FontStyle.Bold)
                            End If
                        End If
                    Next
                Next
            Next
            For Each id As Integer In feedAffected
                _caller._persistentFeedPanel.RefreshNodeTitle(id, System.Threading.Thread.CurrentThread)
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Function BooleanToBit(ByVal value As Boolean) As Integer
        If value = True Then
            Return 1
        Else
            Return 0
        End If
    End Function

    Public Sub SelectAllItems()
        Dim lviEnumerator As System.Collections.IEnumerator = Me.lvFeedItems.Items.GetEnumerator
        While lviEnumerator.MoveNext
            Dim lvi As System.Windows.Forms.ListViewItem
            lvi = lviEnumerator.Current
            lvi.Selected = True
        End While

    End Sub

    Public Sub InvertSelection()
        Dim lviEnumerator As System.Collections.IEnumerator = Me.lvFeedItems.Items.GetEnumerator
        While lviEnumerator.MoveNext
            Dim lvi As System.Windows.Forms.ListViewItem
            lvi = lviEnumerator.Current
            lvi.Selected = Not lvi.Selected
        End While
    End Sub

    Public Sub ViewUnreadItems(ByVal Unread As Boolean)
        Me._caller._appSettings.ShowUnreadOnly = Unread
        Me.ShowFeedItems(Me._treenode, False)
    End Sub

    Public Sub ViewAllItems()
        Me._caller._appSettings.ShowItemType = IApplicationSettings.ItemTypes.AllItems
        Me.ShowFeedItems(Me._treenode, False)
    End Sub

    Public Sub ViewItemsWithEnclosures()
        Me._caller._appSettings.ShowItemType = IApplicationSettings.ItemTypes.ItemsWithEnclosures
        Me.ShowFeedItems(Me._treenode, False)
    End Sub

    Public Sub ViewItemsWithoutEnclosures()
        Me._caller._appSettings.ShowItemType = IApplicationSettings.ItemTypes.ItemsWithoutEnclosures
        Me.ShowFeedItems(Me._treenode, False)
    End Sub

End Class
