''' <summary>
''' Edits the preferences of one feed at a time in a dockable panel, working directly on the main
''' form's shared feed list. A tree lists every feed with five category children; selecting a node
''' sets the current feed ID, reloads the controls from that feed through ShowSettings and shows the
''' matching page of group boxes. Each handler finds the feed by ID in _caller._allFeeds and sets
''' the new value on that entry at once, so there is no separate save step. Most of these handlers
''' skip their writes while _formFillComplete is False, which ShowSettings uses so that values being
''' displayed are not written back.
''' </summary>
Public Class FeedPreferencesPanel
    Inherits WeifenLuo.WinFormsUI.DockContent
    ''' <summary>
    ''' FeedID of the feed whose settings are shown and edited. Every handler finds its target by
    ''' comparing this with each entry of _caller._allFeeds, and selecting a tree node replaces it.
    ''' </summary>
    Dim _lfOfInterestID As Integer
    ''' <summary>
    ''' When True, picking a new folder stores it at once. The downloads-in-progress check and the
    ''' offer to move existing enclosures are both skipped.
    ''' </summary>
    Dim _suppressDirectoryChangeHelp As Boolean = False
    ''' <summary>
    ''' Main form that owns the feed list, the application settings and the other panels this one
    ''' reads or updates.
    ''' </summary>
    Dim _caller As frmMain
    ''' <summary>
    ''' False while ShowSettings copies a feed's values into the controls, so that change events
    ''' raised by that filling store nothing. It also starts False, so the combo box selections made
    ''' in BindComboBoxes during Load are ignored as well.
    ''' </summary>
    Dim _formFillComplete As Boolean = False

    Public Sub New(ByVal caller As frmMain, ByVal lfOfInterestID As Integer, ByVal SuppressDirectoryChangeHelp As Boolean)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        ' Add any initialization after the InitializeComponent() call.
        _caller = caller
        _lfOfInterestID = lfOfInterestID
        _suppressDirectoryChangeHelp = SuppressDirectoryChangeHelp
        ' btnRestoreTitle_Click has no Handles clause, so this line is the only thing connecting
        ' it to the button's click.
        AddHandler btnRestoreTitle.Click, AddressOf btnRestoreTitle_Click
    End Sub

    ''' <summary>
    ''' Order matters here. The combo boxes must hold their enum items before ShowSettings selects
    ''' values in them, and the tree must be built before the loop below searches it.
    ''' </summary>
    Private Sub FeedPreferencesPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim tn As TreeNode

        BindComboBoxes()
        BindFeedList()

        ShowSettings()

        For Each tn In tvFeeds.Nodes
            ' Feed node tags are "p" followed by the FeedID, so removing the first character
            ' yields the ID. For example, a node tagged "p17" expands when the constructor was
            ' given 17. Only top-level nodes are checked, and those are all feed nodes.
            If CDbl(tn.Tag.ToString.Remove(0, 1)) = _lfOfInterestID Then
                tn.Expand()
            End If
        Next

    End Sub

    ''' <summary>
    ''' Adds one top-level node per feed, in list order, each with the same five category children.
    ''' The children's Integer tags 0 to 4 are the page numbers ShowPage takes. Image indices 1 to 5
    ''' pick the category icons, and the feed node itself uses index 0.
    ''' </summary>
    Private Sub BindFeedList()
        Dim tnFeed As TreeNode = Nothing
        Dim tnCategory As TreeNode = Nothing
        Dim i As Integer

        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            tnFeed = New TreeNode(_caller._allFeeds(i).Title)
            ' tvFeeds_AfterSelect tests for the "p" prefix to tell a feed node from a category
            ' node, whose tags are plain integers.
            tnFeed.Tag = "p" & _caller._allFeeds(i).FeedID

            tnCategory = New TreeNode("General")
            tnCategory.Tag = 0
            tnCategory.ImageIndex = 1
            tnCategory.SelectedImageIndex = 1
            tnFeed.Nodes.Add(tnCategory)

            tnCategory = New TreeNode("Feed Check Mode")
            tnCategory.Tag = 1
            tnCategory.ImageIndex = 2
            tnCategory.SelectedImageIndex = 2
            tnFeed.Nodes.Add(tnCategory)

            tnCategory = New TreeNode("Automatic Deletion")
            tnCategory.Tag = 2
            tnCategory.ImageIndex = 3
            tnCategory.SelectedImageIndex = 3
            tnFeed.Nodes.Add(tnCategory)

            tnCategory = New TreeNode("Schedule")
            tnCategory.Tag = 3
            tnCategory.ImageIndex = 4
            tnCategory.SelectedImageIndex = 4
            tnFeed.Nodes.Add(tnCategory)

            tnCategory = New TreeNode("ID3 Tags & File Names")
            tnCategory.Tag = 4
            tnCategory.ImageIndex = 5
            tnCategory.SelectedImageIndex = 5
            tnFeed.Nodes.Add(tnCategory)

            tnFeed.ImageIndex = 0
            tnFeed.SelectedImageIndex = 0

            tvFeeds.Nodes.Add(tnFeed)
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Fills the three combo boxes with enum values rather than strings, so later code can set
    ''' SelectedItem to a feed's enum value and cast SelectedItem back. The weekday list also holds
    ''' CheckIntervalUnits values, because a weekly schedule stores the day itself in the feed's
    ''' CheckIntervalUnit.
    ''' </summary>
    Private Sub BindComboBoxes()
        With cboScheduleIntervalUnit.Items
            .Clear()
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Minutes)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Hours)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Days)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Weeks)
        End With
        ' Setting SelectedIndex raises SelectedIndexChanged. Because _formFillComplete is still
        ' False at this point, only the group enabling in cboIntervalUnit_SelectedIndexChanged
        ' takes effect.
        cboScheduleIntervalUnit.SelectedIndex = 0

        With cboScheduleWeekDay.Items
            .Clear()
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Sun)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Mon)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Tue)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Wed)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Thu)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Fri)
            .Add(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Sat)
        End With
        cboScheduleWeekDay.SelectedIndex = 0

        With cboDeleteTimeInterval.Items
            .Clear()
            .Add(HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals.Days)
            .Add(HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals.Weeks)
            .Add(HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals.Months)
        End With
        cboDeleteTimeInterval.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Copies every setting of the feed whose FeedID matches _lfOfInterestID into the controls.
    ''' Setting Checked, SelectedItem and SelectedIndex here raises the controls' change events.
    ''' Those handlers still switch controls on and off, but their writes to the feed are blocked
    ''' until _formFillComplete is set True at the end.
    ''' </summary>
    Private Sub ShowSettings()
        Dim i As Integer
        Dim lf As HFInterfaces.ILocalFeed
        _formFillComplete = False

        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                lblFeedOfInterest.Text = _caller._allFeeds(i).Title
                lf = _caller._allFeeds(i)
                txtTitle.Text = lf.Title
                txtLocalDirectory.Text = lf.LocalDirectory

                rbDoNotDownload.Checked = lf.SkipDownload
                rbDoDownload.Checked = Not lf.SkipDownload

                ' All auto-delete detail controls start disabled, and the Select below enables
                ' only those belonging to the feed's deletion type.
                nudDeleteIntervalCount.Enabled = False
                cboDeleteTimeInterval.Enabled = False
                nudKeepCount.Enabled = False
                cbxRetainEnclosures.Enabled = False


                Select Case lf.AutoDeleteType
                    Case HFInterfaces.IApplicationSettings.AutoDeleteTypes.Never
                        rbDeleteNever.Checked = True
                    Case HFInterfaces.IApplicationSettings.AutoDeleteTypes.ByTime
                        rbDeleteByTime.Checked = True
                        nudDeleteIntervalCount.Enabled = True
                        cboDeleteTimeInterval.Enabled = True
                        cboDeleteTimeInterval.SelectedItem = lf.AutodeleteInterval
                        nudDeleteIntervalCount.Text = CStr(lf.AutodeleteIntervalCount)

                        cbxRetainEnclosures.Enabled = True
                        cbxRetainEnclosures.Checked = lf.RetainEnclosures
                    Case HFInterfaces.IApplicationSettings.AutoDeleteTypes.ByCount
                        rbDeleteByCount.Checked = True
                        nudKeepCount.Enabled = True
                        nudKeepCount.Text = CStr(lf.KeepCount)

                        cbxRetainEnclosures.Enabled = True
                        cbxRetainEnclosures.Checked = lf.RetainEnclosures
                End Select

                Select Case lf.ScheduleType
                    Case HFInterfaces.IApplicationSettings.ScheduleTypes.UseGlobal
                        rbScheduleGlobal.Checked = True
                        ' Global and off schedules still put Hours in the unit box, so the custom
                        ' controls show a defined unit if the user later switches to Custom.
                        cboScheduleIntervalUnit.SelectedIndex = 1

                    Case HFInterfaces.IApplicationSettings.ScheduleTypes.Custom
                        rbScheduleCustom.Checked = True
                        gbCustomScheduleSettings.Enabled = True
                        ' CheckStartTime is a time of day, and adding it to today's midnight gives
                        ' a DateTime the picker can show. For example, a TimeSpan of 06:30 becomes
                        ' today at 06:30. UpdateCustomSchedule reads back only TimeOfDay, so the
                        ' date part never matters.
                        dtpStartTime.Value = Now.Date.Add(lf.CheckStartTime)
                        nudScheduleIntervalCount.Value = lf.CheckIntervalCount
                        Select Case lf.CheckIntervalUnit
                            Case HFInterfaces.IApplicationSettings.CheckIntervalUnits.Minutes
                                cboScheduleIntervalUnit.SelectedItem = lf.CheckIntervalUnit
                                gbFrequency.Enabled = True
                                gbWeekDays.Enabled = False
                            Case HFInterfaces.IApplicationSettings.CheckIntervalUnits.Hours
                                cboScheduleIntervalUnit.SelectedItem = lf.CheckIntervalUnit
                                gbFrequency.Enabled = True
                                gbWeekDays.Enabled = False
                            Case HFInterfaces.IApplicationSettings.CheckIntervalUnits.Days
                                cboScheduleIntervalUnit.SelectedItem = lf.CheckIntervalUnit
                                gbFrequency.Enabled = True
                                gbWeekDays.Enabled = False
                            ' Any unit other than Minutes, Hours or Days is treated as a weekday.
                            ' The unit box shows Weeks, the stored value is selected in the
                            ' weekday box, and the frequency group is disabled.
                            Case Else
                                cboScheduleIntervalUnit.SelectedItem = HFInterfaces.IApplicationSettings.CheckIntervalUnits.Weeks
                                cboScheduleWeekDay.SelectedItem = lf.CheckIntervalUnit
                                gbFrequency.Enabled = False
                                gbWeekDays.Enabled = True
                        End Select

                    Case HFInterfaces.IApplicationSettings.ScheduleTypes.None
                        rbScheduleOff.Checked = True
                        cboScheduleIntervalUnit.SelectedIndex = 1
                End Select

                cbxChangeGenre.Checked = lf.ChangeGenre
                gbGenreOptions.Enabled = cbxChangeGenre.Checked
                ' "!matchfeedtitle!" is the stored marker for using the feed title as the genre.
                ' It is compared case-insensitively here and written in lower case by the genre
                ' handlers; any other value is taken as custom genre text.
                If lf.Genre.ToLower = "!matchfeedtitle!" Then
                    rbUseFeedForGenre.Checked = True
                    rbUseCustomGenre.Checked = False
                Else
                    rbUseFeedForGenre.Checked = False
                    rbUseCustomGenre.Checked = True
                    txtCustomGenre.Text = lf.Genre
                End If
                cbxRenameFilesToMatchItemTitle.Checked = lf.RenameFilesToMatchItemTitle


                lf = Nothing
            End If
            i += 1
        Loop

        _formFillComplete = True
    End Sub

    ''' <summary>
    ''' Shows one settings page. It first hides every GroupBox placed directly on the panel whose
    ''' name begins with "pgb", then shows the page for the given category. The type test is exact,
    ''' so a control derived from GroupBox would not be hidden.
    ''' </summary>
    Private Sub ShowPage(ByVal pageToShow As Integer)
        Dim myCtl As Control
        Dim pgb As GroupBox
        For Each myCtl In Me.Controls
            If myCtl.GetType Is GetType(GroupBox) Then
                pgb = CType(myCtl, GroupBox)
                If pgb.Name.StartsWith("pgb") Then
                    pgb.Visible = False
                End If
            End If
        Next

        Select Case pageToShow
            Case 1
                pgbFeedCheckMode.Visible = True
            Case 2
                pgbAutoDelete.Visible = True
            Case 3
                pgbSchedule.Visible = True
            Case 4
                pgbID3Tags.Visible = True
            ' Category 0 (General) and any number outside 1 to 4 both fall through to the General
            ' page.
            Case Else
                pgbGeneral.Visible = True
        End Select
    End Sub

    ''' <summary>
    ''' Writes the custom schedule controls into the current feed, marks its schedule type Custom
    ''' whichever schedule radio is checked, and then calls SetNextCheckTime(True) on it. When Weeks
    ''' is chosen, the selected weekday is stored as CheckIntervalUnit and CheckIntervalCount keeps
    ''' its old value. Otherwise the unit and the count from nudScheduleIntervalCount are both
    ''' stored.
    ''' </summary>
    Private Sub UpdateCustomSchedule()
        Dim i As Integer

        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                _caller._allFeeds(i).ScheduleType = HFInterfaces.IApplicationSettings.ScheduleTypes.Custom
                ' Only the time of day is kept, so a picker value of today at 18:45 stores a
                ' TimeSpan of 18:45.
                _caller._allFeeds(i).CheckStartTime = New System.TimeSpan(dtpStartTime.Value.TimeOfDay.Ticks)
                ' SelectedItem is a boxed enum, so Equals compares it with Weeks by value rather
                ' than by reference.
                If Not cboScheduleIntervalUnit.SelectedItem.Equals(HFInterfaces.IApplicationSettings.CheckIntervalUnits.Weeks) Then
                    _caller._allFeeds(i).CheckIntervalUnit = CType(cboScheduleIntervalUnit.SelectedItem, HFInterfaces.IApplicationSettings.CheckIntervalUnits)
                    _caller._allFeeds(i).CheckIntervalCount = CInt(nudScheduleIntervalCount.Value)
                Else
                    _caller._allFeeds(i).CheckIntervalUnit = CType(cboScheduleWeekDay.SelectedItem, HFInterfaces.IApplicationSettings.CheckIntervalUnits)
                End If
                _caller._allFeeds(i).SetNextCheckTime(True)
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Puts back the title the feed itself gives (read from the feed again) in place of one the
    ''' user typed, and saves it as txtTitle_LostFocus does. A feed that does not load gets the
    ''' feed's own message and the title stays.
    ''' </summary>
    Private Sub btnRestoreTitle_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim i As Integer
        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                ' The wait cursor is shown only while the Feed object is built from the stored
                ' feed URL and the main form's proxy user name and password.
                Cursor.Current = Cursors.WaitCursor
                Dim f As New Feed(_caller, AddressOf _caller.DelegateUpdateTable, _caller._allFeeds(i).FeedURL, True, _caller._proxyUserName, _caller._proxyPassword)
                Cursor.Current = Cursors.Default
                If f.FeedLoadSucceeded Then
                    txtTitle.Text = f.Title
                    ' Calling the lost-focus handler directly is what carries the restored text
                    ' into the feed object and the feed tree; setting Text alone stores nothing.
                    txtTitle_LostFocus(txtTitle, EventArgs.Empty)
                End If
                Exit Sub
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Stores the trimmed title text in the current feed, then asks the persistent feed panel to
    ''' refresh that feed's node, passing the current thread along with the ID. It does not check
    ''' _formFillComplete, and an empty box stores an empty title. It stops at the first matching
    ''' feed.
    ''' </summary>
    Private Sub txtTitle_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtTitle.LostFocus
        Dim i As Integer
        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                _caller._allFeeds(i).Title = txtTitle.Text.Trim()
                _caller._persistentFeedPanel.RefreshNodeTitle(_caller._allFeeds(i).FeedID, System.Threading.Thread.CurrentThread)
                Exit Sub
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Lets the user pick a new download folder for the current feed and applies it. Nothing
    ''' changes when the dialog is cancelled or when the chosen path, trimmed, is empty or equal to
    ''' the stored directory. A missing folder is created first; if that fails, the user is told and
    ''' nothing is changed.
    ''' </summary>
    Private Sub btnBrowse_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim fbd As New FolderBrowserDialog
        Dim dlgResult As DialogResult
        Dim sDirectory As String
        Dim diLocal As IO.DirectoryInfo
        Dim sOriginalDirectory As String
        Dim diOriginal As IO.DirectoryInfo
        Dim ex As System.Exception
        Dim i As Integer
        Dim ans As DialogResult
        Dim ex1 As System.Exception

        i = 0
        Do While i <= _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                ' The dialog opens on the feed's current directory.
                fbd.SelectedPath = _caller._allFeeds(i).LocalDirectory
                dlgResult = fbd.ShowDialog
                If dlgResult = Windows.Forms.DialogResult.OK Then
                    txtLocalDirectory.Text = fbd.SelectedPath
                    If txtLocalDirectory.Text.Trim <> "" AndAlso _
                    txtLocalDirectory.Text.Trim <> _caller._allFeeds(i).LocalDirectory Then
                        sDirectory = txtLocalDirectory.Text.Trim
                        ' Trailing backslashes are removed before the DirectoryInfo is built, so
                        ' "D:\Pods\" and "D:\Pods" give the same FullName to store.
                        Do While sDirectory.EndsWith("\")
                            sDirectory = sDirectory.TrimEnd(CType("\", Char))
                        Loop
                        diLocal = New IO.DirectoryInfo(sDirectory)
                        If Not diLocal.Exists Then
                            Try
                                diLocal.Create()
                            Catch ex
                                MsgBox("An error occurred.  No changes were made.")
                                Exit Sub
                            End Try
                        End If
                        ' With the help suppressed, the new path is stored directly. No enclosure
                        ' is moved and the download monitor is not checked.
                        If _suppressDirectoryChangeHelp Then
                            _caller._allFeeds(i).LocalDirectory = diLocal.FullName
                        Else
                            ' Any entry in the download monitor's list stops the change. The text
                            ' box keeps showing the picked path while the feed keeps its old
                            ' directory.
                            If _caller._persistentDownloadMonitorPanel.glvDownloads.Items.Count > 0 Then
                                MessageBox.Show("You cannot change the download directory for a feed while downloads are in progress." & vbCrLf & _
                                                "Please try again once all downloads are complete.", "Download directory change error...", MessageBoxButtons.OK, MessageBoxIcon.Information)
                                Exit Sub
                            End If
                            ans = MessageBox.Show("You have changed the directory to which enclosures downloaded from this feed will be saved." & vbCrLf & _
                                                  "Do you want to move any existing enclosures for this feed to the new directory?", "Move files?", MessageBoxButtons.YesNoCancel, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
                            ' Cancel puts the old directory back in the text box. No stores the
                            ' new path without moving files. Yes stores it only when
                            ' RelocateEnclosures returns True.
                            Select Case ans
                                Case Windows.Forms.DialogResult.Cancel
                                    txtLocalDirectory.Text = _caller._allFeeds(i).LocalDirectory
                                    Exit Sub
                                Case Windows.Forms.DialogResult.No
                                    _caller._allFeeds(i).LocalDirectory = diLocal.FullName
                                Case Windows.Forms.DialogResult.Yes
                                    sOriginalDirectory = _caller._allFeeds(i).LocalDirectory
                                    If _caller.RelocateEnclosures(_caller._allFeeds(i).FeedID, diLocal) Then
                                        _caller._allFeeds(i).LocalDirectory = diLocal.FullName
                                    End If
                                    'now see if the original folder is empty, and if so, delete it.
                                    If sOriginalDirectory <> "" AndAlso IO.Directory.Exists(sOriginalDirectory) Then
                                        diOriginal = New IO.DirectoryInfo(sOriginalDirectory)
                                        ' This check runs whether or not the relocation succeeded,
                                        ' and a failed delete is silently ignored.
                                        If diOriginal.GetFiles.Length = 0 AndAlso diOriginal.GetDirectories.Length = 0 Then
                                            Try
                                                diOriginal.Delete()
                                            Catch ex1
                                            End Try
                                        End If
                                    End If

                            End Select
                        End If
                    End If
                End If
            End If
            i += 1
        Loop
    End Sub

    ''' <summary>
    ''' Only the radio that becomes checked writes, so a click stores SkipDownload once. Both
    ''' handlers store the state of rbDoNotDownload, which gives False here and True in the handler
    ''' below.
    ''' </summary>
    Private Sub rbDoDownload_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDoDownload.CheckedChanged
        Dim i As Integer
        If _formFillComplete AndAlso rbDoDownload.Checked Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).SkipDownload = rbDoNotDownload.Checked
                End If
                i += 1
            Loop
        End If
    End Sub
    ''' <summary>
    ''' Mirror of the handler above for the other radio of the pair.
    ''' </summary>
    Private Sub rbDoNotDownload_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDoNotDownload.CheckedChanged
        Dim i As Integer
        If _formFillComplete AndAlso rbDoNotDownload.Checked Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).SkipDownload = rbDoNotDownload.Checked
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Each deletion radio enables only its own detail controls, even during form fill, and after
    ''' fill stores its deletion type on the feed. Never disables all the details, including the
    ''' retain-enclosures box.
    ''' </summary>
    Private Sub rbDeleteNever_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDeleteNever.CheckedChanged
        Dim i As Integer
        If rbDeleteNever.Checked Then
            nudDeleteIntervalCount.Enabled = False
            cboDeleteTimeInterval.Enabled = False
            nudKeepCount.Enabled = False
            cbxRetainEnclosures.Enabled = False
            If _formFillComplete Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        _caller._allFeeds(i).AutoDeleteType = HFInterfaces.IApplicationSettings.AutoDeleteTypes.Never
                        Exit Do
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switching to ByTime also stores the count and interval currently shown, so values loaded
    ''' earlier or set while another mode was active take effect at once.
    ''' </summary>
    Private Sub rbDeleteByTime_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDeleteByTime.CheckedChanged
        Dim i As Integer
        If rbDeleteByTime.Checked Then
            nudDeleteIntervalCount.Enabled = True
            cboDeleteTimeInterval.Enabled = True
            nudKeepCount.Enabled = False
            cbxRetainEnclosures.Enabled = True
            If _formFillComplete Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        _caller._allFeeds(i).AutoDeleteType = HFInterfaces.IApplicationSettings.AutoDeleteTypes.ByTime
                        _caller._allFeeds(i).AutodeleteIntervalCount = CInt(nudDeleteIntervalCount.Value)
                        _caller._allFeeds(i).AutodeleteInterval = CType(cboDeleteTimeInterval.SelectedItem, HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals)
                        Exit Do
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' ByCount stores the keep count shown at the moment of switching. Later edits to it are saved
    ''' by nudKeepCount_LostFocus.
    ''' </summary>
    Private Sub rbDeleteByCount_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbDeleteByCount.CheckedChanged
        Dim i As Integer
        If rbDeleteByCount.Checked Then
            nudDeleteIntervalCount.Enabled = False
            cboDeleteTimeInterval.Enabled = False
            nudKeepCount.Enabled = True
            cbxRetainEnclosures.Enabled = True
            If _formFillComplete Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        _caller._allFeeds(i).AutoDeleteType = HFInterfaces.IApplicationSettings.AutoDeleteTypes.ByCount
                        _caller._allFeeds(i).KeepCount = CInt(nudKeepCount.Value)
                        Exit Do
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the check state whenever it changes after fill, whichever deletion type is active.
    ''' </summary>
    Private Sub cbxRetainEnclosures_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRetainEnclosures.CheckedChanged
        Dim i As Integer

        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).RetainEnclosures = cbxRetainEnclosures.Checked
                    Exit Do
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' The value is saved when focus leaves the control, not on every change of the spinner.
    ''' </summary>
    Private Sub nudKeepCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudKeepCount.LostFocus
        Dim i As Integer
        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).KeepCount = CInt(nudKeepCount.Value)
                    Exit Do
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Same focus-based save for the time-based deletion count.
    ''' </summary>
    Private Sub nudDeleteIntervalCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudDeleteIntervalCount.LostFocus
        Dim i As Integer
        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).AutodeleteIntervalCount = CInt(nudDeleteIntervalCount.Value)
                    Exit Do
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Saves the chosen unit as the auto-delete interval. SelectedItem is one of the
    ''' AutoDeleteTimeIntervals values added in BindComboBoxes.
    ''' </summary>
    Private Sub cboDeleteTimeInterval_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboDeleteTimeInterval.SelectedIndexChanged
        Dim i As Integer
        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).AutodeleteInterval = CType(cboDeleteTimeInterval.SelectedItem, HFInterfaces.IApplicationSettings.AutoDeleteTimeIntervals)
                    Exit Do
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Selecting the global schedule disables the custom controls. After fill, it also recomputes
    ''' the next check time from the application-wide unit, count and start time in
    ''' _caller._appSettings.
    ''' </summary>
    Private Sub rbScheduleGlobal_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbScheduleGlobal.CheckedChanged
        Dim i As Integer
        If rbScheduleGlobal.Checked Then
            gbCustomScheduleSettings.Enabled = False
            If _formFillComplete Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        _caller._allFeeds(i).ScheduleType = HFInterfaces.IApplicationSettings.ScheduleTypes.UseGlobal
                        _caller._allFeeds(i).SetNextCheckTime(_caller._appSettings.CheckIntervalUnit, _caller._appSettings.CheckIntervalCount, _caller._appSettings.CheckStartTime, True)
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Custom enables the custom group and the frequency group, then saves all custom control
    ''' values through UpdateCustomSchedule.
    ''' </summary>
    Private Sub rbScheduleCustom_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbScheduleCustom.CheckedChanged
        If rbScheduleCustom.Checked Then
            gbCustomScheduleSettings.Enabled = True
            gbFrequency.Enabled = True
            If _formFillComplete Then
                UpdateCustomSchedule()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Switches between the frequency and weekday groups using the displayed text, which is the
    ''' enum name because the items are enum values. "Weeks" enables weekdays and clears the unit
    ''' label; any other unit shows its name followed by "(s)". The save step needs
    ''' _formFillComplete, so during ShowSettings only the switching happens.
    ''' </summary>
    Private Sub cboIntervalUnit_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboScheduleIntervalUnit.SelectedIndexChanged
        Select Case cboScheduleIntervalUnit.Text
            Case "Weeks"
                gbFrequency.Enabled = False
                gbWeekDays.Enabled = True
                lblUnit.Text = ""
            Case Else
                gbFrequency.Enabled = True
                gbWeekDays.Enabled = False
                lblUnit.Text = cboScheduleIntervalUnit.Text & "(s)"
        End Select
        If _formFillComplete Then
            UpdateCustomSchedule()
        End If
    End Sub

    ''' <summary>
    ''' A new weekday rewrites the whole custom schedule, not just the day.
    ''' </summary>
    Private Sub cboScheduleWeekDay_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboScheduleWeekDay.SelectedIndexChanged
        If _formFillComplete Then
            UpdateCustomSchedule()
        End If
    End Sub

    ''' <summary>
    ''' The start time is saved when focus leaves the picker, through the same UpdateCustomSchedule
    ''' call that rewrites every custom value.
    ''' </summary>
    Private Sub dtpStartTime_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles dtpStartTime.LostFocus
        If _formFillComplete Then
            UpdateCustomSchedule()
        End If
    End Sub

    ''' <summary>
    ''' The interval count is likewise saved only when focus leaves the control.
    ''' </summary>
    Private Sub nudScheduleIntervalCount_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles nudScheduleIntervalCount.LostFocus
        If _formFillComplete Then
            UpdateCustomSchedule()
        End If
    End Sub

    ''' <summary>
    ''' Turning scheduling off only stores ScheduleType None. Unlike the other two schedule choices,
    ''' it does not call SetNextCheckTime.
    ''' </summary>
    Private Sub rbScheduleOff_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbScheduleOff.CheckedChanged
        Dim i As Integer
        If rbScheduleOff.Checked Then
            gbCustomScheduleSettings.Enabled = False
            If _formFillComplete Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        _caller._allFeeds(i).ScheduleType = HFInterfaces.IApplicationSettings.ScheduleTypes.None
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enables the genre options along with the check box and, after fill, stores ChangeGenre. When
    ''' turned on, it also stores the genre from the chosen radio, first filling an empty custom box
    ''' with the feed title and focusing it. Turning it off leaves the stored Genre as it was.
    ''' </summary>
    Private Sub cbxChangeGenre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxChangeGenre.CheckedChanged
        Dim i As Integer
        gbGenreOptions.Enabled = cbxChangeGenre.Checked
        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).ChangeGenre = cbxChangeGenre.Checked
                    If cbxChangeGenre.Checked Then
                        If rbUseFeedForGenre.Checked Then
                            _caller._allFeeds(i).Genre = "!matchfeedtitle!"
                        ElseIf rbUseCustomGenre.Checked Then
                            If txtCustomGenre.Text.Trim = "" Then
                                txtCustomGenre.Text = _caller._allFeeds(i).Title
                                txtCustomGenre.Focus()
                            End If
                            _caller._allFeeds(i).Genre = txtCustomGenre.Text.Trim
                        End If
                    End If
                End If

                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Runs on both check and uncheck. If custom is now the chosen genre, it only selects and
    ''' focuses the custom text so the user can type over it; that text is stored when the box loses
    ''' focus. Otherwise, after fill, the title marker is stored.
    ''' </summary>
    Private Sub rbUseFeedForGenre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUseFeedForGenre.CheckedChanged
        Dim i As Integer
        If rbUseCustomGenre.Checked Then
            txtCustomGenre.SelectAll()
            txtCustomGenre.Focus()
        ElseIf _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).Genre = "!matchfeedtitle!"
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Runs after fill whichever genre radio is selected, so leaving an empty box always brings the
    ''' warning from SetCustomGenre.
    ''' </summary>
    Private Sub txtCustomGenre_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomGenre.LostFocus
        If _formFillComplete Then
            SetCustomGenre()
        End If
    End Sub

    ''' <summary>
    ''' Only an empty custom box is handled here: it is filled with the feed title and saved at
    ''' once. A non-empty box is saved later, when it loses focus.
    ''' </summary>
    Private Sub rbUseCustomGenre_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbUseCustomGenre.CheckedChanged
        Dim i As Integer
        If rbUseCustomGenre.Checked AndAlso _formFillComplete Then
            If txtCustomGenre.Text.Trim = "" Then
                i = 0
                Do While i <= _caller._allFeeds.Count - 1
                    If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                        txtCustomGenre.Text = _caller._allFeeds(i).Title
                        SetCustomGenre()
                    End If
                    i += 1
                Loop
            End If
        End If
    End Sub

    ''' <summary>
    ''' Stores the trimmed custom genre for the current feed. If the box is blank, it warns the user
    ''' and puts focus back in the box instead, leaving the stored genre unchanged.
    ''' </summary>
    Private Sub SetCustomGenre()
        Dim i As Integer

        If txtCustomGenre.Text.Trim = "" Then
            MsgBox("You must enter a genre if you choose custom genre tag.")
            txtCustomGenre.Focus()

        Else
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).Genre = txtCustomGenre.Text.Trim
                    txtCustomGenre.Text.Trim()
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Stored for the current feed after fill, independently of the genre settings.
    ''' </summary>
    Private Sub cbxRenameFilesToMatchItemTitle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxRenameFilesToMatchItemTitle.CheckedChanged
        Dim i As Integer
        If _formFillComplete Then
            i = 0
            Do While i <= _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = _lfOfInterestID Then
                    _caller._allFeeds(i).RenameFilesToMatchItemTitle = cbxRenameFilesToMatchItemTitle.Checked
                End If
                i += 1
            Loop
        End If
    End Sub

    ''' <summary>
    ''' Clicking into the custom genre box selects the custom radio, whose CheckedChanged handlers
    ''' then fill or focus the box.
    ''' </summary>
    Private Sub txtCustomGenre_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCustomGenre.Click
        rbUseCustomGenre.Checked = True
    End Sub

    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' A feed node reloads that feed's settings and expands it, leaving the current page showing. A
    ''' category node reloads the settings of its parent feed and then shows the page whose number
    ''' is the node's Integer tag, 0 to 4.
    ''' </summary>
    Private Sub tvFeeds_AfterSelect(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tvFeeds.AfterSelect
        Dim curFeedID As Integer = 0
        Dim curCategory As Integer

        If e.Node.Tag.ToString.StartsWith("p") Then
            ' For example, a tag of "p42" gives feed ID 42.
            curFeedID = CInt(e.Node.Tag.ToString.Remove(0, 1))
            _lfOfInterestID = curFeedID
            ShowSettings()
            If Not e.Node.IsExpanded Then e.Node.Expand()
        Else
            ' Category nodes always sit directly under a feed node, so Parent's tag names the feed
            ' the page belongs to.
            curFeedID = CInt(e.Node.Parent.Tag.ToString.Remove(0, 1))
            curCategory = CInt(e.Node.Tag)
            _lfOfInterestID = curFeedID
            ShowSettings()
            ShowPage(curCategory)
        End If

    End Sub


    ''' <summary>
    ''' Context menu commands that act on the whole feed tree.
    ''' </summary>
    Private Sub cmExpandAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmExpandAll.Click
        tvFeeds.ExpandAll()
    End Sub

    Private Sub cmCollapseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmCollapseAll.Click
        tvFeeds.CollapseAll()
    End Sub
End Class
