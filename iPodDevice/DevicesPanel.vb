''' <summary>
''' Settings of one iPod: auto-sync, feed or genre playlists, removal of one-star tracks and
''' re-encoding. Only OK writes to the device, so Cancel leaves it unchanged.
''' </summary>
Public Class DevicesPanel

    Private _deviceOfInterest As Device
    Private _itApp As iTunesLib.iTunesApp

    Public Sub New(ByRef DeviceOfInterest As Device)

        InitializeComponent()

        _deviceOfInterest = DeviceOfInterest
        ' Creates an iTunes COM application object; in the code shown it only supplies the encoder
        ' names listed in the combo box.
        _itApp = New iTunesLib.iTunesAppClass

    End Sub

    Private Sub DevicesPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = _deviceOfInterest.Name & " Settings"
        ' Encoders are listed first so the stored encoder name can be selected among them.
        BindCBOIPodEncoding()
        ShowIPodSettings()

    End Sub

    Private Sub BindCBOIPodEncoding()

        Me.cboIPodEncoding.Items.Clear()
        ' iTunes collections are indexed from 1, so the loop runs from 1 to Count inclusive.
        For i As Integer = 1 To Me._itApp.Encoders.Count
            Me.cboIPodEncoding.Items.Add(Me._itApp.Encoders.Item(i).Name)
        Next
        ' The first encoder is the default, and it stays selected if the stored name matches none
        ' of the listed encoders; OK would then save that first name.
        Me.cboIPodEncoding.SelectedIndex = 0

    End Sub

    Private Sub ShowIPodSettings()

        Me.cbxAutoSyncIPod.Checked = _deviceOfInterest.AutoSync

        Select Case _deviceOfInterest.CreatePlaylists
            Case Device.PlaylistOptions.Feed
                Me.cbxCreateIPodPlaylists.Checked = True
                Me.rbFeedPlaylist.Checked = True
            Case Device.PlaylistOptions.Genre
                Me.cbxCreateIPodPlaylists.Checked = True
                Me.rbGenrePlaylist.Checked = True
            ' Any value other than Feed or Genre shows as unchecked. The radio buttons are
            ' disabled here directly because setting Checked to the value it already has raises no
            ' CheckedChanged event.
            Case Else
                Me.cbxCreateIPodPlaylists.Checked = False
                Me.rbFeedPlaylist.Enabled = False
                Me.rbGenrePlaylist.Enabled = False
        End Select

        Me.cbxDeleteOneStaredFiles.Checked = _deviceOfInterest.DeleteOneStaredFiles

        ' "none" means the files are copied as they are.
        If _deviceOfInterest.Encoding = "none" Then
            Me.cbxReencodeIPodFiles.Checked = False
        Else
            Me.cbxReencodeIPodFiles.Checked = True
            ' The loop does not stop at a match, so if two encoders share a name, the last one
            ' listed ends up selected.
            For Each x As Object In Me.cboIPodEncoding.Items
                If CStr(x) = _deviceOfInterest.Encoding Then
                    Me.cboIPodEncoding.SelectedItem = x
                End If
            Next
        End If

    End Sub

    Private Sub SaveIPodSettings()

        _deviceOfInterest.AutoSync = Me.cbxAutoSyncIPod.Checked

        If Me.cbxCreateIPodPlaylists.Checked Then
            If Me.rbFeedPlaylist.Checked Then
                _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.Feed
            Else
                _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.Genre
            End If
        Else
            _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.None
        End If

        _deviceOfInterest.DeleteOneStaredFiles = Me.cbxDeleteOneStaredFiles.Checked

        If Me.cbxReencodeIPodFiles.Checked Then
            ' Stores the encoder's display name, the same text ShowIPodSettings compares against
            ' when the panel opens again.
            _deviceOfInterest.Encoding = Me.cboIPodEncoding.SelectedItem.ToString
        Else
            _deviceOfInterest.Encoding = "none"
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        SaveIPodSettings()
        Me.Close()
    End Sub

    Private Sub cbxCreateIPodPlaylists_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxCreateIPodPlaylists.CheckedChanged
        ' This keeps the playlist type selectable only while playlist creation is checked, both
        ' after loading and when the user toggles it.
        Me.rbFeedPlaylist.Enabled = Me.cbxCreateIPodPlaylists.Checked
        Me.rbGenrePlaylist.Enabled = Me.cbxCreateIPodPlaylists.Checked
    End Sub

    Private Sub cbxReencodeIPodFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxReencodeIPodFiles.CheckedChanged
        Me.cboIPodEncoding.Enabled = Me.cbxReencodeIPodFiles.Checked
    End Sub

    Private Sub btnDeleteIPod_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteIPod.Click

        Dim result As DialogResult
        ' Button1 makes Yes the default answer.
        result = MessageBox.Show("Are you sure you want to delete this association?", "Confirm Disassociation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        If result = DialogResult.Yes Then
            ' Disassociating closes the panel without calling SaveIPodSettings, so edits made in
            ' this panel are not written to the device.
            _deviceOfInterest.DisassociateDevice()
            Me.Close()
        End If

    End Sub
End Class
