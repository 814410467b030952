' Runs the enclosure download queue shown in this panel: requests arrive as feed and item IDs,
' become rows, and at most the configured number of rows download at once, each on its own
' background thread. Worker threads never touch controls or feed items directly. Every progress
' report and enclosure update goes through a method that re-runs itself on the UI thread with
' Invoke. A row settles when its byte count reaches its total or an explicit reset arrives; then
' its URL leaves the pending list, the row is marked or removed, and the next queued row starts.
' Existing partial files are resumed with an HTTP Range request, finished MP3 files get their ID3
' tags filled from feed data, and new material is passed to the synchronization panel.
Imports System.Net
Imports System.IO
Imports System.Threading
Imports System.Reflection
Imports System.Text.RegularExpressions
Imports GlacialComponents.Controls
Imports ID3COM
Imports HFInterfaces

''' <summary>
''' The status text in column 3 drives the queue. "Queued" rows wait, "In progress" rows count
''' against the limit, and "Complete" or "Download Error" rows are settled. These exact strings are
''' compared in several methods, so a change to one must be made everywhere.
''' </summary>
Public Class DownloadMonitorPanel

#Region "Module fields and enumerations"
    ''' <summary>
    ''' Selects which LocalFeedItem field UpdateEnclosureInfoFromWorker writes. None has no case
    ''' there, so passing it changes nothing.
    ''' </summary>
    Public Enum EnclosureEntities
        None
        State
        LocalPath
        HFComment
        DownloadDate
    End Enum

    ''' <summary>
    ''' The main form that owns the feed list, the application settings, the status label, the tray
    ''' icon and the other panels. Worker threads read its feed list directly.
    ''' </summary>
    Private _caller As frmMain
    Private _rightClickedGLItem As GLItem
    ''' <summary>
    ''' URLs of downloads that are requested and not yet settled or canceled. It keeps a second row
    ''' from being added for a URL that is still pending, and it supplies the total in the status
    ''' text.
    ''' </summary>
    Private _requestedDownloads As New List(Of String)
    ''' <summary>
    ''' Threads that have started a download, each named with its enclosure URL. CancelDownload
    ''' searches this list by name to abort a download.
    ''' </summary>
    Private _threadList As New List(Of Thread)

    Private Delegate Sub DownloadEnclosureDelegate(ByRef glvi As GLItem, _
                                                   ByVal lfID As Integer, _
                                                   ByVal DownloadTimeOut As Integer, _
                                                   ByVal IsSecondAttempt As Boolean)
    ''' <summary>
    ''' Lets DownloadEnclosures call itself again on the UI thread when it is invoked from another
    ''' thread.
    ''' </summary>
    Public Delegate Sub DownloadEnclosuresDelegate(ByVal sender As Object, _
                                                   ByVal lfID As Integer, _
                                                   ByVal lfiID As Integer)

    ''' <summary>
    ''' Used by ShowDownloadProgress to repeat itself on the UI thread when a worker calls it.
    ''' </summary>
    Private Delegate Sub ShowDownloadProgressDelegate(ByVal sender As Object, _
                                                      ByVal e As DownloadProgressArgs)

    ''' <summary>
    ''' Used by UpdateEnclosureInfoFromWorker to repeat the same update on the UI thread.
    ''' </summary>
    Private Delegate Sub UpdateEnclosureInfoFromWorkerDelegate(ByVal sender As Object, _
                                                               ByRef lfi As LocalFeedItem, _
                                                               ByVal entity As EnclosureEntities, _
                                                               ByVal value As Object)

    ''' <summary>
    ''' Used by UpdateDownloadRatioDisplay to move itself onto the UI thread.
    ''' </summary>
    Public Delegate Sub UpdateDownloadRatioDisplayDelegate(ByVal sender As Object)
    ''' <summary>
    ''' ShowDownloadProgress invokes ProcessNextInQueue through this after a row settles.
    ''' </summary>
    Public Delegate Sub ProcessNextInQueueDelegate()
#End Region

#Region "Module initialization and loading"
    Public Sub New(ByVal caller As frmMain)
        InitializeComponent()
        ' Raises the per-host connection limit of the .NET HTTP stack above its small client
        ' default, so several simultaneous downloads from one host do not wait for a free
        ' connection. The setting is process-wide and applies to service points created after it.
        ServicePointManager.DefaultConnectionLimit = 30
        _caller = caller
    End Sub

    Private Sub DownloadMonitorPanel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' Builds the window icon from the first image in the panel's image list.
        Me.Icon = Icon.FromHandle(CType(ilIcon.Images(0), Bitmap).GetHicon())
        ' The menu check and the visibility of the clear button both follow the saved
        ' showCompletedDownloads setting. ShowDownloadProgress also reads that setting to decide
        ' whether a finished row stays in the list.
        tsmiShowCompetedDownloads.Checked = My.Settings.showCompletedDownloads
        tsbClearCompletedDownloads.Visible = My.Settings.showCompletedDownloads
    End Sub
#End Region

