Imports HappyFishDataSource.dsHappyFishTableAdapters
Imports HFInterfaces

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Fields"
    'UI

    'Code and Data

#End Region

#Region "Feed Check Methods"
    Public Sub CheckAllFeeds()
        Dim feedIDs(-1) As Integer
        Dim feedList As New List(Of Integer)

        For Each _feed As LocalFeed In _allFeeds
            feedList.Add(_feed.FeedID)
        Next
        feedIDs = feedList.ToArray

        ' With no subscribed feeds nothing is started and no message is shown.
        If feedIDs.Length > 0 Then
            ' A check started here is not manual, so the result window only appears when new items
            ' were found.
            Dim feedCheckArgs As New FeedCheckArguments(feedIDs, False)
            ManageFeedCheck(feedCheckArgs)
        End If
    End Sub

    Public Sub RefreshFeed(ByVal lfID As Integer)
        ' This runs synchronously on the calling thread. It shares the in-progress flag with feed
        ' checks and refuses to run while one is active.
        If Not _feedCheckOrSubscriptionInProgress Then
            'this is probably overkill, bu all we are doing here is updating values that are
            'currently on the database against values that exist in the feeed itself.  
            '1) Download the feed again.
            '2) Compare the values that are currently stored in the HF database against the
            'values already in the feed.
            '3) Update accordingly
            Dim updateTable As Feed.UpdateTableFromFeedDelegate

            For Each _feed As LocalFeed In _allFeeds
                If _feed.FeedID = lfID Then
                    updateTable = AddressOf DelegateUpdateTable

                    Dim f As New Feed(Me, updateTable, _feed.FeedURL, True, _proxyUserName, _proxyPassword)
                    If f.FeedLoadSucceeded Then
                        ' The flag is held only while stored items are compared. It is cleared
                        ' before the downloads are queued.
                        _feedCheckOrSubscriptionInProgress = True
                        Me.WriteToStatusBar(Threading.Thread.CurrentThread, "Refreshing " & _feed.Title & "...")
                        For Each _item As FeedItem In f.FeedItems
                            For Each _lfi As LocalFeedItem In _feed.Items
                                ' Only items already stored are matched, by GUID, and updated.
                                ' Feed items with no stored counterpart are not added here.
                                If _item.GUID = _lfi.GUID Then
                                    'if the item is in the feed that is to be updated...
                                    Dim updateRefreshedItem As LocalFeedItem = _lfi

                                    If updateRefreshedItem.Title <> _item.Title Then
                                        updateRefreshedItem.Title = _item.Title
                                    End If

                                    If updateRefreshedItem.Link <> _item.Link Then
                                        updateRefreshedItem.Link = _item.Link
                                    End If

                                    If updateRefreshedItem.Description <> _item.Description Then
                                        updateRefreshedItem.Description = _item.Description
                                    End If

                                    If updateRefreshedItem.Author <> _item.Author Then
                                        updateRefreshedItem.Author = _item.Author
                                    End If

                                    If updateRefreshedItem.Comments <> _item.Comments Then
                                        updateRefreshedItem.Comments = _item.Comments
                                    End If

                                    If updateRefreshedItem.GUIDisPermalink <> _item.GUIDisPermalink Then
                                        updateRefreshedItem.GUIDisPermalink = _item.GUIDisPermalink
                                    End If

                                    ' Compared against the FriendlyDate form, so a stored date
                                    ' converted the same way is not treated as changed.
                                    If updateRefreshedItem.PubDate <> f.FriendlyDate(_item.PubDate) Then
                                        updateRefreshedItem.PubDate = f.FriendlyDate(_item.PubDate)
                                    End If

                                    If updateRefreshedItem.Source <> _item.SourceText Then
                                        updateRefreshedItem.Source = _item.SourceText
                                    End If

                                    If updateRefreshedItem.SourceURL <> _item.SourceURL Then
                                        updateRefreshedItem.SourceURL = _item.SourceURL
                                    End If

                                    If updateRefreshedItem.EnclosureURL <> _item.EnclosureURL Then
                                        updateRefreshedItem.EnclosureURL = _item.EnclosureURL
                                        If Not _feed.SkipDownload Then
                                            updateRefreshedItem.EnclosureState = ILocalFeedItem.EnclosureStates.NEED_TO_DOWNLOAD
                                        End If
                                    End If

                                    If updateRefreshedItem.EnclosureLength <> _item.EnclosureLength Then
                                        updateRefreshedItem.EnclosureLength = _item.EnclosureLength
                                    End If

                                    If updateRefreshedItem.EnclosureFileType <> _item.EnclosureType Then
                                        updateRefreshedItem.EnclosureFileType = _item.EnclosureType
                                    End If

                                End If
                            Next
                        Next
                        _feedCheckOrSubscriptionInProgress = False

                        'Download new enclosures
                        Me.DownloadAllNewlyAvailableEnclosuresFromFeed(Threading.Thread.CurrentThread, lfID)
                    Else
                        MessageBox.Show("It appears that """ & _feed.FeedURL & """ is currently unavailable." & _
                                Chr(13) & Chr(10) & Chr(13) & Chr(10) & "Please try again later.", "Feed unreachable...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                End If
            Next
            ' The status reset and the completion box are shown even when the feed failed to load
            ' or no feed had this ID.
            Me.WriteToStatusBar(Threading.Thread.CurrentThread, "Ready")
            MsgBox("Feed refresh complete")
        Else
            MessageBox.Show("Please try your request again once the current feed check is complete.", "Feed Check In Progress", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CheckFeed(ByVal FeedCheckArgs As FeedCheckArguments)
        'raise an error if this is a manual check and there are no feeds to check
        _isManualFeedCheck = FeedCheckArgs.IsManualCheck
        ' Kept so that CancelFeedCheck can abort this worker thread.
        _feedCheckThread = Threading.Thread.CurrentThread
        If FeedCheckArgs.FeedsIDsToCheck.Length <> 0 Then
            For Each feedID As Integer In FeedCheckArgs.FeedsIDsToCheck
                'exit this routine if we are immediatelly canceling
                If _feedCheckCancelRequsted Then Exit For

                'Start the feed check
                For i As Integer = 0 To (_allFeeds.Count - 1)
                    ' IDs with no matching feed in _allFeeds are passed over without any message.
                    If _allFeeds(i).FeedID = feedID Then
                        WriteToStatusBar(Threading.Thread.CurrentThread, "Checking """ & _allFeeds(i).Title & """ for new items...")

                        Dim skipDownload As Boolean
                        ' Archiver mode never downloads, whatever the feed's own SkipDownload
                        ' setting is.
                        If _appSettings.OperatingMode = IApplicationSettings.OperatingModes.ARCHIVER Then
                            skipDownload = True
                        Else
                            skipDownload = _allFeeds(i).SkipDownload
                        End If

                        Dim f As New Feed(Me, AddressOf DelegateUpdateTable, _allFeeds(i).FeedURL, FeedCheckArgs.IsManualCheck, _proxyUserName, _proxyPassword)
                        If f.FeedLoadSucceeded Then
                            _withinNoCancelFeedCheckWindow = True
                            'Parse it
                            Dim _newItemIDsForFeed As List(Of Integer) = f.CheckFeed( _
                            _allFeeds(i).FeedID, _
                            _dsHF.items, _
                            skipDownload, _
                            False, _
                            _dsHF, _
                            _dsConfig.taFeeds, _
                            _dsConfig.taFeedCats, _
                            _dsConfig.taItems, _
                            _dsConfig.taItemCats, _
                            _dsConfig.taItemSyncs _
                     )
                            'update the LocalFeed object
                            _allFeeds(i).Refresh()

                            'update the feed list
                            _persistentFeedPanel.RefreshNodeTitle(feedID, Threading.Thread.CurrentThread)

                            'prune feed history
                            If _allFeeds(i).AutoDeleteType <> IApplicationSettings.AutoDeleteTypes.NO_AUTODELETE Then
                                PruneFeedHistory(_allFeeds(i).FeedID)
                            End If

                            'add these to the list of new items
                            For Each item As Integer In _newItemIDsForFeed
                                ' Collected for the whole check and read by FinishFeedCheck and
                                ' the result dialog.
                                _newItemIDs.Add(item)
                            Next
                            _withinNoCancelFeedCheckWindow = False
                        Else
                            WriteToStatusBar(Threading.Thread.CurrentThread, "Failed to load """ & _allFeeds(i).Title & """.  Feed currently unavailable.")
                        End If
                    End If
                Next
            Next
        Else
            'There are no feeds to check
            If FeedCheckArgs.IsManualCheck Then
                MessageBox.Show("There are no feeds to check.", "Feed check error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Ends the check without the result window: clears the in-progress flag and the cancel label.
                FinishFeedCheck(Threading.Thread.CurrentThread, False)
                Exit Sub
            End If
        End If

        FinishFeedCheck(Threading.Thread.CurrentThread, FeedCheckArgs.IsManualCheck)
    End Sub

    Private Sub PruneFeedHistory(ByVal lfID As Integer)
        Dim itemsToDelete As New List(Of LocalFeedItem)
        Dim iDeleteTS As TimeSpan
        For i As Integer = 0 To (_allFeeds.Count - 1)
            If _allFeeds(i).FeedID = lfID Then
                Select Case _allFeeds(i).AutoDeleteType
                    Case IApplicationSettings.AutoDeleteTypes.DELETE_OLDER_THAN
                        Select Case _allFeeds(i).AutodeleteInterval
                            Case IApplicationSettings.AutoDeleteTimeIntervals.DAY
                                ' The span is one day longer than the setting. For example, WEEK
                                ' with a count of 2 gives 15 days, and MONTH counts 30 days per
                                ' unit.
                                iDeleteTS = New TimeSpan(_allFeeds(i).AutodeleteIntervalCount + 1, 0, 0, 0)
                            Case IApplicationSettings.AutoDeleteTimeIntervals.WEEK
                                iDeleteTS = New TimeSpan((_allFeeds(i).AutodeleteIntervalCount * 7) + 1, 0, 0, 0)
                            Case IApplicationSettings.AutoDeleteTimeIntervals.MONTH
                                iDeleteTS = New TimeSpan((_allFeeds(i).AutodeleteIntervalCount * 30) + 1, 0, 0, 0)
                        End Select
                        For ii As Integer = 0 To (_allFeeds(i).Items.Length - 1)
                            If _allFeeds(i).Items(ii).Deleted = False Then
                                ' Only items whose publication date is strictly older than the
                                ' span are removed. Items already marked deleted are skipped.
                                If Now.Subtract(_allFeeds(i).Items(ii).PubDate) > iDeleteTS Then
                                    itemsToDelete.Add(_allFeeds(i).Items(ii))
                                End If
                            End If
                        Next
                        ' Pruning never asks the user. The feed's RetainEnclosures setting decides
                        ' what happens to the downloaded files.
                        If itemsToDelete.Count > 0 Then DeleteFeedItems(itemsToDelete, False, _allFeeds(i).RetainEnclosures)
                        ' LastPruned is updated even when nothing was deleted.
                        _allFeeds(i).LastPruned = Now()
                    Case IApplicationSettings.AutoDeleteTypes.HISTORY_SIZE
                        'Keep the following number of items
                        Dim hfiItems() As HappyFishDataSource.dsHappyFish.itemsRow = CType(_dsHF.items.Select("feedID = '" & lfID & "' AND deleted = '0'", "itemID DESC"), HappyFishDataSource.dsHappyFish.itemsRow())
                        If _allFeeds(i).KeepCount < hfiItems.Length Then
                            Dim itemCounter As Integer = 0
                            For Each hfi As HappyFishDataSource.dsHappyFish.itemsRow In hfiItems
                                itemCounter += 1
                                If itemCounter > _allFeeds(i).KeepCount Then
                                    For ii As Integer = 0 To (_allFeeds(i).Items.Length - 1)
                                        If _allFeeds(i).Items(ii).ItemID = hfi.itemid Then
                                            itemsToDelete.Add(_allFeeds(i).Items(ii))
                                        End If
                                    Next
                                End If
                            Next
                            If itemsToDelete.Count > 0 Then DeleteFeedItems(itemsToDelete, False, _allFeeds(i).RetainEnclosures)
                        End If
                        _allFeeds(i).LastPruned = Now()
                    Case IApplicationSettings.AutoDeleteTypes.NO_AUTODELETE
                End Select
            End If
        Next
    End Sub

    Private Sub DeleteFeedItems(ByVal LocalFeedItemsToDelete As List(Of LocalFeedItem), ByVal ChallengeEnclosureDeletion As Boolean, Optional ByVal RetainEnclosures As Boolean = True)
        Dim confirmMessage As String
        ' The wording depends only on how many items were passed, not on how many of them have
        ' downloaded files.
        If LocalFeedItemsToDelete.Count = 1 Then
            confirmMessage = "Move enclosure file to the Recycle Bin? " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "(Choose ""No"" to keep the file in the download directory.)"
        Else
            confirmMessage = "Move enclosure files to the Recycle Bin? " & Chr(13) & Chr(10) & Chr(13) & Chr(10) & "(Choose ""No"" to keep the files in the download directory.)"
        End If
        For Each item As LocalFeedItem In LocalFeedItemsToDelete
            ' At most one prompt is shown. Yes or No clears the challenge flag, so the answer
            ' applies to every later item in the list.
            If item.EnclosureState = ILocalFeedItem.EnclosureStates.DOWNLOADED AndAlso ChallengeEnclosureDeletion Then
                Dim messageBoxResult As DialogResult = MessageBox.Show(confirmMessage, _
                        "Move enclosure to Recycle Bin?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                Select Case messageBoxResult
                    Case DialogResult.Yes
                        'move it to the Recycle Bin
                        RetainEnclosures = False
                        ChallengeEnclosureDeletion = False
                    Case DialogResult.No
                        ChallengeEnclosureDeletion = False
                    Case DialogResult.Cancel
                        ' Cancel stops before this item is deleted. Items earlier in the list stay
                        ' deleted.
                        Exit Sub
                End Select
            End If
            item.Delete(RetainEnclosures)
        Next
    End Sub

    Public Sub ManageFeedCheck(ByVal fcArgs As FeedCheckArguments)
        If Not _feedCheckOrSubscriptionInProgress Then
            ' New item IDs build up across every feed in one check. Clearing them here makes the
            ' result dialog list only this check's items.
            _newItemIDs.Clear()

            'show the cancel feed check button in the taskbar
            lblCancelFeedCheck.Visible = True

            WriteToStatusBar(Threading.Thread.CurrentThread, "Beginning feed check...")

            '2) Create a list of feeds to check that contains only those feed to be checked at this time.
            '   Are there any that don't conform to this requirement?  What if the users makes two requests for the same feeds
            _feedCheckOrSubscriptionInProgress = True
            Dim ths As New CheckFeedDelegate(AddressOf CheckFeed)
            ' CheckFeed runs asynchronously on another thread. This method returns at once, and
            ' the worker finishes through FinishFeedCheck; when CheckFeed throws, the callback
            ' does. A canceled check has already finished in CancelFeedCheck.
            ths.BeginInvoke(fcArgs, Sub(ar)
                                        Try
                                            ths.EndInvoke(ar)
                                        Catch ex As Exception When Not TypeOf ex Is Threading.ThreadAbortException
                                            Console.WriteLine(ex.ToString)
                                            FinishFeedCheck(Threading.Thread.CurrentThread, fcArgs.IsManualCheck)
                                        End Try
                                    End Sub, Nothing)
        Else
            'Pop-up window warning the user than a Feed Check is in progress and that they
            'need to wait for it to finish before trying again.
            MessageBox.Show("Please try your request again once the current feed check is complete.", "Feed Check In Progress", MessageBoxButtons.OK, MessageBoxIcon.Information)
        End If
    End Sub

    Private Sub CancelFeedCheck()
        ' Inside the window the worker is part-way through writing parsed items to the tables, so
        ' it is only flagged. CheckFeed reads the flag at the start of each feed, so the current
        ' feed always finishes before the check stops.
        If _withinNoCancelFeedCheckWindow Then
            'Set a flag so that the thread can end at a later point determined by the thread.
            _feedCheckCancelRequsted = True
            WriteToStatusBar(Threading.Thread.CurrentThread, "Canceling feed check...")
        Else
            'Kill the thread
            _feedCheckThread.Abort()
            _feedCheckCancelRequsted = False
            WriteToStatusBar(Threading.Thread.CurrentThread, "Feed Check Canceled")
            FinishFeedCheck(Threading.Thread.CurrentThread, _isManualFeedCheck)
        End If
    End Sub

    Private Sub FinishFeedCheck(ByVal sender As Object, ByVal isManualFeedCheck As Boolean)
        'update the feed graphics
        'update the feed item list
        If Not Me.InvokeRequired Then
            'Hide the cancel feed check button.
            lblCancelFeedCheck.Visible = False
            _feedCheckCancelRequsted = False

            'set the Feed Check flag to be off
            _feedCheckOrSubscriptionInProgress = False

            FillAllFeedsList()
            _persistentFeedItemsPanel.RefreshDisplayedItems(Threading.Thread.CurrentThread, False)
            _persistentFeedPanel.LoadFeeds(Threading.Thread.CurrentThread, False)
            WriteToStatusBar(Threading.Thread.CurrentThread, "Feed Check Complete")

            _newFeedItemsFound = (_newItemIDs.Count > 0)
            If isManualFeedCheck Or _newFeedItemsFound Then
                If Not _appSettings.SuppressFeedCheckResultNotification Then
                    ShowFeedCheckNotificationWindow()
                End If
            End If

            ' This runs after every check, so items still marked NEED_TO_DOWNLOAD from earlier
            ' checks are queued as well.
            DownloadAllNewlyAvailableEnclosures(Threading.Thread.CurrentThread)
        Else
            Dim d As New FinishFeedCheckDelegate(AddressOf FinishFeedCheck)
            Me.Invoke(d, New Object() {sender, isManualFeedCheck})
        End If
    End Sub

    Private Sub ShowFeedCheckNotificationWindow()
        ' Only one result window is kept open. An earlier one is closed before the new one is
        ' shown.
        If Not _feedCheckResultDialogWindow Is Nothing Then
            _feedCheckResultDialogWindow.Close()
        End If

        _feedCheckResultDialogWindow = New FeedCheckResultDialog(Me, _newItemIDs)
        _feedCheckResultDialogWindow.Show()
        Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' The window sits 352 pixels from the right edge of the primary working area, with its top
        ' at the bottom edge. For example, a working area 1920 pixels wide gives x = 1568.
        _feedCheckResultDialogWindow.SetDesktopLocation(wa.Width - 352, wa.Height)
    End Sub

    Public Sub FeedCheckResultsDismissed()
        If Not InvokeRequired Then
            _newFeedItemsFound = False
            ' Clearing the reference keeps the next notification from trying to close a window the
            ' user already dismissed.
            _feedCheckResultDialogWindow = Nothing
        Else
            Dim d As New FeedCheckResultsDismissedDelegate(AddressOf FeedCheckResultsDismissed)
            Invoke(d)
        End If
    End Sub
#End Region

    Public Sub ShowNewItemFromFeedCheckResultsDialog(ByVal lfiTitle As String)
        'Bring the program in focus.
        If Not InvokeRequired Then
            If WindowState = FormWindowState.Minimized Then
                ' The border and taskbar entry are restored before leaving the minimized state.
                Me.FormBorderStyle = FormBorderStyle.Sizable
                ShowInTaskbar = True
                WindowState = FormWindowState.Normal
            End If

            _persistentFeedPanel.ShowSpecificItem(lfiTitle)
        Else
            Dim d As New ShowNewItemFromFeedCheckResultsDialogDelegate(AddressOf ShowNewItemFromFeedCheckResultsDialog)
            Invoke(d, New Object() {lfiTitle})
        End If
    End Sub

    Public Sub DownloadAllNewlyAvailableEnclosures(ByVal sender As Object)
        If Not Me.InvokeRequired Then
            For Each f As LocalFeed In _allFeeds
                For Each lfi As LocalFeedItem In f.Items
                    ' Deleted items are skipped even when marked for download.
                    If Not lfi.Deleted AndAlso lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NEED_TO_DOWNLOAD Then
                        _persistentDownloadMonitorPanel.DownloadEnclosures(Threading.Thread.CurrentThread, f.FeedID, lfi.ItemID)
                    End If
                Next
            Next
        Else
            Dim d As New DownloadAllNewlyAvailableEnclosuresDelegate(AddressOf DownloadAllNewlyAvailableEnclosures)
            Invoke(d, New Object() {sender})
        End If
    End Sub

    Public Sub DownloadAllNewlyAvailableEnclosuresFromFeed(ByVal sender As Object, ByVal lfID As Integer)
        If Not Me.InvokeRequired Then
            For i As Integer = 0 To (_allFeeds.Count - 1)
                If _allFeeds(i).FeedID = lfID Then
                    For Each lfi As LocalFeedItem In _allFeeds(i).Items
                        If Not lfi.Deleted AndAlso lfi.EnclosureState = ILocalFeedItem.EnclosureStates.NEED_TO_DOWNLOAD Then
                            _persistentDownloadMonitorPanel.DownloadEnclosures(Threading.Thread.CurrentThread, _allFeeds(i).FeedID, lfi.ItemID)
                        End If
                    Next
                End If
            Next
        Else
            Dim d As New DownloadAllNewlyAvailableEnclosuresFromFeedDelegate(AddressOf DownloadAllNewlyAvailableEnclosuresFromFeed)
            Invoke(d, New Object() {sender, lfID})
        End If
    End Sub

#Region "Enclosure Manipulation"
    Public Function RelocateEnclosures(ByVal LocalFeedToMoveID As Integer, ByVal verifiedNewDirectory As IO.DirectoryInfo) As Boolean
        'The user will need to do this before any downloads can take place or until all downloads are completed
        If Not _feedCheckOrSubscriptionInProgress Then
            For Each feed As LocalFeed In _allFeeds
                ' If no feed has this ID, the loop ends and the function returns False, the
                ' default for Boolean.
                If feed.FeedID = LocalFeedToMoveID Then
                    Dim originalDirectory As IO.DirectoryInfo, oldDirectoryInfo, newDirectoryInfo As IO.DirectoryInfo
                    Dim enclosureFileInfo As IO.FileInfo
                    Try
                        'Create FileInfo objects for the current directory and each enclosure
                        originalDirectory = New IO.DirectoryInfo(feed.LocalDirectory)

                        'move each enclosure to the new folder and change the LocalPath property.
                        For Each lfi As LocalFeedItem In feed.Items
                            If Not lfi.EnclosureLocalPath = "" Then
                                'move the enclosure to the new directory.
                                enclosureFileInfo = New IO.FileInfo(lfi.EnclosureLocalPath)
                                If enclosureFileInfo.Exists Then
                                    Try
                                        ' Each target path is the new directory plus the
                                        ' enclosure's file name. A name already in that folder
                                        ' makes MoveTo throw, which leads to the copy path.
                                        enclosureFileInfo.MoveTo(verifiedNewDirectory.FullName & "\" & lfi.EnclosureFileName)
                                        'set the new path/filename
                                        lfi.EnclosureLocalPath = verifiedNewDirectory.FullName & "\" & lfi.EnclosureFileName
                                    Catch ex As Exception
                                        'maybe the file is being held by the UI - we will try to let that release it
                                        '--risky to code this way, but we want to limit the side effects of a minor coding defect.
                                        enclosureFileInfo.CopyTo(verifiedNewDirectory.FullName & "\" & lfi.EnclosureFileName, True)
                                        'set the new path/filename
                                        lfi.EnclosureLocalPath = verifiedNewDirectory.FullName & "\" & lfi.EnclosureFileName
                                        'try to delete the old file
                                        Try
                                            enclosureFileInfo.Delete()
                                        Catch ex2 As Exception
                                            'Implications aren't leathal, we just have to move a file manually later. 
                                        End Try
                                    End Try
                                Else
                                    'the original enclosure records that the file is stored in a location that did not physically exist, anyway.
                                    lfi.EnclosureLocalPath = ""
                                End If
                            End If
                        Next

                        'verify that the original directory no longer exists.  If it is empty, then remove use the .Delete method to delete it.
                        'This algorithm is risky in that it opens the program up to the possibility of deleting an empty directory that 
                        'replaced the original storage location directory.  Only write the value if no exceptions are thrown.
                        oldDirectoryInfo = New IO.DirectoryInfo(feed.LocalDirectory)
                        If oldDirectoryInfo.Exists Then
                            'this should almost certainly evaluate to TRUE.
                            If oldDirectoryInfo.GetFiles().Length = 0 AndAlso oldDirectoryInfo.GetDirectories().Length = 0 Then
                                Try
                                    oldDirectoryInfo.Delete()
                                Catch ex As Exception
                                    'don't really care.  We are just seeing if the old directory exists for cleanup purposes only.
                                End Try
                            End If
                        End If
                        Return True
                    Catch ex As Exception
                        'An error has occured.  We need to attempt to move all of the enclosures back
                        'That's the quickest return to normal file organization.
                        oldDirectoryInfo = New IO.DirectoryInfo(feed.LocalDirectory)
                        newDirectoryInfo = New IO.DirectoryInfo(verifiedNewDirectory.FullName)

                        ' The old folder may already have been removed, so it is recreated before
                        ' enclosures are moved back into it.
                        If Not oldDirectoryInfo.Exists Then
                            oldDirectoryInfo.Create()
                        End If
                        For Each lfi As LocalFeedItem In feed.Items
                            If Not lfi.EnclosureLocalPath = "" Then
                                'move the enclosure to the old directory.
                                enclosureFileInfo = New IO.FileInfo(lfi.EnclosureLocalPath)
                                If enclosureFileInfo.Exists Then
                                    Try
                                        enclosureFileInfo.MoveTo(oldDirectoryInfo.FullName & "\" & lfi.EnclosureFileName)
                                    Catch ex2 As Exception
                                        'just gobble the exception - we are getting out of here soon anyway.
                                    End Try
                                    'set the new path/filename
                                    lfi.EnclosureLocalPath = oldDirectoryInfo.FullName & "\" & lfi.EnclosureFileName
                                End If
                            End If
                        Next
                        System.Windows.Forms.MessageBox.Show("An error occured while moving the files.  No changes have been made.  Please make sure" & _
                                Chr(13) & Chr(10) & "none of the files to be moved is in use before trying again.", "Error moving files...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                        'abort the operation and return False
                        Return False
                    End Try
                End If
            Next
        Else
            'Abort the operation and return False
            MsgBox("You cannot move items while a feedcheck or subscription is in progress." & Chr(13) _
                        & Chr(10) & Chr(13) & Chr(10) & "Please try again later.")
            Return False
        End If
    End Function
#End Region


End Class
