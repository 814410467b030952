''' <summary>
''' A settings dialog for one Device. On load it copies the device's name, sync directory,
''' subdirectory option and sync flags into the controls. OK writes them back onto the same object.
''' When the dialog was opened for a new device, OK also finishes the association through the
''' device's parent. The key handler keeps illegal path characters out of the subdirectory box, and
''' the disassociate button removes the device through its parent after confirmation.
''' </summary>
Public Class DevicesPanel

    ''' <summary>
    ''' The device being edited. Saving assigns straight onto this object, so nothing is buffered
    ''' between load and OK.
    ''' </summary>
    Private _deviceOfInterest As Device

    ''' <summary>
    ''' Only the two-argument constructor can set this. When True, OK completes the pending
    ''' association after saving.
    ''' </summary>
    Private _bAddingNewDevice As Boolean = False
    Sub New(ByRef DeviceOfInterest As Device)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _deviceOfInterest = DeviceOfInterest

    End Sub

    Sub New(ByRef DeviceOfInterest As Device, ByVal AddingNewDevice As Boolean)

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

        _deviceOfInterest = DeviceOfInterest
        _bAddingNewDevice = AddingNewDevice
    End Sub
    Private Sub DevicesPanel_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Text = _deviceOfInterest.Name & " Settings"
        ShowMP3Settings()
    End Sub
    Private Sub ShowMP3Settings()


        txtDeviceName.Text = _deviceOfInterest.Name

        ' ":\" is the stored value for no subdirectory and appears as an empty box.
        ' SaveMP3Settings writes ":\" back when the box is blank, so the two stay symmetric.
        If _deviceOfInterest.SyncDir = ":\" Then
            txtDeviceSubDir.Text = ""
        Else
            txtDeviceSubDir.Text = _deviceOfInterest.SyncDir
        End If

        ' Feed and Genre both tick cbxAnd and select their radio button. Any other value unticks
        ' cbxAnd and leaves the radio buttons as designed.
        Select Case _deviceOfInterest.SubDirectoryOption
            Case Device.SubDirectoryOptions.Feed
                cbxAnd.Checked = True
                rbFeedSubDir.Checked = True
            Case Device.SubDirectoryOptions.Genre
                cbxAnd.Checked = True
                rbGenreSubDir.Checked = True
            Case Else
                cbxAnd.Checked = False
        End Select

        cbxSyncOnMount.Checked = _deviceOfInterest.AutoSync
        cbxMirrorDeletes.Checked = _deviceOfInterest.MirrorDelete

    End Sub
    Private Function SaveMP3Settings() As Boolean

        _deviceOfInterest.Name = txtDeviceName.Text.Trim

        If txtDeviceSubDir.Text.Trim = "" Then
            _deviceOfInterest.SyncDir = ":\"
        Else
            ' Trailing backslashes are stripped after trimming spaces, so " Music\Pods\\ " is
            ' stored as "Music\Pods".
            _deviceOfInterest.SyncDir = txtDeviceSubDir.Text.Trim.TrimEnd("\"c)
        End If

        ' With cbxAnd ticked, anything other than the Feed radio button being checked is saved as
        ' Genre.
        If cbxAnd.Checked = True Then
            If rbFeedSubDir.Checked = True Then
                _deviceOfInterest.SubDirectoryOption = Device.SubDirectoryOptions.Feed
            Else
                _deviceOfInterest.SubDirectoryOption = Device.SubDirectoryOptions.Genre
            End If
        Else
            _deviceOfInterest.SubDirectoryOption = Device.SubDirectoryOptions.None
        End If
        _deviceOfInterest.AutoSync = cbxSyncOnMount.Checked
        _deviceOfInterest.MirrorDelete = cbxMirrorDeletes.Checked
        ' Always True, so btnOK_Click always continues past the save.
        Return True
    End Function
    Private Sub rbSyncToSubdir_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtDeviceSubDir.Enabled = True
    End Sub
    Private Sub rbSyncToRoot_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs)
        txtDeviceSubDir.Enabled = False
    End Sub
    Private Sub txtDeviceSubDir_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtDeviceSubDir.KeyPress

        ' A backslash is refused only while the trimmed box is empty, which blocks a leading
        ' backslash. Backslashes typed later are allowed so nested folders can be entered.
        If CType(e.KeyChar, String) = "\" Then
            If txtDeviceSubDir.Text.Trim = "" Then
                e.Handled = True
            End If
        End If

        If CType(e.KeyChar, String) = "|" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = "/" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = "?" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = ":" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = ">" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = "<" Then
            e.Handled = True
        End If
        If CType(e.KeyChar, String) = "*" Then
            e.Handled = True
        End If
        ' Chr(34) is the double-quote character.
        If e.KeyChar = Chr(34) Then
            e.Handled = True
        End If

        ' Any rejected key shows the tip 50 pixels right of and below the box for 5000 ms. Any
        ' accepted key hides it again.
        If e.Handled Then
            tipDeviceSubDir.Show("The subdirectory may not begin with \ or contain the following characters:" + vbNewLine + "/ : * ? "" < > |", Me, txtDeviceSubDir.Location.X + 50, txtDeviceSubDir.Location.Y + 50, 5000)
        Else
            tipDeviceSubDir.Hide(Me)
        End If
    End Sub
    Private Sub btnDeleteDevice_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Dim warningResult As System.Windows.Forms.DialogResult

        warningResult = MessageBox.Show("Are you sure you want to delete this device?", "Confirm delete...", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button2)
        If warningResult = Windows.Forms.DialogResult.Yes Then

            _deviceOfInterest.DisassociateDevice()

        End If
        Me.Close()

    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If Me.SaveMP3Settings Then
            ' The association is completed by device ID only after the settings have been written
            ' to the device.
            If _bAddingNewDevice Then
                'Now that the user has saved the settings, finish associating the device
                _deviceOfInterest._parent.FinishDeviceAssociation(_deviceOfInterest.DeviceID)
            End If
            Me.Close()
        End If
    End Sub


    ''' <summary>
    ''' The subdirectory radio buttons can only be changed while cbxAnd is ticked, matching how
    ''' SaveMP3Settings ignores them otherwise.
    ''' </summary>
    Private Sub cbxAnd_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbxAnd.CheckedChanged

        gbSubDirectories.Enabled = cbxAnd.Checked

    End Sub

    Private Sub btnDeleteAssociation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteAssociation.Click

        Dim warningResult As System.Windows.Forms.DialogResult

        ' Here Yes is the default button, unlike the delete-device prompt, whose default is No.
        warningResult = MessageBox.Show("Are you sure you want to delete the device association?", "Confirm Disassociation", MessageBoxButtons.YesNo, MessageBoxIcon.Question, MessageBoxDefaultButton.Button1)
        If warningResult = Windows.Forms.DialogResult.Yes Then
            _deviceOfInterest._parent.DissassociateDevice(_deviceOfInterest.DeviceID)

            ' The dialog closes only on Yes. Answering No leaves it open with its edits unsaved.
            Me.Close()

        End If

    End Sub
End Class