#Region "Module public procedures and functions"
    ''' <summary>
    ''' Queues the enclosure of one item. It finds the feed by lfID and the item by lfiID, adds a
    ''' row unless that URL is already pending, and starts the row at once if fewer rows are in
    ''' progress than MaxSimultaneousDownloads. An unknown ID matches nothing and leaves the panel
    ''' unchanged. When called from another thread, it re-runs on the UI thread and the caller waits
    ''' until it is done.
    ''' </summary>
    Public Sub DownloadEnclosures(ByVal sender As Object, ByVal lfID As Integer, ByVal lfiID As Integer)

        'lfID:  the feed ID
        'lfiID: the item ID

        Dim i As Integer
        Dim j As Integer

        If Me.InvokeRequired = False Then
            For i = 0 To _caller._allFeeds.Count - 1
                If _caller._allFeeds(i).FeedID = lfID Then
                    For j = 0 To _caller._allFeeds(i).Items.Length - 1
                        If _caller._allFeeds(i).Items(j).ItemID = lfiID Then
                            ' The tray icon and the status label switch to downloading for any
                            ' matching item, even when its URL turns out to be pending already.
                            _caller.SetSysTrayIconState(frmMain.SysTrayIconStates.Downloading)
                            _caller.lblDownloadingStatus.Visible = True
                            ' Example: requesting the same item twice while its row is queued or
                            ' running adds no second row. After the row settles, its URL is
                            ' removed, so a new request adds a new row.
                            If _requestedDownloads.IndexOf(_caller._allFeeds(i).Items(j).EnclosureURL) = -1 Then
                                _requestedDownloads.Add(_caller._allFeeds(i).Items(j).EnclosureURL)

                                ' Row layout relied on throughout: column 0 holds the feed title
                                ' and the check box, column 1 the item title with the enclosure
                                ' URL in its Tag, column 2 a progress bar, and column 3 the status
                                ' text with the feed ID in its Tag. The row Tag holds the item ID.
                                Dim item As New GlacialComponents.Controls.GLItem(glvDownloads)
                                Dim prg As New System.Windows.Forms.ProgressBar()
                                item.SubItems(0).Text = _caller._allFeeds(i).Title
                                item.SubItems(1).Text = _caller._allFeeds(i).Items(j).Title
                                item.SubItems(1).Tag = _caller._allFeeds(i).Items(j).EnclosureURL
                                item.SubItems(2).Control = prg
                                item.SubItems(3).Text = "Queued"
                                item.SubItems(3).Tag = _caller._allFeeds(i).FeedID
                                item.Tag = _caller._allFeeds(i).Items(j).ItemID
                                glvDownloads.Items.Add(item)
                                glvDownloads.Refresh()

                                ' The new row still reads "Queued" and so is not counted here.
                                ' Setting "In progress" before the thread starts makes the next check
                                ' count it.
                                If ActiveDownloadCount() < _caller._appSettings.MaxSimultaneousDownloads Then
                                    item.SubItems(3).Text = "In progress"
                                    glvDownloads.Refresh()
                                    ' StartDownloadThread runs DownloadEnclosure on a thread of its
                                    ' own; all of that worker's updates to the row come back
                                    ' through Invoke.
                                    StartDownloadThread(item, _
                                                  _caller._allFeeds(i).FeedID, _
                                                  _caller._appSettings.DownloadTimeout, _
                                                  False)

                                End If
                            End If
                            ' Refreshes the "Downloading x of y" text after each matching item,
                            ' whether the item started, stayed queued or was skipped as a
                            ' duplicate.
                            UpdateDownloadRatioDisplay(Thread.CurrentThread)
                        End If
                    Next
                End If
            Next

        Else
            ' Invoke is synchronous, so the calling thread waits until the UI thread has added the
            ' row and possibly started the download.
            Dim d As New DownloadEnclosuresDelegate(AddressOf DownloadEnclosures)
            Me.Invoke(d, New Object() {sender, lfID, lfiID})
        End If

    End Sub

#End Region

#Region "Module private procedures and functions"

    ''' <summary>
    ''' Worker body for one row, run on its own thread. It resolves the feed and item, chooses the
    ''' local file name, and builds the HTTP request with the proxy settings. It resumes from an
    ''' existing file with a Range header when possible, streams the body to disk while reporting
    ''' progress, and then records the result on the item. Every outcome except a thread abort and
    ''' the one-time 405 retry ends with a ShowDownloadProgress reset or with the byte count
    ''' reaching its total, and that is what settles the row and starts the next one.
    ''' </summary>
    Private Sub DownloadEnclosure(ByRef glvi As GLItem, _
                                  ByVal lfID As Integer, _
                                  ByVal DownloadTimeOut As Integer, _
                                  ByVal IsSecondAttempt As Boolean)

        Dim i As Integer
        Dim j As Integer
        Dim myBytes() As Byte

        Dim dpa As DownloadProgressArgs

        'This chunk of code gets the feed, the item, and the enclosure
        For i = 0 To _caller._allFeeds.Count - 1
            If _caller._allFeeds(i).FeedID = lfID Then
                For j = 0 To _caller._allFeeds(i).Items.Length - 1
                    ' Deleted items are skipped. The item ID comes from the row Tag, so the row
                    ' must be built as DownloadEnclosures builds it.
                    If _caller._allFeeds(i).Items(j).Deleted = False AndAlso _
                       _caller._allFeeds(i).Items(j).ItemID = CType(glvi.Tag, Integer) Then

                        'Add the current thread to the local list of active download threads
                        Thread.CurrentThread.Name = _caller._allFeeds(i).Items(j).EnclosureURL
                        ' The thread name is the key CancelDownload uses to find this worker, so
                        ' it must equal the URL stored in the Tag of the row's column 1.
                        _threadList.Add(Thread.CurrentThread)

                        'The following code will set up the path on the local drive
                        'and will name the file for the material to be downloaded.
                        '------------------------------------------------------------------

                        Dim myThreadID As Object = Thread.CurrentThread
                        dpa = Nothing
                        Dim local_dir As New IO.DirectoryInfo(_caller._allFeeds(i).LocalDirectory)

                        'Make sure that the directory exists; if not, create it.
                        If local_dir.Exists = False Then
                            local_dir.Create()
                        End If

                        Dim FullFileName As String = FileNameFromURI(_caller._allFeeds(i).Items(j).EnclosureURL)
                        'If FileNameFromURI returns nothing, this means we
                        'failed to obtain a unique file name for the material
                        'to be downloaded, and download should be aborted
                        If FullFileName Is Nothing Then
                            ' Without a usable name nothing can be written. The item is marked
                            ' Missing and the row is reset, so the row settles as a failure and
                            ' frees its slot.
                            UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Missing)
                            dpa = New DownloadProgressArgs(0, 0, glvi)
                            dpa.ResetDueToError = True
                            ShowDownloadProgress(myThreadID, dpa)
                            Exit Sub
                        End If

                        'If wanted, rename the download file to match the item title
                        If _caller._allFeeds(i).RenameFilesToMatchItemTitle = True _
                        AndAlso _caller._allFeeds(i).Items(j).Title <> "" Then
                            Try
                                'Replace characters not allowed in path names on disk with spaces
                                Dim TrimmedTitle As String = _caller._allFeeds(i).Items(j).Title

                                TrimmedTitle = Regex.Replace(TrimmedTitle, "[\\/:?<>|]", " ") 'Replace problematic characters with spaces

                                'Replace the problematic quotation mark with nothing at all
                                TrimmedTitle = TrimmedTitle.Replace(Chr(34), "")

                                'Now, cleanup any unnecessary contiguous spaces
                                TrimmedTitle = TrimmedTitle.Replace("  ", " ")

                                Dim ext As String
                                ' Worked example: the title "Ep 5: What?" becomes "Ep 5  What "
                                ' after the character replacement and "Ep 5 What " after the
                                ' single pass of space collapsing. With a URL name of "show.mp3",
                                ' the file is named "Ep 5 What .mp3". A run of four spaces only
                                ' shrinks to two in that one pass. Titles are cut to 60 characters
                                ' before the extension is added.
                                If TrimmedTitle.Length > 60 Then
                                    TrimmedTitle = TrimmedTitle.Substring(0, 60)
                                End If
                                ' The extension is everything from the last dot of the URL-derived
                                ' name. If that name has no dot, Substring throws, and the Catch
                                ' keeps the URL-derived name unchanged.
                                ext = FullFileName.Substring(FullFileName.LastIndexOf("."), FullFileName.Length - FullFileName.LastIndexOf("."))
                                FullFileName = TrimmedTitle & ext
                            Catch ex As Exception
                                'if trimming the name doesn't work, just use the original
                            End Try
                        End If

                        ' The path is the feed directory, a backslash and the name. An existing
                        ' file with this name is what triggers the resume logic below.
                        Dim local_file As New FileInfo(_caller._allFeeds(i).LocalDirectory & "\" & FullFileName)
                        ' The local path is stored before any bytes arrive, so an interrupted
                        ' download can still be found on disk and resumed later.
                        UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, local_file.FullName)
                        '------------------------------------------------------------------

                        'Assuming success in obtaining the file name and setting up the path 
                        'for the file to be downloaded, downloading can commence.
                        '--------------------------------------------------------------------

                        Dim req As HttpWebRequest
                        Dim res As HttpWebResponse

                        ' Any exception from building the request through the size checks lands in
                        ' the Catch below, where the message text decides the outcome.
                        Try
                            req = WebRequest.Create(_caller._allFeeds(i).Items(j).EnclosureURL)
                            req.UserAgent = "Mozilla/4.0 (compatible; MSIE 6.0; Windows NT 5.0; SV1)"

                            'Established whether there's a proxy and, if so, what it is
                            Select Case My.Settings.proxyOption
                                ' Only the "http=" entry of a per-protocol list is used. For
                                ' example, "http=host:80;https=host:443" gives a proxy of
                                ' "host:80". An empty or missing value leaves req.Proxy as it was.
                                Case frmMain.ProxyOptions.UseIEProxySettings
                                    'Setup the proxy server, if any, retrieved from the Operating System
                                    'Basically, we have to parse the key value and reconstruct the address:portnumber
                                    'string for handing off to WebProxy class.
                                    Dim IEregstring As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Software\Microsoft\Windows\CurrentVersion\Internet Settings", "ProxyServer", Nothing))
                                    If IEregstring <> "" Then
                                        If IEregstring.Contains(";") Then
                                            'Multiple settings in Registry:  e.g., http=host:80;https=host:80
                                            Dim IEregstringArray() As String = IEregstring.Split(";")
                                            ' If several entries start with "http=", the last one
                                            ' wins.
                                            For Each element As String In IEregstringArray
                                                If element.StartsWith("http=") Then
                                                    req.Proxy = New WebProxy(element.Replace("http=", ""))
                                                End If
                                            Next
                                        Else
                                            'Single setting in Registry:  e.g., host:80
                                            req.Proxy = New WebProxy(IEregstring)
                                        End If
                                    End If
                                Case frmMain.ProxyOptions.UseCustomProxySettings
                                    req.Proxy = New WebProxy(My.Settings.proxyURL)
                                    ' If the stored credentials are missing, the main form prompts
                                    ' for them first. Both branches then attach whatever user name
                                    ' and password the main form holds.
                                    If My.Settings.proxyRequiresAuthentication = True Then
                                        If _caller._proxyUserName = "" OrElse _caller._proxyPassword = "" Then
                                            _caller.PromptForProxyCredentials()

                                            'add proxy credentials, if any
                                            req.Proxy.Credentials = New NetworkCredential(_caller._proxyUserName, _caller._proxyPassword)
                                        Else
                                            req.Proxy.Credentials = New NetworkCredential(_caller._proxyUserName, _caller._proxyPassword)
                                        End If
                                    End If
                            End Select

                            ' Resuming: the Range header asks for bytes from the current file
                            ' length to the end. For example, a 4,000-byte file requests from
                            ' offset 4,000.
                            If local_file.Exists Then
                                req.AddRange(CType(local_file.Length, Integer))
                            End If

                            ' Example: a timeout setting of 30 gives 30,000 milliseconds.
                            req.Timeout = DownloadTimeOut * 1000 'convert from seconds to milliseconds
                            res = req.GetResponse()

                            If local_file.Exists Then
                                ' An empty answer to the range request means nothing lies beyond
                                ' the local bytes. The existing file is then taken as complete and
                                ' gets the same success steps as a finished transfer, ending with
                                ' a Success reset so the row settles.
                                If res.ContentLength = 0 Then
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Downloaded " & Now.ToString)
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Complete)
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.DownloadDate, Now.Date)
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, local_file.FullName)

                                    dpa = New DownloadProgressArgs(0, 0, glvi)
                                    dpa.ResetDueToError = True
                                    dpa.ResetType = DownloadProgressArgs.ResetTypes.Success
                                    ShowDownloadProgress(myThreadID, dpa)

                                    Try
                                        ReshapeID3TagAndFileName(_caller._allFeeds(i).FeedID, _caller._allFeeds(i).Items(j).ItemID)
                                    Catch ex As Exception

                                    End Try

                                    ' In every success path, new material is offered to the
                                    ' synchronization panel only after the item is marked
                                    ' complete.
                                    _caller._persistentSynchronizationPanel.SyncNewMaterialToWaitingDevices(Thread.CurrentThread)
                                    Exit Sub
                                End If

                                ' A second request without a Range header reports the full length.
                                ' If the local file is longer than the whole resource, it cannot
                                ' be the start of it, so it is deleted and req is rebuilt without
                                ' a Range header, which gives a fresh download.
                                Dim Req2 As HttpWebRequest
                                Dim Res2 As HttpWebResponse

                                Req2 = System.Net.WebRequest.Create(_caller._allFeeds(i).Items(j).EnclosureURL)
                                Res2 = Req2.GetResponse

                                If local_file.Length > Res2.ContentLength Then
                                    local_file.Delete()
                                    local_file.Refresh()
                                    req = Nothing
                                    req = System.Net.WebRequest.Create(_caller._allFeeds(i).Items(j).EnclosureURL)
                                End If
                            End If

                        Catch ex As Exception
                            ' A cancel aborts this thread: CancelDownload has already set the state.
                            If TypeOf ex Is ThreadAbortException Then Exit Sub

                            dpa = New DownloadProgressArgs(0, 0, glvi)

                            Dim myRegexLifetime As New Regex("The underlying connection was closed")
                            Dim myRegexLostEnclosure As New Regex("\(404\) Not Found")
                            Dim myRegexDownloadComplete As New Regex("Requested Range Not Satisfiable")
                            Dim myRegex405 As New Regex("The remote server returned an error: (405) Method Not Allowed.", RegexOptions.IgnoreCase)

                            ' The outcome is chosen from the exception message text, in this
                            ' order: 405, connection closed, 404, 416 with an existing file, and
                            ' anything else.
                            If ex.Message.ToString.Contains("(405)") Then
                                ' On the first 405, the local file is deleted and a second attempt
                                ' starts on a new thread for the same row. The row stays "In
                                ' progress" and keeps its slot. A 405 on that second attempt marks
                                ' the item Missing.
                                If IsSecondAttempt = False Then
                                    'Deal with situations in which the HTTP HEAD
                                    'method is not supported and retry the download
                                    local_file.Delete()
                                    local_file = Nothing
                                    ' The retry is the second attempt on this same row, whose URL
                                    ' stays requested until it ends.
                                    StartDownloadThread(glvi, _caller._allFeeds(i).FeedID, DownloadTimeOut, True)
                                    Exit Sub
                                Else
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Download Error: " & ex.Message)
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, "")
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Missing)
                                End If
                            ElseIf myRegexLifetime.IsMatch(ex.Message) Then
                                ' A lost connection keeps the local path and marks the item
                                ' Partial, so the resume-partial button can restart it from the
                                ' bytes already on disk.
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Download Error: " & "Connection lost.")
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Partial)
                            ElseIf myRegexLostEnclosure.IsMatch(ex.Message) Then
                                ' A 404 clears the local path and marks the item Missing.
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Download Error: " & "File not found.")
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, "")
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Missing)
                            ElseIf ((local_file.Exists) AndAlso (myRegexDownloadComplete.IsMatch(ex.Message))) Then
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Downloaded " & Now.ToString)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Complete)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.DownloadDate, Now.Date)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, local_file.FullName)

                                Try
                                    ReshapeID3TagAndFileName(_caller._allFeeds(i).FeedID, _caller._allFeeds(i).Items(j).ItemID)
                                Catch swallow As Exception

                                End Try

                                _caller._persistentSynchronizationPanel.SyncNewMaterialToWaitingDevices(Thread.CurrentThread)
                                dpa.ResetType = DownloadProgressArgs.ResetTypes.Success

                            Else
                                ' Any other failure clears the local path and marks the item
                                ' Missing, with the message kept in the comment.
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Download Error: " & ex.Message)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, "")
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Missing)
                            End If
                            ' Every outcome that reaches here resets the row, so it settles and
                            ' ProcessNextInQueue can start another. Of these outcomes, only the
                            ' 416 branch sets ResetType to Success.
                            dpa.ResetDueToError = True
                            ShowDownloadProgress(myThreadID, dpa)
                            Exit Sub
                        End Try


                        Dim out As FileStream = Nothing
                        Dim inp As Stream = Nothing

                        Dim numBytesRead As Integer
                        ' The body is copied 1,024 bytes per read, with a progress report after
                        ' each read. Each block therefore costs one synchronous round trip to the
                        ' UI thread.
                        Dim BufferSize As Integer = 1024

                        ReDim myBytes(BufferSize)

                        If Not res.StatusCode = Net.HttpStatusCode.NotFound Then

                            Try
                                ' Resuming happens only when the server answered 206, and the
                                ' totals include the bytes already on disk. Example: 4,000 bytes
                                ' on disk and a 6,000-byte body give a total of 10,000, with
                                ' counting starting at 4,000.
                                If local_file.Exists() AndAlso res.StatusCode = HttpStatusCode.PartialContent Then
                                    'Resume existing
                                    dpa = New DownloadProgressArgs(CType(res.ContentLength, Integer) + CType(local_file.Length, Integer), _
                                                                   CType(local_file.Length, Integer), _
                                                                   glvi)
                                    ' Append keeps the existing bytes; Create below overwrites any
                                    ' file of that name, as when the server ignored the range and
                                    ' sent the whole file.
                                    out = New FileStream(local_file.FullName, FileMode.Append)
                                Else
                                    ' Any other answer is taken as the whole file, so counting
                                    ' starts at zero with the full Content-Length as the total.
                                    dpa = New DownloadProgressArgs(CType(res.ContentLength, Integer), _
                                                                   0, _
                                                                   glvi)
                                    out = New FileStream(_caller._allFeeds(i).LocalDirectory & "\" & FullFileName, FileMode.Create)
                                End If
                                inp = req.GetResponse().GetResponseStream()
                                Dim c As Integer = 0

                                ' The last read returns 0 bytes. Writing a count of 0 adds
                                ' nothing, and that final report repeats the previous count.
                                Do
                                    'reset received data so we can continue receiving content.
                                    numBytesRead = inp.Read(myBytes, 0, BufferSize)

                                    'write the downloading content out out stream.
                                    out.Write(myBytes, 0, numBytesRead)
                                    dpa.BytesReadSoFar += numBytesRead
                                    ShowDownloadProgress(myThreadID, dpa)
                                Loop While Not (numBytesRead = 0)
                                ' A connection closed before the announced length is an interruption, not the end.
                                If res.ContentLength > 0 AndAlso dpa.BytesReadSoFar < dpa.TotalBytesToGet Then Throw New IOException("Connection closed early.")
                                out.Flush()
                                If Not out Is Nothing Then out.Close() 'end downloading the current one...close the output.
                                If Not inp Is Nothing Then inp.Close() 'end downloading the current one...close the input.

                                ' The comment, Complete state, date and path are written before
                                ' the Success reset, so the item panel already shows the final
                                ' state when the row settles.
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Downloaded " & Now.ToString)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Complete)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.DownloadDate, Now.Date)
                                UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.LocalPath, local_file.FullName)
                                ' With no Content-Length the count read never equals the total,
                                ' so the row is settled here.
                                dpa.ResetDueToError = True
                                dpa.ResetType = DownloadProgressArgs.ResetTypes.Success
                                ShowDownloadProgress(myThreadID, dpa)

                                ' Failures in tag reshaping are ignored; the file stays downloaded
                                ' either way.
                                Try
                                    ReshapeID3TagAndFileName(_caller._allFeeds(i).FeedID, _caller._allFeeds(i).Items(j).ItemID)

                                Catch ex As Exception

                                End Try

                                _caller._persistentSynchronizationPanel.SyncNewMaterialToWaitingDevices(Thread.CurrentThread)

                            Catch exError As Exception
                                ' Both streams are closed before anything else, so the file is
                                ' released for a later resume to append to. The item then becomes
                                ' Partial with its local path kept, and a reset settles the row.
                                If Not out Is Nothing Then out.Close() 'if we were downloading, then we have to close the output
                                If Not inp Is Nothing Then inp.Close() 'and the input.
                                ' A cancel aborts this thread: CancelDownload has already set the state.
                                If TypeOf exError Is ThreadAbortException Then Exit Sub
                                ' Each update has its own Try, so if setting the comment fails,
                                ' the state still changes to Partial.
                                Try
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.HFComment, "Download interrupted. ")
                                Catch ex As Exception
                                    Console.WriteLine("Failed to set comment as 'download interrupted'.")
                                    ex.ToString()
                                End Try
                                Try
                                    UpdateEnclosureInfoFromWorker(myThreadID, _caller._allFeeds(i).Items(j), EnclosureEntities.State, ILocalFeedItem.EnclosureStates.Partial)
                                Catch ex As Exception
                                    Console.WriteLine("Failed to set enclosure state as 'partial'.")
                                    ex.ToString()
                                End Try
                                dpa = New DownloadProgressArgs(0, 0, glvi)
                                dpa.ResetDueToError = True
                                ShowDownloadProgress(myThreadID, dpa)
                            End Try
                        End If
                    End If
                Next
            End If
        Next

    End Sub

    ''' <summary>
    ''' Runs DownloadEnclosure on a new thread rather than a pool thread: the thread is named with
    ''' the enclosure URL (a name can be set only once), and CancelDownload aborts it by that name.
    ''' As with the delegate's BeginInvoke before, an exception ends that download, not the program.
    ''' </summary>
    Private Sub StartDownloadThread(ByVal glvi As GLItem, ByVal lfID As Integer, ByVal DownloadTimeOut As Integer, ByVal IsSecondAttempt As Boolean)
        ' Exceptions that escape the worker are written to the console instead of ending the
        ' process. A ThreadAbortException raised by CancelDownload is rethrown by the runtime
        ' after this Catch, which ends the thread.
        Dim t As New Thread(Sub()
                                Try
                                    DownloadEnclosure(glvi, lfID, DownloadTimeOut, IsSecondAttempt)
                                Catch ex As Exception
                                    Console.WriteLine(ex.ToString)
                                End Try
                            End Sub)
        ' A background thread does not keep the process alive after the main form closes.
        t.IsBackground = True
        t.Start()
    End Sub

    ''' <summary>
    ''' Workers call this after each block and at every outcome. On the UI thread it advances the
    ''' row's bar through e.UpdateProgressBar and, once the row settles, finishes the row and starts
    ''' queued work. The calling worker is blocked in Invoke until this returns.
    ''' </summary>
    Private Sub ShowDownloadProgress(ByVal sender As Object, ByVal e As DownloadProgressArgs)

        If Not Me.InvokeRequired Then

            Dim lvStatus As String
            Dim glvStatusID As String
            Dim i As Integer = -1

            e.UpdateProgressBar()

            ' A row is settled only when the byte count exactly equals the total or a reset
            ' arrives. The success path of DownloadEnclosure also sends a Success reset once the
            ' body is read, so a row whose length was unknown is settled too.
            If e.BytesReadSoFar = e.TotalBytesToGet OrElse e.ResetDueToError = True Then
                ' The row is found by its enclosure URL, not by reference. If a settled row with
                ' the same URL is still shown, the last match is used; that is the newest row,
                ' because rows are always appended.
                For x As Integer = 0 To glvDownloads.Items.Count - 1
                    glvStatusID = CType(glvDownloads.Items(x).SubItems(1).Tag, String)
                    lvStatus = CType(e.GlacialListViewItem.SubItems(1).Tag, String)
                    If glvStatusID = lvStatus Then i = x
                Next

                If i <> -1 Then
                    ' Removing the URL first lets the same enclosure be requested again and lowers
                    ' the total in the status text.
                    _requestedDownloads.Remove(CType(glvDownloads.Items(i).SubItems(1).Tag, String))
                    ' When completed rows are shown, changing the status text takes the row out of
                    ' ActiveDownloadCount; otherwise the row is removed. Either way its slot is
                    ' free before ProcessNextInQueue runs, which is why this step comes first.
                    If My.Settings.showCompletedDownloads = True Then
                        ' Resets are labeled by ResetType. Error paths set only ResetDueToError
                        ' and leave ResetType as constructed, while success paths set it to
                        ' Success. A count that reaches its total without a reset is labeled
                        ' Complete.
                        If e.ResetDueToError Then
                            Select Case e.ResetType
                                Case DownloadProgressArgs.ResetTypes.Failure
                                    glvDownloads.Items(i).SubItems(3).Text = "Download Error"
                                Case DownloadProgressArgs.ResetTypes.Success
                                    glvDownloads.Items(i).SubItems(3).Text = "Complete"
                            End Select
                        Else
                            glvDownloads.Items(i).SubItems(3).Text = "Complete"
                        End If
                    Else
                        glvDownloads.Items.Remove(i)
                    End If
                    glvDownloads.Refresh()
                End If

                ' On the UI thread, Invoke runs the delegate at once, so the next queued rows
                ' start before the ratio display is refreshed.
                Dim d As New ProcessNextInQueueDelegate(AddressOf ProcessNextInQueue)
                Me.Invoke(d)

                UpdateDownloadRatioDisplay(Thread.CurrentThread)
            End If
        Else
            Dim d As New ShowDownloadProgressDelegate(AddressOf ShowDownloadProgress)
            Me.Invoke(d, New Object() {sender, e})
        End If

    End Sub

    ''' <summary>
    ''' Walks the rows in list order and starts each "Queued" row while fewer rows than
    ''' MaxSimultaneousDownloads are in progress. Example: with a limit of 2, one row running and
    ''' three queued, only the first queued row starts. The status is set before the thread starts,
    ''' so the next iteration's count includes that row.
    ''' </summary>
    Private Sub ProcessNextInQueue()

        Dim i As GlacialComponents.Controls.GLItem
        For Each i In glvDownloads.Items
            If ActiveDownloadCount() < _caller._appSettings.MaxSimultaneousDownloads AndAlso _
            i.SubItems(3).Text = "Queued" Then
                'Perform asynchronous call to DownloadEnclosure
                i.SubItems(3).Text = "In progress"
                glvDownloads.Refresh()
                ' The feed ID comes from the Tag of the status column, which was set when the row
                ' was built.
                StartDownloadThread(i, CType(i.SubItems(3).Tag, Integer), _caller._appSettings.DownloadTimeout, False)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Writes one field of an item on behalf of a worker. The call is repeated on the UI thread, so
    ''' feed items are only changed there. A State change also asks the feed items panel to redraw
    ''' that item.
    ''' </summary>
    Private Sub UpdateEnclosureInfoFromWorker(ByVal sender As Object, ByRef lfi As LocalFeedItem, ByVal entity As EnclosureEntities, ByVal value As Object)

        If Not Me.InvokeRequired Then

            Select Case entity
                Case EnclosureEntities.State
                    Dim f As ILocalFeedItem.EnclosureStates = CType(value, ILocalFeedItem.EnclosureStates)
                    lfi.EnclosureState = f
                    _caller._persistentFeedItemsPanel.RefreshItemEnclosureState(sender, lfi.ItemID)
                Case EnclosureEntities.LocalPath
                    lfi.EnclosureLocalPath = value.ToString
                Case EnclosureEntities.HFComment
                    lfi.HFComment = value.ToString
                Case EnclosureEntities.DownloadDate
                    lfi.EnclosureDownloadDate = CType(value, Date)
            End Select
        Else
            Dim d As New UpdateEnclosureInfoFromWorkerDelegate(AddressOf UpdateEnclosureInfoFromWorker)
            ' A failed Invoke is ignored so the worker carries on, and the field keeps its old
            ' value.
            Try
                Me.Invoke(d, New Object() {sender, lfi, entity, value})
            Catch ex As Exception

            End Try
        End If

    End Sub

    ''' <summary>
    ''' Derives a file name from the enclosure URL. It takes the text after the last '/', turns
    ''' "%20" into spaces, and cuts just after the first of .mp3, .m4a, .wav, .mpeg or .mov that is
    ''' found; these are checked in that order, each by its last occurrence. It then replaces
    ''' backslash, colon, angle brackets, slash, asterisk, question mark, bar and quote with spaces.
    ''' Example: ".../show%20one.mp3?id=7" gives "show one.mp3". Extension matching is
    ''' case-sensitive.
    ''' </summary>
    Private Function FileNameFromURI(ByVal uri_to_parse As String) As String

        Dim myFileNameFromString As String

        ' A URL with no '/' gives -1, which becomes 0, so the whole string is used.
        Dim i As Integer = uri_to_parse.LastIndexOfAny(CType("/", Char()))
        i = i + 1

        ' VB's Replace returns Nothing for an empty input. A URL ending in '/' therefore reaches
        ' the Nothing branch, and DownloadEnclosure then gives up on that download.
        myFileNameFromString = Replace(uri_to_parse.Substring(i, Len(uri_to_parse.ToString()) - i), "%20", " ")

        If Not myFileNameFromString Is Nothing Then

            'First screen out anything appended to the end of the file name for ad tracking purposes
            i = myFileNameFromString.LastIndexOf(".mp3")
            If Not (i = -1) Then
                ' i + 4 keeps the four characters of the extension and drops anything after it,
                ' such as a query string.
                myFileNameFromString = myFileNameFromString.Substring(0, i + 4)
                Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
            End If

            i = myFileNameFromString.LastIndexOf(".m4a")
            If Not (i = -1) Then
                myFileNameFromString = myFileNameFromString.Substring(0, i + 4)
                Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
            End If

            i = myFileNameFromString.LastIndexOf(".wav")
            If Not (i = -1) Then
                myFileNameFromString = myFileNameFromString.Substring(0, i + 4)
                Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
            End If

            i = myFileNameFromString.LastIndexOf(".mpeg")
            If Not (i = -1) Then
                ' ".mpeg" is five characters long, hence i + 5.
                myFileNameFromString = myFileNameFromString.Substring(0, i + 5)
                Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
            End If

            i = myFileNameFromString.LastIndexOf(".mov")
            If Not (i = -1) Then
                myFileNameFromString = myFileNameFromString.Substring(0, i + 4)
                Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
            End If


            ' When no known extension is found, the full trailing text, query string included, is
            ' kept, apart from the character replacement.
            Return Regex.Replace(myFileNameFromString, "[\\:<>/\*?|""]", " ")
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Enables context menu entries according to how many rows are checked. With none checked, only
    ''' select all is enabled. With some checked, cancel, select all and select none are enabled.
    ''' With all checked, cancel and select none are enabled. An empty list leaves all three
    ''' disabled, and a button other than the right one changes nothing.
    ''' </summary>
    Private Sub lvDownloadsRightClick(ByVal e As MouseEventArgs)

        If e.Button = Windows.Forms.MouseButtons.Right Then

            tsmiCancel.Enabled = False
            tsmiSelectAll.Enabled = False
            tsmiSelectNone.Enabled = False

            'If the list isn't empty..
            If glvDownloads.Items.Count > 0 Then
                Dim CheckedCount As Integer = 0
                For Each glvi As GLItem In glvDownloads.Items
                    If glvi.SubItems(0).Checked Then CheckedCount += 1
                Next

                If CheckedCount = glvDownloads.Count Then

                    'If all items are checked, then it's fine to allow cancel/uncheck all
                    tsmiCancel.Enabled = True
                    tsmiSelectNone.Enabled = True


                ElseIf CheckedCount > 0 Then

                    'Else, if at least one item is checked, then it's OK to
                    'select all or select none
                    tsmiCancel.Enabled = True
                    tsmiSelectAll.Enabled = True
                    tsmiSelectNone.Enabled = True


                ElseIf CheckedCount = 0 Then

                    'If no items are checked, then it's OK to select all
                    tsmiSelectAll.Enabled = True

                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Counts rows whose status is none of "Queued", "Complete" or "Download Error", which in the
    ''' shown code means "In progress". Callers compare the result with MaxSimultaneousDownloads, so
    ''' a row's status text must be updated before this is called for the count to change.
    ''' </summary>
    Private Function ActiveDownloadCount() As Integer

        'This function counts the number of active downloads based
        'upon the enclosure status, which is displayed in the fourth
        'column of the glvDownloads ListView.

        Dim _cnt As Integer = 0
        For Each glvi As GLItem In glvDownloads.Items
            'Make sure we do not count an item that is queued for download
            'but not yet being actively downloaded
            'Neither do we want to count downloads that are finished (or failed)
            If glvi.SubItems(3).Text <> "Queued" AndAlso _
               glvi.SubItems(3).Text <> "Complete" AndAlso _
               glvi.SubItems(3).Text <> "Download Error" Then _cnt += 1
        Next
        Return _cnt

    End Function

    ''' <summary>
    ''' Fills the ID3 tags of a downloaded MP3 from feed data after a successful download. Only a
    ''' file whose extension is exactly ".mp3" is touched. Each field is set in its own Try so one
    ''' failing field does not stop the others, and any failure in linking or saving is ignored.
    ''' </summary>
    Private Sub ReshapeID3TagAndFileName(ByVal lfID As Integer, ByVal lfiID As Integer)

        'Alter file ID3 information using settings in LocalFeed object
        Dim i As Integer
        Dim j As Integer
        Dim ip As FileInfo

        For i = 0 To _caller._allFeeds.Count - 1

            If _caller._allFeeds(i).FeedID = lfID Then

                For j = 0 To _caller._allFeeds(i).Items.Length - 1

                    If _caller._allFeeds(i).Items(j).Deleted = False AndAlso _
                       _caller._allFeeds(i).Items(j).ItemID = lfiID Then

                        ip = New FileInfo(_caller._allFeeds(i).Items(j).EnclosureLocalPath)
                        If ip.Extension = ".mp3" Then

                            Try
                                ' Create an instance of the Id3COM class.
                                Dim mp3 As ID3COM.ID3ComTag = New ID3COM.ID3ComTagClass()

                                'Link the instance to the current MP3 file.
                                mp3.Link(ip.FullName)

                                'ADD ARTIST, ALBUM, TITLE, AND GENRE INFO
                                'Next set of tests determine if the MP3's ID3 artist information has been set.

                                'Do not need to alter artist if the is listed
                                'Alter only if the field is empty.
                                Try
                                    ' Artist is filled only when blank: from the item author, else
                                    ' the feed's managing editor, else its webmaster. If all three
                                    ' are empty, the tag stays blank.
                                    If (mp3.Artist Is Nothing) OrElse (mp3.Artist.Trim = "") Then
                                        If _caller._allFeeds(i).Items(j).Author <> "" Then
                                            mp3.Artist = _caller._allFeeds(i).Items(j).Author
                                        ElseIf _caller._allFeeds(i).ManagingEditor <> "" Then
                                            mp3.Artist = _caller._allFeeds(i).ManagingEditor
                                        ElseIf _caller._allFeeds(i).WebMaster <> "" Then
                                            mp3.Artist = _caller._allFeeds(i).WebMaster
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                                'Alter album information only if blank
                                Try
                                    If (mp3.Album Is Nothing) OrElse (mp3.Album.Trim = "") Then
                                        mp3.Album = _caller._allFeeds(i).Title
                                    End If
                                Catch ex As Exception

                                End Try

                                'Remember to check if the Item title is valid (not nothing or nonsense)
                                Try
                                    ' The title is written in every case. It becomes the enclosure
                                    ' URL when the tag already had a title and the item title is
                                    ' blank; otherwise it becomes the item title.
                                    If (mp3.Title IsNot Nothing) AndAlso (_caller._allFeeds(i).Items(j).Title.Trim = "") Then
                                        mp3.Title = _caller._allFeeds(i).Items(j).EnclosureURL
                                    Else
                                        mp3.Title = _caller._allFeeds(i).Items(j).Title
                                    End If
                                Catch ex As Exception

                                End Try

                                'IF MATCH SIGNAL IS GIVEN, REPLACE GENRE
                                Try
                                    ' The genre changes only when the feed asks for it.
                                    If _caller._allFeeds(i).ChangeGenre = True Then
                                        ' "!matchFeedTitle!" (in any letter case: the preferences
                                        ' panel writes it in lower case) means the feed title is used.
                                        If _caller._allFeeds(i).Genre.ToLower = "!matchfeedtitle!" Then
                                            mp3.Genre = _caller._allFeeds(i).Title
                                        Else
                                            mp3.Genre = _caller._allFeeds(i).Genre
                                        End If
                                    End If
                                Catch ex As Exception

                                End Try

                                'SAVE V1 TAG
                                mp3.SaveV1Tag()

                                'SAVE V2 TAG
                                mp3.SaveV2Tag()

                                mp3 = Nothing
                            Catch ex As Exception

                            End Try

                        End If
                    End If
                Next

            End If

        Next

    End Sub

    ''' <summary>
    ''' Shows "Downloading x of y" on the main form and in the tray tooltip. Here x is the number of
    ''' rows in progress (ActiveDownloadCount) and y is the number of pending URLs. Example: two
    ''' rows running and three queued give "Downloading 2 of 5". When called from another thread, it
    ''' re-runs on the UI thread.
    ''' </summary>
    Private Sub UpdateDownloadRatioDisplay(ByVal sender As Object)

        'This sub updates the download ratio display on the main form.
        'It displays format in the style (3 of 5), meaning three of five
        'total downloads compelted.
        If Not Me.InvokeRequired Then

            ' When nothing is listed or nothing is pending, the tray icon returns to normal and
            ' the label is hidden. The tray tooltip text is not changed here.
            If glvDownloads.Items.Count = 0 OrElse _requestedDownloads.Count = 0 Then

                _caller.SetSysTrayIconState(frmMain.SysTrayIconStates.Normal)

                _caller.lblDownloadingStatus.Text = ""
                _caller.lblDownloadingStatus.Visible = False
            Else

                _caller.lblDownloadingStatus.Text = "Downloading " & ActiveDownloadCount() & " of " & _requestedDownloads.Count
                'Downloading files x of x

                _caller.niSysTray.Text = _caller.lblDownloadingStatus.Text
            End If

        Else

            Dim d As New UpdateDownloadRatioDisplayDelegate(AddressOf UpdateDownloadRatioDisplay)
            Me.Invoke(d, New Object() {sender})

        End If

    End Sub

    ''' <summary>
    ''' Marks the row's item Canceled, drops its URL from the pending list, and aborts any worker
    ''' thread named with that URL. "Download Error" rows are not skipped, so their items become
    ''' Canceled as well. Removing the row is left to the caller.
    ''' </summary>
    Private Sub CancelDownload(ByVal glvi As GLItem)

        Dim i As Integer
        Dim j As Integer

        ' A completed download has nothing left to cancel and keeps its state.
        If glvi.SubItems(3).Text = "Complete" Then Exit Sub

        For i = 0 To _caller._allFeeds.Count - 1
            ' The feed is found from the ID in the Tag of the status column, and the item from the
            ' row Tag.
            If _caller._allFeeds(i).FeedID = CType(glvi.SubItems(3).Tag.ToString, Integer) Then
                For j = 0 To _caller._allFeeds(i).Items.Length - 1
                    If _caller._allFeeds(i).Items(j).ItemID = CType(glvi.Tag, Integer) Then
                        'Note enclosure state and comment
                        _caller._allFeeds(i).Items(j).EnclosureState = ILocalFeedItem.EnclosureStates.Canceled
                        _caller._allFeeds(i).Items(j).HFComment = "Download Canceled"

                        'Remove item from list of requested downloads
                        _requestedDownloads.Remove(CType(glvi.SubItems(1).Tag, String))
                        UpdateDownloadRatioDisplay(Thread.CurrentThread)
                    End If
                Next
            End If
        Next

        'Abort the download thread in this case
        Dim t As Thread = Nothing
        ' Every thread with a matching name is aborted, but only the last one found is removed
        ' from the list. A queued row has no thread, so only its item state changes.
        For i = 0 To _threadList.Count - 1
            If _threadList(i).Name = CType(glvi.SubItems(1).Tag, String) Then
                t = _threadList(i)
                _threadList(i).Abort()
            End If
        Next
        If Not t Is Nothing Then _threadList.Remove(t)

    End Sub

    ''' <summary>
    ''' Rows are collected first and removed afterwards, because removing items from the collection
    ''' a For Each is walking would break the loop.
    ''' </summary>
    Private Sub ClearCompletedDownloadsFromList()

        Dim d As New List(Of GLItem)

        For Each item As GLItem In glvDownloads.Items
            If item.SubItems(3).Text = "Complete" OrElse _
               item.SubItems(3).Text = "Download Error" Then
                d.Add(item)
            End If
        Next

        For Each i As GLItem In d
            glvDownloads.Items.Remove(i)
        Next

        glvDownloads.Refresh()

    End Sub

    Private Sub btnPauseAll_Click(ByVal sender As Object, ByVal e As System.EventArgs)

        Dim item As GlacialComponents.Controls.GLItem

        For i As Integer = 1 To 5
            item = New GlacialComponents.Controls.GLItem(glvDownloads)
            item.Text = "Root Text"
            Dim prg As New System.Windows.Forms.ProgressBar()
            item.SubItems(0).Text = "sub 0: " & i.ToString
            item.SubItems(1).Text = i.ToString
            item.SubItems(2).Control = prg
            item.SubItems(3).Text = "Queued"
            glvDownloads.Items.Add(item)
        Next


    End Sub

    Private Sub glvDownloads_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles glvDownloads.MouseDown

        lvDownloadsRightClick(e)

    End Sub

    ''' <summary>
    ''' Cancels and then removes every checked row, deferring the removal for the same enumeration
    ''' reason as in ClearCompletedDownloadsFromList.
    ''' </summary>
    Private Sub tsmiCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiCancel.Click, btnCancelSelected.Click

        Dim d As New List(Of GLItem)
        Dim e2 As New List(Of GLItem)

        For Each item As GLItem In glvDownloads.Items
            If item.SubItems(0).Checked = True Then
                CancelDownload(item)
                d.Add(item)
            End If
        Next

        For Each i As GLItem In d
            glvDownloads.Items.Remove(i)
        Next

        glvDownloads.Refresh()

    End Sub

    Private Sub tsmiSelectAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSelectAll.Click

        For Each item As GLItem In glvDownloads.Items
            item.SubItems(0).Checked = True
        Next

    End Sub

    Private Sub tsmiSelectNone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiSelectNone.Click

        For Each item As GLItem In glvDownloads.Items
            item.SubItems(0).Checked = False
        Next

    End Sub

    ''' <summary>
    ''' Cancels every row regardless of its check state and then empties the list.
    ''' </summary>
    Private Sub btnCancelAll_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancelAll.Click

        Cursor.Current = Cursors.WaitCursor

        Dim d As New List(Of GLItem)

        ' Clears every row; CancelDownload leaves a completed one's state alone.
        For Each item As GLItem In glvDownloads.Items
            CancelDownload(item)
            d.Add(item)
        Next

        For Each i As GLItem In d
            glvDownloads.Items.Remove(i)
        Next

        glvDownloads.Refresh()

        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Re-requests every non-deleted Partial item through DownloadEnclosures. The pending-URL check
    ''' there keeps an item that is already queued or running from getting a second row. An existing
    ''' file makes the worker resume with a Range request.
    ''' </summary>
    Private Sub btnResumePartialDownloads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResumePartialDownloads.Click

        Dim i As Integer
        Dim j As Integer

        'Go throught the feeds, one at a time
        For i = 0 To _caller._allFeeds.Count - 1
            For j = 0 To _caller._allFeeds(i).Items.Length - 1
                'Restart downloads that have not been deleted and were left partial.
                If _caller._allFeeds(i).Items(j).Deleted = False AndAlso _
                   _caller._allFeeds(i).Items(j).EnclosureState = ILocalFeedItem.EnclosureStates.Partial Then

                    DownloadEnclosures(Thread.CurrentThread, _caller._allFeeds(i).FeedID, _caller._allFeeds(i).Items(j).ItemID)

                End If
            Next
        Next

    End Sub

    ''' <summary>
    ''' Works like the partial resume but for Canceled items. The file an aborted worker left on
    ''' disk is resumed from its current length.
    ''' </summary>
    Private Sub btnResumeCanceledDownloads_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnResumeCanceledDownloads.Click


        Dim i As Integer
        Dim j As Integer

        'Go throught the feeds, one at a time
        For i = 0 To _caller._allFeeds.Count - 1
            For j = 0 To _caller._allFeeds(i).Items.Length - 1
                'Restart downloads that have not been deleted and were canceled.
                If _caller._allFeeds(i).Items(j).Deleted = False AndAlso _
                    _caller._allFeeds(i).Items(j).EnclosureState = ILocalFeedItem.EnclosureStates.Canceled Then

                    DownloadEnclosures(Thread.CurrentThread, _caller._allFeeds(i).FeedID, _caller._allFeeds(i).Items(j).ItemID)

                End If
            Next
        Next


    End Sub

    ''' <summary>
    ''' Saves the new check state. Turning it off also clears rows that have already finished, since
    ''' rows that finish later are removed as they settle.
    ''' </summary>
    Private Sub tsmiClearCompetedDownloadsToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles tsmiShowCompetedDownloads.Click

        My.Settings.showCompletedDownloads = tsmiShowCompetedDownloads.Checked
        My.Settings.Save()

        tsbClearCompletedDownloads.Visible = My.Settings.showCompletedDownloads

        If My.Settings.showCompletedDownloads = False Then
            ClearCompletedDownloadsFromList()
        End If

    End Sub


    ''' <summary>
    ''' Removes finished and failed rows on demand while completed downloads are being shown.
    ''' </summary>
    Private Sub tsbClearCompletedDownloads_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tsbClearCompletedDownloads.Click

        ClearCompletedDownloadsFromList()

    End Sub

#End Region
End Class
