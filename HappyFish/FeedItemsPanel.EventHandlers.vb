' Handles the user's actions in the feed item panel: the item list and its context menus, the
' embedded browser and its toolbar, and the pane and view buttons. Most handlers pass the work to
' methods defined elsewhere on the panel or on _caller, which holds the shared _allFeeds list, the
' data set and the download monitor panel. A list row is tied to its feed item by the integer ID
' in the row's Tag, found by scanning _allFeeds. The two public methods check InvokeRequired, so
' they may be called from other threads; they re-run themselves on the UI thread through Invoke
' before they touch the list or the data.
#Region "Using directives"
#End Region

Imports System.IO
Imports System.Threading
Imports System.Xml

Partial Public Class FeedItemsPanel
    Inherits WeifenLuo.WinFormsUI.DockContent


#Region "***** DELEGATES *****"

#End Region

#Region "***** CLASSES *****"

#End Region

#Region "***** PROPERTIES *****"

#End Region

#Region "***** GLOBAL VARIABLES *****"

#End Region

#Region "***** PUBLIC METHODS *****"

    ''' <summary>
    ''' Redraws the list when an item's enclosure state changes. Off the UI thread the call is
    ''' wrapped in a delegate and run again on the UI thread, and Invoke blocks the caller until
    ''' that run finishes. On the UI thread each row's Tag is converted with CInt and compared to
    ''' lfiID. A match rebuilds the list for the current tree node through ShowFeedItems, so an ID
    ''' that is not on screen costs only the scan.
    ''' </summary>
    Public Sub RefreshItemEnclosureState(ByVal sender As Object, ByVal lfiID As Integer)

        If Not Me.InvokeRequired Then

            '*** Refresh the displayed items if the item is shown
            For Each lviItem As ListViewItem In Me.lvFeedItems.Items
                If CInt(lviItem.Tag) = lfiID Then Me.ShowFeedItems(Me._treenode, False)
            Next

        Else

            ' The delegate targets this same method, so the second run sees InvokeRequired as
            ' false and takes the first branch. sender and lfiID are passed through unchanged, in
            ' parameter order, in the argument array.
            Dim dlgRefresh As New RefreshItemEnclosureStateDelegate(AddressOf RefreshItemEnclosureState)
            Me.Invoke(dlgRefresh, New Object() {sender, lfiID})

        End If

    End Sub

    ''' <summary>
    ''' Cleans up after an item was deleted elsewhere. Its rows in the shared itemSynchronizations
    ''' table are deleted, _caller.UpdateAndFillItemSyncs is called, and the list is rebuilt if the
    ''' item is shown. Like RefreshItemEnclosureState, it first re-enters itself on the UI thread,
    ''' so the data set and the list are only touched there.
    ''' </summary>
    Public Sub RefreshItemAfterMirroredDelete(ByVal sender As Object, ByVal lfiID As Integer)

        If Not Me.InvokeRequired Then

            ' The filter is built as text, so an lfiID of 42 gives the expression itemid = '42'.
            ' Select returns plain DataRow objects, and DirectCast turns them into the typed row
            ' array. When nothing matches, the array is empty and the loop below does nothing.
            Dim drItemSyncs() As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow

            '*** Remove the synchronization rows of the item
            drItemSyncs = DirectCast(Me._caller._dsHF.itemSynchronizations.Select("itemid = '" & CStr(lfiID) & "'"), HappyFishDataSource.dsHappyFish.itemSynchronizationsRow())
            For Each drItemSync As HappyFishDataSource.dsHappyFish.itemSynchronizationsRow In drItemSyncs
                ' DataRow.Delete marks a saved row as deleted, or removes a row that was never
                ' saved. All rows are handled this way before UpdateAndFillItemSyncs runs, so that
                ' call sees every one of them already deleted.
                drItemSync.Delete()
            Next

            ' This is called once, after the loop, and not once per row.
            Me._caller.UpdateAndFillItemSyncs()

            '*** Refresh the displayed items if the item is shown
            For Each lviItem As ListViewItem In Me.lvFeedItems.Items
                If CInt(lviItem.Tag) = lfiID Then Me.ShowFeedItems(Me._treenode, False)
            Next

        Else

            Dim dlgRefresh As New RefreshItemAfterMirroredDeleteDelegate(AddressOf RefreshItemAfterMirroredDelete)
            Me.Invoke(dlgRefresh, New Object() {sender, lfiID})

        End If

    End Sub

#End Region

#Region "***** EVENT HANDLERS *****"

    ''' <summary>
    ''' The sorter remembers the column by title as well as by index, and the title decides whether
    ''' a click is a repeat. Example: on a list sorted by Author, a click on Title sorts by Title
    ''' ascending. A second click on Title flips it to descending, and a third goes back to
    ''' ascending. The alternating row colours are reapplied after the sort because the rows have
    ''' moved.
    ''' </summary>
    Private Sub lvFeedItems_ColumnClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles lvFeedItems.ColumnClick

        '***
        '*** Check to see if this is a new column to sort by or the same as before.
        '*** If new, then default sort order ascending.  If the same, then toggle
        '*** the sort order.
        '***
        If lvFeedItems.Columns(e.Column).Text = _lvwColumnSorter.SortColumnTitle Then

            ' Same column clicked for sort
            If _lvwColumnSorter.Order = SortOrder.Ascending Then
                _lvwColumnSorter.Order = SortOrder.Descending
            Else
                _lvwColumnSorter.Order = SortOrder.Ascending
            End If

        Else

            ' New column clicked for sort
            _lvwColumnSorter.SortColumnTitle = lvFeedItems.Columns(e.Column).Text
            ' The index is stored together with the title just recorded, so the two always refer
            ' to the same column.
            _lvwColumnSorter.SortColumnIndex = e.Column
            _lvwColumnSorter.Order = SortOrder.Ascending

        End If

        ' Perform the sort with these new sort options
        lvFeedItems.Sort()

        'Change the background color of the items in the listview
        AlternateListViewItemBackground(lvFeedItems)

    End Sub

    ''' <summary>
    ''' SelectedIndexChanged also fires when the selection is cleared, for example between leaving
    ''' one row and selecting another, and the count check skips that moment. When several rows are
    ''' selected, only the first one is shown in the browser.
    ''' </summary>
    Private Sub lvFeedItems_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFeedItems.SelectedIndexChanged

        If Me.lvFeedItems.SelectedItems.Count > 0 Then
            Me.ShowFeedItemHTML(Me.lvFeedItems.SelectedItems(0))
        End If

    End Sub

    ''' <summary>
    ''' The list and the empty-view label both pass mouse presses to lvFeedItemsRightClick with the
    ''' same event arguments, so a press on either one behaves the same way.
    ''' </summary>
    Private Sub lvFeedItems_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lvFeedItems.MouseDown
        Me.lvFeedItemsRightClick(e)
    End Sub

    Private Sub lblWarnEmptyView_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles lblWarnEmptyView.MouseDown
        Me.lvFeedItemsRightClick(e)
    End Sub

    ''' <summary>
    ''' This acts on the row stored in _rightClickedListViewItem, not on the current selection.
    ''' </summary>
    Private Sub tsmiMarkItemUnread_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMarkItemUnread.Click
        Me.MarkItemUnread(Me._rightClickedListViewItem)
    End Sub

    ''' <summary>
    ''' The panel caption decides the branch. Exactly "Search Results" sends the call to
    ''' ChangeReadStateOfAllSearchItems, and any other caption sends it to
    ''' ChangeReadStateOfAllItems. The Boolean is the new read state: True here, and False in the
    ''' handler below.
    ''' </summary>
    Private Sub tsmiMarkAllRead_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMarkAllRead.Click
        If Me.Text = "Search Results" Then
            Me.ChangeReadStateOfAllSearchItems(True)
        Else
            Me.ChangeReadStateOfAllItems(True)
        End If
    End Sub

    Private Sub tsmiMarkAllUnread_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiMarkAllUnread.Click
        If Me.Text = "Search Results" Then
            Me.ChangeReadStateOfAllSearchItems(False)
        Else
            Me.ChangeReadStateOfAllItems(False)
        End If
    End Sub

    Private Sub tsmiSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSelectAll.Click

        Me.SelectAllItems()

    End Sub

    Private Sub tsmiInvertSelection_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiInvertSelection.Click

        Me.InvertSelection()

    End Sub

    Private Sub tsmiViewAllItems_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.ViewAllItems()

    End Sub

    Private Sub tsmiViewItemsWithEnclosures_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.ViewItemsWithEnclosures()

    End Sub

    Private Sub tsmiViewItemsWithoutEnclosures_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Me.ViewItemsWithoutEnclosures()

    End Sub

    ''' <summary>
    ''' Finds the right-clicked row's item within the feed whose FeedID equals
    ''' _localFeedIDOfInterest, by comparing ItemID with the integer in the row's Tag. An item in
    ''' the OnDiskMarkForDownload state needs confirmation before its file is replaced. Any other
    ''' state queues a download at once. The loops do not stop at the first match, so every matching
    ''' item in that feed is handled.
    ''' </summary>
    Private Sub tsmiGetEnclosure_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiGetEnclosure.Click

        Dim iFeed As Integer
        Dim iItem As Integer

        '***
        '*** Loop through the feeds
        '***
        For iFeed = 0 To Me._caller._allFeeds.Count - 1

            If Me._caller._allFeeds(iFeed).FeedID = _
                Me._localFeedIDOfInterest Then

                For iItem = 0 To Me._caller._allFeeds(iFeed).Items.Length - 1

                    If Me._caller._allFeeds(iFeed).Items(iItem).ItemID = _
                        CInt(Me._rightClickedListViewItem.Tag) Then

                        If Me._caller._allFeeds(iFeed).Items(iItem).EnclosureState = _
                            HFInterfaces.ILocalFeedItem.EnclosureStates.OnDiskMarkForDownload Then

                            'Ask user if they want to delete the enclosure and attempt download again
                            Dim result As DialogResult
                            ' Button2, which is No, is the default, so pressing Enter keeps the
                            ' existing file. Only an explicit Yes deletes it.
                            result = MessageBox.Show("This enclosure is in your library.  Do you want " & _
                                                     "to delete it and download a new copy?", _
                                                     "Confirm Delete", MessageBoxButtons.YesNo, _
                                                     MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

                            ' The file is removed with JustDelete before a new download is queued
                            ' for the same feed and item IDs. If the answer is No, nothing
                            ' happens.
                            If result = DialogResult.Yes Then
                                'Delete the enclosure
                                Me._caller._allFeeds(iFeed).Items(iItem).DeleteEnclosure(HFInterfaces.ILocalFeedItem.DeleteEnclosureActions.JustDelete)

                                'Download the enclosure again
                                Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)

                            End If

                        Else

                            'Download the enclosure
                            Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)

                        End If

                    End If

                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Despite the menu name, rows are picked by Selected, not by check boxes. For each selected
    ''' row, every feed in _allFeeds is searched, not only _localFeedIDOfInterest. Each item whose
    ''' ItemID equals the row's Tag is tested, and a download is queued only when its enclosure
    ''' counts as missing.
    ''' </summary>
    Private Sub tsmiGetCheckedEnclosures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiGetCheckedEnclosures.Click

        Dim iFirstLoop As Integer
        Dim iSecondLoop As Integer

        '***
        '*** Loop through all the items in the feed.  Then loop through the
        '*** _allFeeds until we find a match for iItem.Tag = _allFeeds.HFID.
        '*** If found, then we can download the enclosure if selected
        '***
        For Each iItem As ListViewItem In Me.lvFeedItems.Items

            If iItem.Selected Then
                '*** If it is selected, look for the enclosure and download it

                For iFirstLoop = 0 To Me._caller._allFeeds.Count - 1

                    For iSecondLoop = 0 To Me._caller._allFeeds(iFirstLoop).Items.Length - 1
                        ' Here iItem is the ListViewItem from the outer loop and not an index, and
                        ' its Tag is converted again for each comparison.
                        If Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).ItemID = CInt(iItem.Tag) Then

                            ' Pre-1.2.x only supported download of one enclosure.  iImageIndex of 1 is the
                            ' default for an item whose enclosure is not downloaded.
                            ' What we do to check here is see if there missing any enclosure.  If there
                            ' are just download them all.

                            Dim IsEnclosureMissing As Boolean

                            ' A download is requested when the index is 1, or when the state
                            ' is neither OnDisk nor OnDiskMarkForDownload. Example: an item
                            ' showing another icon but with a missing state is downloaded.
                            If iItem.ImageIndex <> 1 AndAlso
                                (Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.OnDisk OrElse Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.OnDiskMarkForDownload) Then
                                IsEnclosureMissing = False
                            Else
                                IsEnclosureMissing = True
                            End If

                            ' Example: a row with ImageIndex 2 and state OnDisk is skipped. The
                            ' same row with ImageIndex 1 is queued, whatever its state.
                            If IsEnclosureMissing Then
                                Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFirstLoop).FeedID, Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).ItemID)
                            End If
                        End If
                    Next

                Next

            End If

        Next

    End Sub

    Private Sub wbBrowser_DocumentCompleted(sender As System.Object, e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles wbBrowser.DocumentCompleted

        If Not wbBrowser.Url.ToString.StartsWith("file:///") Then
            Me.txtURL.Text = wbBrowser.Url.ToString
            Me.CheckForRSSLink()
        Else
            Me.txtURL.Text = ""
            Me.sbProgressBar.Value = 0
            Me.btnAutoDiscoverRSS.Visible = False
        End If

        If Me.txtURL.Text = "about:blank" Then Me.txtURL.Text = ""

    End Sub

    Private Sub wbBrowser_ProgressChanged(sender As System.Object, e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles wbBrowser.ProgressChanged

        ' Progress is drawn only while this panel is the dock panel's active content, so a page
        ' loading in a tab the user is not viewing leaves its bar alone.
        If Me._caller._dockPanel.ActiveContent Is Me Then
            ' Maximum is set first, so the range check and the assignment below both use the
            ' current page's total. ProgressBar.Value throws for numbers outside its range, so
            ' reports below 0 or above the total are dropped. Example: with a total of 10000, a
            ' report of 2500 is shown and a report of -1 is skipped.
            Me.sbProgressBar.Maximum = CInt(e.MaximumProgress)
            If e.CurrentProgress >= 0 AndAlso e.CurrentProgress <= e.MaximumProgress Then
                Me.sbProgressBar.Value = CInt(e.CurrentProgress)
            End If
        End If

    End Sub

    ''' <summary>
    ''' Copies the browser's status text into the panel's status label each time the text changes.
    ''' </summary>
    Private Sub wbBrowser_StatusTextChanged(sender As Object, e As System.EventArgs) Handles wbBrowser.StatusTextChanged

        Me.sbStatusLabel.Text = wbBrowser.StatusText

    End Sub

    ''' <summary>
    ''' A click on the button body opens the same drop-down as its arrow, so a single click shows
    ''' the list.
    ''' </summary>
    Private Sub btnAutoDiscoverRSS_ButtonClick(sender As System.Object, e As System.EventArgs) Handles btnAutoDiscoverRSS.Click

        Me.btnAutoDiscoverRSS.ShowDropDown()

    End Sub

    ''' <summary>
    ''' The clicked entry's Text is passed as the feed address to the feed panel's AddNewFeed.
    ''' </summary>
    Private Sub btnAutoDiscoverRSS_DropDownItemClicked(sender As System.Object, e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles btnAutoDiscoverRSS.DropDownItemClicked

        Me._caller._persistentFeedPanel.AddNewFeed(e.ClickedItem.Text)

    End Sub

    Private Sub tsmiDeleteItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDeleteItem.Click

        Me.DeleteItem()

    End Sub

    Private Sub tsmiDeleteCheckedItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiDeleteCheckedItems.Click

        Me.DeleteSelectedItems()

    End Sub

    ''' <summary>
    ''' The pane to be shown is uncollapsed before the other pane is collapsed, so the two panes are
    ''' never both collapsed at once. ShowWindowPaneOption is told which button chose the layout.
    ''' </summary>
    Private Sub btnShowItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowItems.Click

        Me.scFeedItemsAndBrowser.Panel1Collapsed = False
        Me.scFeedItemsAndBrowser.Panel2Collapsed = True
        Me.ShowWindowPaneOption(btnShowItems)

    End Sub

    ''' <summary>
    ''' Both panes are uncollapsed, so the list and the browser show together.
    ''' </summary>
    Private Sub btnShowBoth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnShowItemsAndBrowser.Click

        Me.scFeedItemsAndBrowser.Panel1Collapsed = False
        Me.scFeedItemsAndBrowser.Panel2Collapsed = False
        Me.ShowWindowPaneOption(btnShowItemsAndBrowser)

    End Sub

    ''' <summary>
    ''' This mirrors btnShowItems_Click: the list is collapsed and only the browser pane stays open.
    ''' </summary>
    Private Sub btnShowBrowser_Click(sender As System.Object, e As System.EventArgs) Handles btnShowBrowser.Click

        Me.scFeedItemsAndBrowser.Panel1Collapsed = True
        Me.scFeedItemsAndBrowser.Panel2Collapsed = False
        Me.ShowWindowPaneOption(btnShowBrowser)

    End Sub

    ''' <summary>
    ''' A double-click acts only on the first selected row. The item is looked up by the ID in
    ''' its Tag, within the feed of interest only, and items flagged Deleted are skipped. Index
    ''' 1 offers a download. OnDiskMarkForDownload opens the local file if it exists. Any state
    ''' other than OnDisk offers a download, and OnDisk items are left untouched.
    ''' </summary>
    Private Sub lvFeedItems_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFeedItems.DoubleClick

        Dim iFeed As Integer
        Dim iItem As Integer
        Dim liCurrent As ListViewItem
        Dim iHFID As Integer

        If lvFeedItems.SelectedItems.Count <> 0 Then

            liCurrent = lvFeedItems.SelectedItems(0)
            ' The Tag is read once as the item ID. Every item of the feed of interest is compared
            ' with it, and the loops keep going after a match.
            iHFID = CInt(liCurrent.Tag)

            '***
            '*** Loop through the feeds
            '***
            For iFeed = 0 To Me._caller._allFeeds.Count - 1

                If Me._caller._allFeeds(iFeed).FeedID = Me._localFeedIDOfInterest Then

                    '***
                    '*** Loop through the feed items
                    '***
                    For iItem = 0 To Me._caller._allFeeds(iFeed).Items.Length - 1

                        If Not Me._caller._allFeeds(iFeed).Items(iItem).Deleted Then

                            If Me._caller._allFeeds(iFeed).Items(iItem).ItemID = iHFID Then

                                '*** See if the item does not have an enclosure.  If not,
                                '*** then download it
                                If liCurrent.ImageIndex = 1 Then

                                    ' The saved setting alwaysDownloadMissingFiles skips the
                                    ' question. Otherwise the dialog offers a check box. Yes
                                    ' downloads. YesAndAlwaysDownload downloads and saves the
                                    ' setting. NoAndAlwaysDownload saves the setting without
                                    ' downloading. Any other result does nothing.
                                    Dim dr As CustomDialog.CustomDialogResults

                                    'Check to see if we always want to download the file when opening it in the library
                                    If My.Settings.alwaysDownloadMissingFiles = True Then
                                        Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                    Else
                                        dr = CustomDialog.Show("The file cannot be opened because it is not in your library.  Would you like to download it now?", _
                                                               "Download the file?", _
                                                               MessageBoxButtons.YesNo, _
                                                               MessageBoxIcon.Question, _
                                                               MessageBoxDefaultButton.Button1, "In the future, always download missing files.")

                                        Select Case dr
                                            Case CustomDialog.CustomDialogResults.Yes
                                                Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                            Case CustomDialog.CustomDialogResults.YesAndAlwaysDownload
                                                Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                                ' The settings are saved right away, so the choice
                                                ' is kept beyond this session.
                                                My.Settings.alwaysDownloadMissingFiles = True
                                                My.Settings.Save()
                                            Case CustomDialog.CustomDialogResults.NoAndAlwaysDownload
                                                My.Settings.alwaysDownloadMissingFiles = True
                                                My.Settings.Save()
                                        End Select

                                    End If

                                Else

                                    ' This branch is reached only when the row's icon index is not
                                    ' 1. From here on the enclosure state, not the icon, decides
                                    ' what happens.
                                    If Me._caller._allFeeds(iFeed).Items(iItem).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.OnDiskMarkForDownload Then
                                        '*** Check to see if file exist
                                        Try
                                            ' The FileInfo lookup and Process.Start are both
                                            ' inside this Try. A bad path, or no program
                                            ' registered for the file type, ends in the message
                                            ' box in the Catch. A path that is valid but points to
                                            ' no file does nothing at all.
                                            Dim fi As New System.IO.FileInfo(Me._caller._allFeeds(iFeed).Items(iItem).EnclosureLocalPath)
                                            If fi.Exists Then

                                                '*** Open the file as it is ready
                                                Process.Start(fi.FullName)

                                                '*** Increment played count in comments
                                                Try
                                                    ' The comment field is used as a play counter. If
                                                    ' the comment is Nothing, or the text after "played"
                                                    ' is not a number, the call throws. The inner Catch
                                                    ' then leaves the comment unchanged and skips the
                                                    ' screen refresh.
                                                    Dim sOriginalComment As String = Me._caller._allFeeds(iFeed).Items(iItem).HFComment
                                                    ' Any comment that does not start with "played", in
                                                    ' any letter case, is overwritten with "Played 1
                                                    ' time". This includes text the user typed.
                                                    If sOriginalComment.ToLower.StartsWith("played") Then

                                                        ' Example: "Played 3 times" lowercases to "played 3
                                                        ' times". Removing "played " and " times" leaves
                                                        ' "3", which becomes 4 and is written back as
                                                        ' "Played 4 times". "Played 1 time" leaves "1" and
                                                        ' becomes "Played 2 times". " times" is stripped
                                                        ' before " time", so the shorter word cannot leave a
                                                        ' stray s behind.
                                                        Dim iPlayedCount As Integer = CInt(sOriginalComment.ToLower.Replace("played ", "").Replace(" times", "").Replace(" time", ""))
                                                        iPlayedCount += 1
                                                        Me._caller._allFeeds(iFeed).Items(iItem).HFComment = "Played " & iPlayedCount.ToString & " times"

                                                    Else

                                                        Me._caller._allFeeds(iFeed).Items(iItem).HFComment = "Played 1 time"

                                                    End If

                                                    '*** Update the screen
                                                    Me.RefreshItemEnclosureState(sender, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                                Catch ex As Exception
                                                    'Just ignore it
                                                End Try

                                            End If

                                        Catch ex As Exception

                                            MessageBox.Show("Cannot find the application associated with" & vbCrLf & "this file type or the file is missing.", "Error opening file...", MessageBoxButtons.OK, MessageBoxIcon.Information)

                                        End Try
                                    Else
                                        ' For states other than OnDisk, this repeats the
                                        ' ImageIndex 1 prompt with the same four outcomes.
                                        If Me._caller._allFeeds(iFeed).Items(iItem).EnclosureState <> HFInterfaces.ILocalFeedItem.EnclosureStates.OnDisk Then

                                            Dim dr As CustomDialog.CustomDialogResults

                                            'Check to see if we always want to download the file when opening it in the library
                                            If My.Settings.alwaysDownloadMissingFiles = True Then
                                                Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                            Else
                                                dr = CustomDialog.Show("The file cannot be opened because it is not in your library.  Would you like to download it now?", _
                                                                       "Download the file?", _
                                                                       MessageBoxButtons.YesNo, _
                                                                       MessageBoxIcon.Question, _
                                                                       MessageBoxDefaultButton.Button1, "In the future, always download missing files.")

                                                Select Case dr
                                                    Case CustomDialog.CustomDialogResults.Yes
                                                        Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                                    Case CustomDialog.CustomDialogResults.YesAndAlwaysDownload
                                                        Me._caller._persistentDownloadMonitorPanel.DownloadEnclosures(System.Threading.Thread.CurrentThread, Me._caller._allFeeds(iFeed).FeedID, Me._caller._allFeeds(iFeed).Items(iItem).ItemID)
                                                        My.Settings.alwaysDownloadMissingFiles = True
                                                        My.Settings.Save()
                                                    Case CustomDialog.CustomDialogResults.NoAndAlwaysDownload
                                                        My.Settings.alwaysDownloadMissingFiles = True
                                                        My.Settings.Save()
                                                End Select

                                            End If

                                        End If
                                    End If

                                End If

                            End If

                        End If

                    Next

                End If

            Next

        End If

    End Sub

    ''' <summary>
    ''' Each view button applies a filter and then passes itself to ShowItemViewOption. News shows
    ''' items without enclosures, the middle button shows all items, and Enclosures shows only items
    ''' that have them.
    ''' </summary>
    Private Sub btnShowNews_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowNews.Click

        Me.ViewItemsWithoutEnclosures()
        Me.ShowItemViewOption(btnShowNews)

    End Sub

    Private Sub btnShowNewsAndEnclosures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowNewsAndEnclosures.Click

        Me.ViewAllItems()
        Me.ShowItemViewOption(btnShowNewsAndEnclosures)

    End Sub

    Private Sub btnShowEnclosures_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnShowEnclosures.Click

        Me.ViewItemsWithEnclosures()
        Me.ShowItemViewOption(btnShowEnclosures)

    End Sub

    ''' <summary>
    ''' The button's own text holds the toggle state. Exactly "Hide Read Items" relabels the button
    ''' and calls ViewUnreadItems(True). Any other text, such as "Show Read Items", relabels it back
    ''' and calls ViewUnreadItems(False).
    ''' </summary>
    Private Sub btnHideReadItems_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnHideReadItems.Click

        Dim sHideReadItems As String = btnHideReadItems.Text

        Select Case sHideReadItems

            Case "Hide Read Items"

                '*** Change the button text
                btnHideReadItems.Text = "Show Read Items"

                '*** Apply the change
                Me.ViewUnreadItems(True)

            Case Else

                '*** Change the button text
                btnHideReadItems.Text = "Hide Read Items"

                '*** Apply the change
                Me.ViewUnreadItems(False)

        End Select

    End Sub

    ''' <summary>
    ''' Handles the Delete key when at least one row is selected. Several rows go to
    ''' DeleteSelectedItems. A single row is handled here: its ItemID is searched for in every feed,
    ''' and items already flagged Deleted are skipped, so only a live item can be acted on.
    ''' </summary>
    Private Sub lvFeedItems_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles lvFeedItems.KeyDown

        ' After either path the alternating row colours are reapplied, because removing a row
        ' shifts the rows after it. Example: removing row 2 of 5 moves rows 3 to 5 up one place
        ' and swaps their shading.
        If e.KeyCode = Keys.Delete AndAlso Me.lvFeedItems.SelectedItems.Count <> 0 Then

            '*** Delete key pressed 
            If Me.lvFeedItems.SelectedItems.Count > 1 Then
                Me.DeleteSelectedItems()
            Else

                Dim dr As DialogResult
                Dim liCurrent As ListViewItem
                Dim iFirstLoop As Integer
                Dim iSecondLoop As Integer
                Dim iHFID As Integer

                liCurrent = Me.lvFeedItems.SelectedItems(0)
                iHFID = CInt(liCurrent.Tag)

                '***
                '*** Loop through the feeds
                '***
                For iFirstLoop = 0 To Me._caller._allFeeds.Count - 1

                    '***
                    '*** Loop through the feed items
                    '***
                    For iSecondLoop = 0 To Me._caller._allFeeds(iFirstLoop).Items.Length - 1
                        If Not Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).Deleted Then
                            If Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).ItemID = iHFID Then

                                ' For an item in the OnDiskMarkForDownload state, the user is
                                ' asked whether to keep the file. Yes calls Delete(True) and No
                                ' calls Delete(False), and both then remove the row. Cancel, or
                                ' closing the box, leaves through Exit Sub, so nothing changes and
                                ' the colours are not redrawn.
                                If Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).EnclosureState = HFInterfaces.ILocalFeedItem.EnclosureStates.OnDiskMarkForDownload Then

                                    dr = MessageBox.Show("Do you want to keep the enclosure file?", _
                                                    "Keep Enclosures?", _
                                                    MessageBoxButtons.YesNoCancel, _
                                                    MessageBoxIcon.Question, _
                                                    MessageBoxDefaultButton.Button1)
                                    Select Case dr
                                        Case Windows.Forms.DialogResult.Yes

                                            '*** Delete the Enclosure
                                            Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).Delete(True)

                                            '*** As the Item is now to be considered deleted, remove it from the Items list
                                            Me.lvFeedItems.Items.Remove(liCurrent)

                                        Case Windows.Forms.DialogResult.No

                                            '*** Remove enclosure reference in feeds.xml
                                            Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).Delete(False)

                                            '*** As the Item is now to be considered deleted, remove it from the Items list
                                            Me.lvFeedItems.Items.Remove(liCurrent)

                                        Case Else

                                            Exit Sub

                                    End Select

                                Else

                                    ' Items in any other state are deleted with True and removed
                                    ' without a prompt.
                                    Me._caller._allFeeds(iFirstLoop).Items(iSecondLoop).Delete(True)

                                    '*** As the Item is now to be considered deleted, remove it from the Items list
                                    Me.lvFeedItems.Items.Remove(liCurrent)

                                End If

                            End If
                        End If
                    Next

                Next

            End If

            '*** Apply alternate backgrounds to the items in the feed
            AlternateListViewItemBackground(Me.lvFeedItems)

        End If

    End Sub

    Private Sub cmTab_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmTab_Close.Click
        Me.Close()
    End Sub

    Private Sub tsbNavBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavBack.Click

        Me.wbBrowser.GoBack()

    End Sub

    Private Sub tsbNavForward_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavForward.Click

        Me.wbBrowser.GoForward()

    End Sub

    Private Sub tsbNavStop_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavStop.Click

        Me.wbBrowser.Stop()

    End Sub

    Private Sub tsbNavReload_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavReload.Click

        Me.wbBrowser.Refresh()

    End Sub

    ''' <summary>
    ''' With the MicrosoftDefault option, GoHome opens the system browser's home page. Any other
    ''' option navigates to the CustomHomePage string from the application settings.
    ''' </summary>
    Private Sub tsbNavHome_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavHome.Click

        If Me._caller._appSettings.BrowserHomePageOption = HFInterfaces.IApplicationSettings.BrowserHomepageOptions.MicrosoftDefault Then

            Me.wbBrowser.GoHome()

        Else

            Me.wbBrowser.Navigate(Me._caller._appSettings.CustomHomePage)

        End If

    End Sub

    Private Sub tsbNavGo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbNavGo.Click


        ' The address box text is passed exactly as typed. Pressing Enter in txtURL does the same.
        Me.wbBrowser.Navigate(Me.txtURL.Text)

    End Sub

    ''' <summary>
    ''' This uses the address box. DocumentCompleted fills the box for web pages and clears it for
    ''' local pages and about:blank, so on those pages the address passed is empty unless the user
    ''' typed one.
    ''' </summary>
    Private Sub tsbCurrentPageAsFeed_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsbCurrentPageAsFeed.Click

        Me._caller._persistentFeedPanel.AddNewFeed(Me.txtURL.Text)

    End Sub

    Private Sub txtURL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtURL.KeyDown

        ' Key value 13 is Enter. Only Enter is handled here; other keys edit the box as usual.
        If e.KeyValue = 13 Then

            Me.wbBrowser.Navigate(Me.txtURL.Text)

            e.Handled = True
        End If

    End Sub

    ''' <summary>
    ''' Passing this panel to CloseAllTabs spares this tab. The overload with no arguments, used
    ''' below, closes every tab.
    ''' </summary>
    Private Sub cmTab_CloseAllButThis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTab_CloseAllButThis.Click

        Me._caller.CloseAllTabs(Me)

    End Sub

    Private Sub cmTab_CloseAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmTab_CloseAll.Click

        Me._caller.CloseAllTabs()

    End Sub

    ''' <summary>
    ''' The loop finds the resized column by Index, and its lowercased title picks which width field
    ''' to update. The title strings must equal the column captions in lower case, spelling
    ''' included, or the width is not kept; unlisted titles leave every field unchanged. Example:
    ''' dragging Title to 250 pixels sets _colTitleWidth to 250. SaveColumnWidths runs after every
    ''' width change, whether or not a title matched.
    ''' </summary>
    Private Sub lvFeedItems_ColumnWidthChanged(sender As Object, e As System.Windows.Forms.ColumnWidthChangedEventArgs) Handles lvFeedItems.ColumnWidthChanged
        For Each clmn As ColumnHeader In Me.lvFeedItems.Columns
            If clmn.Index = e.ColumnIndex Then

                Select Case lvFeedItems.Columns(e.ColumnIndex).Text.ToLower
                    Case "publication date"
                        Me._colPubDateWidth = clmn.Width
                    Case "title"
                        Me._colTitleWidth = clmn.Width
                    Case "file size"
                        Me._colFileSizeWidth = clmn.Width
                    Case "date aquired"
                        Me._colDateAquiredWidth = clmn.Width
                    Case "comment"
                        Me._colCommentWidth = clmn.Width
                    Case "feed name"
                        Me._colFeedNameWidth = clmn.Width
                    Case "author"
                        Me._colAuthorWidth = clmn.Width
                    Case "categories"
                        Me._colCategoriesWidth = clmn.Width
                End Select

            End If
        Next
        Me.SaveColumnWidths()
    End Sub

    ''' <summary>
    ''' Opens the folder of the feed of interest, taken from its LocalDirectory and not from a
    ''' per-item path, so the right-clicked row plays no part. Process.Start on a directory path
    ''' opens it in the shell's file browser. A missing folder gets an information box instead.
    ''' </summary>
    Private Sub tsmiOpenContainingFolder_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiOpenContainingFolder.Click

        Dim i As Integer
        Dim diTmp As DirectoryInfo

        '***
        '*** Loop through the feeds
        '***
        For i = 0 To Me._caller._allFeeds.Count - 1

            If Me._caller._allFeeds(i).FeedID = _
                Me._localFeedIDOfInterest Then

                diTmp = New DirectoryInfo(Me._caller._allFeeds(i).LocalDirectory)

                If diTmp.Exists Then

                    '*** Open the containing folder
                    Process.Start(diTmp.FullName)

                Else

                    MessageBox.Show("The containing directory for this item does not exist.", _
                                    "Directory Error", MessageBoxButtons.OK, MessageBoxIcon.Information)

                End If

            End If
        Next

    End Sub

    ''' <summary>
    ''' Taking focus when the pointer enters lets keyboard input, such as the Delete key handled
    ''' above, reach the list without a click first.
    ''' </summary>
    Private Sub lvFeedItems_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles lvFeedItems.MouseEnter
        Me.lvFeedItems.Focus()
    End Sub

    ''' <summary>
    ''' The menu item's Checked value at this point is copied to showColPubdate and saved at once.
    ''' Feed views are rebuilt through RefreshDisplayedItems. When _searchResults holds results,
    ''' they are redrawn with ShowSearchResults instead, so the search list stays on screen.
    ''' </summary>
    Private Sub tsmiColPubDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColPubDate.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColPubdate = Me.tsmiColPubDate.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same pattern as the publication date toggle, stored in showColFileSize.
    ''' </summary>
    Private Sub tsmiColFileSize_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColFileSize.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColFileSize = Me.tsmiColFileSize.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same pattern, stored in showColDateAquired.
    ''' </summary>
    Private Sub tsmiColDateAquired_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColDateAquired.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColDateAquired = Me.tsmiColDateAquired.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' The Comments menu item is stored in the setting showColHFComments.
    ''' </summary>
    Private Sub tsmiColComments_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColComments.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColHFComments = Me.tsmiColComments.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' The Feed Name menu item is stored in the setting showColFeedTitle.
    ''' </summary>
    Private Sub tsmiColFeedName_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColFeedName.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColFeedTitle = Me.tsmiColFeedName.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same pattern, stored in showColAuthor.
    ''' </summary>
    Private Sub tsmiColAuthor_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColAuthor.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColAuthor = Me.tsmiColAuthor.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    ''' <summary>
    ''' This follows the same pattern, stored in showColCategories.
    ''' </summary>
    Private Sub tsmiColCategories_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiColCategories.Click

        '***
        '*** Toggle column visible state
        '***
        My.Settings.showColCategories = Me.tsmiColCategories.Checked
        My.Settings.Save()
        If Me._searchResults Is Nothing Then
            Me.RefreshDisplayedItems(System.Threading.Thread.CurrentThread, False)
        Else
            'Call the sub to show the search results since they should be retained even with things such as
            'column toggling, etc
            Me.ShowSearchResults(Me._searchResults)
        End If

    End Sub

    Private Sub lblWarnEmptyView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWarnEmptyView.Click
    End Sub

#End Region

End Class
