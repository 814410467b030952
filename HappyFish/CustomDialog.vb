''' <summary>
''' A message box with a check box under its text ("In the future, always download missing files."):
''' the answer says which button was pressed and whether the box was checked.
''' </summary>
Public Class CustomDialog
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The four answers combine the button pressed with the check box state, so callers learn about
    ''' the box only through them.
    ''' </summary>
    Public Enum CustomDialogResults
        Yes
        No
        YesAndAlwaysDownload
        NoAndAlwaysDownload
    End Enum

    Private picIcon As New PictureBox
    Private lblText As New Label
    Private cbxCheck As New CheckBox
    Private flpButtons As New FlowLayoutPanel
    Private btnYes As New Button
    Private btnNo As New Button

    ''' <summary>
    ''' The constructor is private, so instances are made only by Show, which reads the answer
    ''' before the dialog is disposed.
    ''' </summary>
    Private Sub New(ByVal text As String, ByVal caption As String, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton, ByVal checkboxText As String)
        Me.Text = caption
        Me.FormBorderStyle = FormBorderStyle.FixedDialog
        Me.StartPosition = FormStartPosition.CenterScreen
        ' There is no control box and no CancelButton, so Esc does not close the form; Show treats
        ' any result other than Yes as No.
        Me.ControlBox = False
        Me.ShowInTaskbar = False
        ' Grow-and-shrink sizing with 12 pixels of padding makes the form fit around the controls
        ' placed below.
        Me.AutoSize = True
        Me.AutoSizeMode = AutoSizeMode.GrowAndShrink
        Me.Padding = New Padding(12)

        ' MessageBoxIcon.None, or any value not listed, leaves the picture empty while the text
        ' still starts at x 60.
        Select Case icon
            Case MessageBoxIcon.Question
                picIcon.Image = SystemIcons.Question.ToBitmap
            Case MessageBoxIcon.Information
                picIcon.Image = SystemIcons.Information.ToBitmap
            Case MessageBoxIcon.Warning
                picIcon.Image = SystemIcons.Warning.ToBitmap
            Case MessageBoxIcon.Error
                picIcon.Image = SystemIcons.Error.ToBitmap
        End Select
        picIcon.SizeMode = PictureBoxSizeMode.AutoSize
        picIcon.Location = New Point(12, 12)

        lblText.Text = text
        ' The text is measured wrapped at 360 pixels, so long text makes the label taller instead
        ' of the form wider.
        lblText.Size = TextRenderer.MeasureText(text, lblText.Font, New Size(360, 0), TextFormatFlags.WordBreak)
        lblText.Location = New Point(60, 12)

        cbxCheck.Text = checkboxText
        cbxCheck.AutoSize = True
        ' The box sits 12 pixels under whichever is lower, text or icon; with a label bottom of 60
        ' and an icon bottom of 44, it goes at y 72.
        cbxCheck.Location = New Point(60, Math.Max(lblText.Bottom, picIcon.Bottom) + 12)

        btnYes.Text = "&Yes"
        btnYes.DialogResult = Windows.Forms.DialogResult.Yes
        btnNo.Text = "&No"
        btnNo.DialogResult = Windows.Forms.DialogResult.No
        flpButtons.AutoSize = True
        flpButtons.AutoSizeMode = AutoSizeMode.GrowAndShrink
        flpButtons.Controls.Add(btnYes)
        flpButtons.Controls.Add(btnNo)
        flpButtons.Location = New Point(60, cbxCheck.Bottom + 12)

        Me.Controls.AddRange(New Control() {picIcon, lblText, cbxCheck, flpButtons})
        ' Only Button2 makes No the default; any other choice makes Yes the default.
        If defaultButton = MessageBoxDefaultButton.Button2 Then
            Me.AcceptButton = btnNo
            Me.ActiveControl = btnNo
        Else
            Me.AcceptButton = btnYes
            Me.ActiveControl = btnYes
        End If
    End Sub

    ''' <summary>
    ''' Shows the question with Yes and No buttons (the only buttons callers ask for) and the check
    ''' box, and waits for the answer.
    ''' </summary>
    Public Shared Shadows Function Show(ByVal text As String, ByVal caption As String, ByVal buttons As MessageBoxButtons, ByVal icon As MessageBoxIcon, ByVal defaultButton As MessageBoxDefaultButton, ByVal checkboxText As String) As CustomDialogResults
        ' The Using block disposes the form on return, so the check box is read inside the block,
        ' before disposal.
        Using dlg As New CustomDialog(text, caption, icon, defaultButton, checkboxText)
            Dim answer As DialogResult = dlg.ShowDialog()
            If answer = Windows.Forms.DialogResult.Yes Then
                Return If(dlg.cbxCheck.Checked, CustomDialogResults.YesAndAlwaysDownload, CustomDialogResults.Yes)
            Else
                Return If(dlg.cbxCheck.Checked, CustomDialogResults.NoAndAlwaysDownload, CustomDialogResults.No)
            End If
        End Using
    End Function

End Class
