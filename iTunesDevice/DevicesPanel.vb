''' <summary>
''' A settings form for one Device's iTunes sync options: auto-sync, playlist creation by feed or
''' genre, deleting one-starred files, and re-encoding with a chosen iTunes encoder. On load it
''' fills the encoder list from the iTunes application and then copies the device's values into the
''' controls. The list must be filled first, because the device's encoding is matched against its
''' items. OK writes the controls back onto the same Device object. When the form was opened for a
''' new device, OK then asks the device's parent to finish the association. The delete-association
''' button disassociates the device after a Yes answer.
''' </summary>
Public Class DevicesPanel

    Private _deviceOfInterest As Device
    Private _itApp As iTunesLib.iTunesApp
    ''' <summary>
    ''' When True, OK also completes the device association after saving.
    ''' </summary>
    Private _bAddingNewDevice As Boolean = False


    ''' <summary>
    ''' Used to edit an existing device, so the adding flag stays False and OK only saves.
    ''' </summary>
    Public Sub New(ByRef DeviceOfInterest As Device)


        InitializeComponent()

        _deviceOfInterest = DeviceOfInterest
        _itApp = New iTunesLib.iTunesAppClass

    End Sub

    Public Sub New(ByRef DeviceOfInterest As Device, ByVal AddingNewDevice As Boolean)

        InitializeComponent()

        _itApp = New iTunesLib.iTunesAppClass
        _deviceOfInterest = DeviceOfInterest
        _bAddingNewDevice = AddingNewDevice
    End Sub


    Private Sub DevicesPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Binding must precede ShowITunesSettings, which selects the device's encoder by matching
        ' names in the combo.
        BindCBOIPodEncoding()
        ShowITunesSettings()

    End Sub

    Private Sub BindCBOIPodEncoding()

        Me.cboITLibEncoding.Items.Clear()
        ' The loop runs from 1 to Count, matching the indexing of the iTunes Encoders collection.
        For i As Integer = 1 To Me._itApp.Encoders.Count
            Me.cboITLibEncoding.Items.Add(Me._itApp.Encoders.Item(i).Name)
        Next
        ' The first encoder is the default and stays selected when the device's encoding matches
        ' no name.
        Me.cboITLibEncoding.SelectedIndex = 0

    End Sub

    Private Sub ShowITunesSettings()


        Me.cbxAutoSyncITLib.Checked = _deviceOfInterest.AutoSync
        ' Both radio buttons are re-enabled here because Case Else disables them.
        Me.rbFeedPlaylist.Enabled = True
        Me.rbGenrePlaylist.Enabled = True

        Select Case _deviceOfInterest.CreatePlaylists
            Case Device.PlaylistOptions.Feed
                Me.cbxCreateITLibPlaylists.Checked = True
                Me.rbFeedPlaylist.Checked = True
            Case Device.PlaylistOptions.Genre
                Me.cbxCreateITLibPlaylists.Checked = True
                Me.rbGenrePlaylist.Checked = True

            ' Any other value, including None, unchecks the option and leaves neither radio button
            ' checked.
            Case Else
                Me.cbxCreateITLibPlaylists.Checked = False
                Me.rbFeedPlaylist.Enabled = False
                Me.rbGenrePlaylist.Enabled = False
        End Select

        Me.cbxDeleteOneStaredFiles.Checked = _deviceOfInterest.DeleteOneStaredFiles


        ' The string "none" marks no re-encoding; otherwise Encoding holds an encoder name.
        If _deviceOfInterest.Encoding = "none" Then
            Me.cbxReencodeITLibFiles.Checked = False
        Else
            Me.cbxReencodeITLibFiles.Checked = True
            For Each x As Object In Me.cboITLibEncoding.Items
                If CStr(x) = _deviceOfInterest.Encoding Then
                    Me.cboITLibEncoding.SelectedItem = x

                End If

            Next

        End If

    End Sub

    Private Sub SaveITunesSettings()

        _deviceOfInterest.AutoSync = Me.cbxAutoSyncITLib.Checked

        ' If the box is checked but neither radio button is, CreatePlaylists keeps its previous
        ' value.
        If Me.cbxCreateITLibPlaylists.Checked Then
            If Me.rbFeedPlaylist.Checked Then
                _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.Feed
            End If
            If Me.rbGenrePlaylist.Checked Then
                _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.Genre
            End If

        Else
            _deviceOfInterest.CreatePlaylists = Device.PlaylistOptions.None
        End If

        _deviceOfInterest.DeleteOneStaredFiles = Me.cbxDeleteOneStaredFiles.Checked

        ' The selected encoder's name is stored; with no match at load time this is the first
        ' encoder.
        If Me.cbxReencodeITLibFiles.Checked Then
            _deviceOfInterest.Encoding = Me.cboITLibEncoding.SelectedItem.ToString
        Else
            _deviceOfInterest.Encoding = "none"
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        SaveITunesSettings()

        ' Settings are saved before the association is finished, so the parent sees the edited
        ' values.
        If _bAddingNewDevice Then
            _deviceOfInterest._parent.FinishDeviceAssociation(_deviceOfInterest.DeviceID)
        End If

        Me.Close()

    End Sub

    Private Sub btnDeleteITunesLibrary_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim result As DialogResult
        result = MessageBox.Show("Are you sure you want to delete this device?", "Confirm delete...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)

        If result = DialogResult.Yes Then
            _deviceOfInterest.DisassociateDevice()
        End If

        Me.Close()
    End Sub

    ''' <summary>
    ''' The playlist style choices are usable only while playlist creation is on.
    ''' </summary>
    Private Sub cbxCreateITLibPlaylists_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxCreateITLibPlaylists.CheckedChanged
        Me.rbFeedPlaylist.Enabled = Me.cbxCreateITLibPlaylists.Checked
        Me.rbGenrePlaylist.Enabled = Me.cbxCreateITLibPlaylists.Checked
    End Sub

    Private Sub cbxReencodeITLibFiles_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cbxReencodeITLibFiles.CheckedChanged
        Me.cboITLibEncoding.Enabled = Me.cbxReencodeITLibFiles.Checked
    End Sub

    Private Sub btnDeleteITLib_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteITLib.Click

        Dim result As DialogResult
        ' Yes is the default button; the form closes only on Yes, so No returns to the panel.
        result = MessageBox.Show("Are you sure you want to delete this association?", "Confirm Disassociation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)

        If result = DialogResult.Yes Then
            _deviceOfInterest.DisassociateDevice()
            Me.Close()
        End If

    End Sub
End Class
