''' <summary>
''' Pops up a list of newly found feed item titles that slides up onto the bottom of the primary
''' screen's working area and later slides down and closes. The constructor fills the list from the
''' caller's feeds, then starts tmrMove; the close button and tmrDismiss both reuse
''' MoveOntoScreenWindow to slide the window out. The dialog notifies the caller when it is
''' dismissed, and clicking a title hands that title to the caller. The user can drag the window by
''' its body or pin it so it does not auto-dismiss.
''' </summary>
Public Class FeedCheckResultDialog

    Dim _newItemIDs As List(Of Integer)
    Dim _totalTicks As Integer = 0
    Dim _caller As frmMain
    Dim _bFadeIn As Boolean = True
    Dim _downPoint As Point = Point.Empty
    Dim _originalLocation As Point = Point.Empty
    Dim _closeInsteadOfMove As Boolean = False

    Public Sub New(ByVal Caller As frmMain, ByVal lfiIDs As List(Of Integer))
        InitializeComponent()
        _newItemIDs = lfiIDs

        _caller = Caller
        ShowItems()
        MoveOntoScreenWindow(True)

    End Sub

    ''' <summary>
    ''' Titles are added in the caller's feed and item order, not in ID order. Any duplicate ID in
    ''' the list adds the matching title again.
    ''' </summary>
    Private Sub ShowItems()
        lbNewFeedItems.BeginUpdate()

        ' With nothing to show, the list gets a disabled placeholder instead, so a click cannot
        ' send that text to the caller.
        If _newItemIDs Is Nothing OrElse _newItemIDs.Count = 0 Then
            lbNewFeedItems.Items.Add("No new items")
            lbNewFeedItems.Enabled = False
            lbNewFeedItems.EndUpdate()
            Return
        End If

        For idxFeeds As Integer = 0 To _caller._allFeeds.Count - 1
            For idxItems As Integer = 0 To _caller._allFeeds(idxFeeds).Items.Length - 1
                For Each lfiID As Integer In _newItemIDs
                    If _caller._allFeeds(idxFeeds).Items(idxItems).ItemID = lfiID Then lbNewFeedItems.Items.Add(_caller._allFeeds(idxFeeds).Items(idxItems).Title)
                Next
            Next
        Next

        lbNewFeedItems.EndUpdate()

        Return

    End Sub

    ''' <summary>
    ''' When sliding out, a window whose location no longer matches the one recorded at the end of
    ''' the slide-in is closed on the next tick instead. Before the slide-in finishes, that recorded
    ''' location is still Point.Empty.
    ''' </summary>
    Private Sub MoveOntoScreenWindow(ByVal bIn As Boolean)

        _bFadeIn = bIn

        tmrMove.Interval = 5
        tmrMove.Enabled = True
        If Not bIn AndAlso Me.Location <> _originalLocation Then
            _closeInsteadOfMove = True
        End If

        Return

    End Sub

    ''' <summary>
    ''' Slides the window up by a few pixels a tick until it stands on the bottom of the working
    ''' area (where it is then left), or down until it is below it, and then closes it. A window
    ''' the user dragged elsewhere is closed at once.
    ''' </summary>
    Private Sub tmrMove_Tick(sender As Object, e As EventArgs) Handles tmrMove.Tick
        Const stepPixels As Integer = 2
        Dim wa As Rectangle = Screen.PrimaryScreen.WorkingArea

        If _closeInsteadOfMove Then
            tmrMove.Enabled = False
            Me.Close()
        ElseIf _bFadeIn Then
            ' Example: with wa.Bottom 1040 and Height 200, the target Top is 840. At Top 841, 839
            ' is not above 840, so the window snaps to 840 instead of overshooting.
            If Me.Top - stepPixels > wa.Bottom - Me.Height Then
                Me.Top -= stepPixels
            Else
                Me.Top = wa.Bottom - Me.Height
                tmrMove.Enabled = False
                ' This recorded location is how a later slide-out tells that the user dragged the
                ' window.
                _originalLocation = Me.Location
            End If
        Else
            If Me.Top < wa.Bottom Then
                Me.Top += stepPixels
            Else
                tmrMove.Enabled = False
                Me.Close()
            End If
        End If

        Return

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        _caller.FeedCheckResultsDismissed()
        If _caller._persistentDownloadMonitorPanel.glvDownloads.Items.Count = 0 Then _caller.SetSysTrayIconState(frmMain.SysTrayIconStates.Normal)

        ' Stops the auto-dismiss so it cannot call the slide-out again.
        tmrDismiss.Enabled = False

        MoveOntoScreenWindow(False)

        Return

    End Sub

    Private Sub tmrDismiss_Tick(sender As Object, e As EventArgs) Handles tmrDismiss.Tick
        MoveOntoScreenWindow(False)
        Return

    End Sub

    Private Sub btnStayRelease_Click(sender As Object, e As EventArgs) Handles btnStayRelease.Click

        If btnStayRelease.ImageIndex = 0 Then
            btnStayRelease.ImageIndex = 1
        Else
            btnStayRelease.ImageIndex = 0
        End If

        ' Image index 0 means released: auto-dismiss runs. Index 1 means pinned: the window stays.
        tmrDismiss.Enabled = btnStayRelease.ImageIndex = 0

        Return

    End Sub

    Private Sub lbNewFeedItems_SelectedIndexChanged(sender As Object, e As EventArgs) Handles lbNewFeedItems.SelectedIndexChanged
        If Not (lbNewFeedItems.SelectedItem Is Nothing) Then _caller.ShowNewItemFromFeedCheckResultsDialog(lbNewFeedItems.SelectedItem.ToString)
        Return

    End Sub

    Private Sub FeedCheckResultDialog_MouseMove(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove

        ' Point.Empty marks that no left-button drag is in progress.
        If _downPoint = Point.Empty Then Return

        ' _downPoint is the press offset inside the form. A press at (10,5) with the cursor now at
        ' (14,5) moves the form 4 pixels right.
        Dim newLocation As New Point(Me.Left + e.X - _downPoint.X, Me.Top + e.Y - _downPoint.Y)
        Me.Location = newLocation

        Return

    End Sub

    Private Sub FeedCheckResultDialog_MouseUp(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseUp
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        _downPoint = Point.Empty

        Return

    End Sub

    Private Sub FeedCheckResultDialog_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseDown
        If e.Button <> Windows.Forms.MouseButtons.Left Then Return
        _downPoint = New Point(e.X, e.Y)

        Return

    End Sub

End Class
