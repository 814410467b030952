''' <summary>
''' Collects a feed URL, subscribes to it through Feed and reports the outcome to the FeedsPanel
''' that opened the dialog by setting that panel's _feedSubscriptionResult before closing. OK runs
''' Subscribe, which loads, adds and checks the feed; on success the new feed's id is then found by
''' URL in frmMain._dsHF.feeds. Cancel reports Canceled with id 0. The skip-download checkbox is
''' restored from My.Settings on load and saved there after a successful subscription.
''' </summary>
Public Class AddFeedDialog
    Private _caller As FeedsPanel

    ' constructor
    Public Sub New(ByVal Caller As FeedsPanel)
        InitializeComponent()
        _caller = Caller

    End Sub

    Public Sub New(ByVal Caller As FeedsPanel, ByVal FeedURL As String)
        InitializeComponent()
        _caller = Caller
        ' Prefills the URL box so the user only has to confirm it.
        Me.txtNewFeedURL.Text = FeedURL
    End Sub


    Private Sub AddFeedDialog_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        cbxSkipDownload.Checked = My.Settings.skipDownloadsLastChoice
    End Sub

    Private Enum SubscriptionsResults
        Success
        Failure
    End Enum

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim b As Boolean
        Dim SubscribeResult As SubscriptionsResults

        Dim drFeed() As HappyFishDataSource.dsHappyFish.feedsRow

        SubscribeResult = Subscribe()
        b = SubscribeResult = SubscriptionsResults.Success
        ' The row is found by the trimmed URL with single quotes doubled for the filter
        ' expression: a'b becomes 'a''b'. The first match supplies the feed id.
        If b Then
            'A new feed subscription occured -- the feed table was updated.
            drFeed = CType(frmMain._dsHF.feeds.Select("feedurl = '" + Me.txtNewFeedURL.Text.Trim().Replace("'", "''") + "'"), HappyFishDataSource.dsHappyFish.feedsRow())

            'Notify the caller about the subscription results.
            If Me.cbxSkipDownload.Checked Then
                _caller._feedSubscriptionResult = New FeedSubscriptionResult(FeedSubscriptionResult.SubscriptionResults.SuccessSkipDownload, drFeed(0).feedid)
            Else
                _caller._feedSubscriptionResult = New FeedSubscriptionResult(FeedSubscriptionResult.SubscriptionResults.SuccessDoDownload, drFeed(0).feedid)
            End If

            ' Save the current settings.
            My.Settings.skipDownloadsLastChoice = cbxSkipDownload.Checked

            Me.Close()
        Else
            ' On failure the dialog stays open and the caller's result is left unset, so the user
            ' can correct the URL or cancel.
            Return
        End If

    End Sub

    ''' <summary>
    ''' Loads the feed at the entered URL (a URL that does not load gets the feed's own message),
    ''' adds it and checks it for its items, cataloguing their enclosures without downloading them
    ''' when cbxSkipDownload is checked. Refused while a feed check or another subscription runs.
    ''' </summary>
    Private Function Subscribe() As SubscriptionsResults
        If frmMain._feedCheckOrSubscriptionInProgress Then
            MessageBox.Show("Please try your request again once the current feed check is complete.", "Feed Check In Progress", MessageBoxButtons.OK, MessageBoxIcon.Information)
            Return SubscriptionsResults.Failure
        End If

        ' The flag is set only after the check above. The Finally block clears it and resets the
        ' cursor on every exit, including early returns and exceptions.
        frmMain._feedCheckOrSubscriptionInProgress = True
        Cursor.Current = Cursors.WaitCursor
        Try
            Dim f As New Feed(frmMain, AddressOf frmMain.DelegateUpdateTable, Me.txtNewFeedURL.Text.Trim(), True, frmMain._proxyUserName, frmMain._proxyPassword)
            If Not f.FeedLoadSucceeded Then Return SubscriptionsResults.Failure

            Dim newFeedID As Integer = f.AddFeed(frmMain._appSettings, frmMain._dsHF, frmMain._dsConfig.taFeeds, frmMain._dsConfig.taFeedCats)
            ' A new feed id of 0 counts as a failed add, so the feed is not checked.
            If newFeedID = 0 Then Return SubscriptionsResults.Failure

            ' Passing the checkbox value lets the check catalogue enclosures without downloading
            ' them.
            f.CheckFeed(newFeedID, frmMain._dsHF.items, cbxSkipDownload.Checked, True, frmMain._dsHF, frmMain._dsConfig.taFeeds, _
                        frmMain._dsConfig.taFeedCats, frmMain._dsConfig.taItems, frmMain._dsConfig.taItemCats, frmMain._dsConfig.taItemSyncs)
            Return SubscriptionsResults.Success
        Finally
            Cursor.Current = Cursors.Default
            frmMain._feedCheckOrSubscriptionInProgress = False
        End Try
    End Function

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Id 0 goes with Canceled because no feed was added.
        _caller._feedSubscriptionResult = New FeedSubscriptionResult(FeedSubscriptionResult.SubscriptionResults.Canceled, 0)
        Me.Close()
    End Sub

End Class
