<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DevicesPanel
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.btnDeleteAssociation = New System.Windows.Forms.Button()
        Me.txtDeviceName = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cbxSyncOnMount = New System.Windows.Forms.CheckBox()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cbxAnd = New System.Windows.Forms.CheckBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.gbSubDirectories = New System.Windows.Forms.GroupBox()
        Me.rbFeedSubDir = New System.Windows.Forms.RadioButton()
        Me.rbGenreSubDir = New System.Windows.Forms.RadioButton()
        Me.txtDeviceSubDir = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.btnOK = New System.Windows.Forms.Button()
        Me.tipDeviceSubDir = New System.Windows.Forms.ToolTip(Me.components)
        Me.cbxMirrorDeletes = New System.Windows.Forms.CheckBox()
        Me.GroupBox1.SuspendLayout()
        Me.gbSubDirectories.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnDeleteAssociation
        '
        Me.btnDeleteAssociation.Location = New System.Drawing.Point(333, 11)
        Me.btnDeleteAssociation.Name = "btnDeleteAssociation"
        Me.btnDeleteAssociation.Size = New System.Drawing.Size(125, 23)
        Me.btnDeleteAssociation.TabIndex = 41
        Me.btnDeleteAssociation.Text = "Delete Association"
        Me.btnDeleteAssociation.UseVisualStyleBackColor = True
        '
        'txtDeviceName
        '
        Me.txtDeviceName.Location = New System.Drawing.Point(56, 13)
        Me.txtDeviceName.Name = "txtDeviceName"
        Me.txtDeviceName.Size = New System.Drawing.Size(271, 20)
        Me.txtDeviceName.TabIndex = 40
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(12, 16)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(38, 13)
        Me.Label6.TabIndex = 39
        Me.Label6.Text = "Name:"
        '
        'cbxSyncOnMount
        '
        Me.cbxSyncOnMount.Location = New System.Drawing.Point(15, 180)
        Me.cbxSyncOnMount.Name = "cbxSyncOnMount"
        Me.cbxSyncOnMount.Size = New System.Drawing.Size(392, 24)
        Me.cbxSyncOnMount.TabIndex = 38
        Me.cbxSyncOnMount.Text = "Automatically s&ynchronize this device when it becomes available."
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cbxAnd)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.gbSubDirectories)
        Me.GroupBox1.Controls.Add(Me.txtDeviceSubDir)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.GroupBox1.Location = New System.Drawing.Point(12, 40)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(445, 134)
        Me.GroupBox1.TabIndex = 37
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Synchronization Directory"
        '
        'cbxAnd
        '
        Me.cbxAnd.AutoSize = True
        Me.cbxAnd.Location = New System.Drawing.Point(18, 52)
        Me.cbxAnd.Name = "cbxAnd"
        Me.cbxAnd.Size = New System.Drawing.Size(45, 17)
        Me.cbxAnd.TabIndex = 7
        Me.cbxAnd.Text = "And"
        Me.cbxAnd.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(80, 40)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(284, 13)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "(Leave blank to synchronize files to the root of this device.)"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 20)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(38, 13)
        Me.Label1.TabIndex = 7
        Me.Label1.Text = "Root:\"
        '
        'gbSubDirectories
        '
        Me.gbSubDirectories.Controls.Add(Me.rbFeedSubDir)
        Me.gbSubDirectories.Controls.Add(Me.rbGenreSubDir)
        Me.gbSubDirectories.Enabled = False
        Me.gbSubDirectories.Location = New System.Drawing.Point(6, 56)
        Me.gbSubDirectories.Name = "gbSubDirectories"
        Me.gbSubDirectories.Size = New System.Drawing.Size(433, 71)
        Me.gbSubDirectories.TabIndex = 6
        Me.gbSubDirectories.TabStop = False
        '
        'rbFeedSubDir
        '
        Me.rbFeedSubDir.AutoSize = True
        Me.rbFeedSubDir.Checked = True
        Me.rbFeedSubDir.Location = New System.Drawing.Point(19, 19)
        Me.rbFeedSubDir.Name = "rbFeedSubDir"
        Me.rbFeedSubDir.Size = New System.Drawing.Size(234, 17)
        Me.rbFeedSubDir.TabIndex = 8
        Me.rbFeedSubDir.TabStop = True
        Me.rbFeedSubDir.Text = "Put files in subdirectories based on feed title."
        Me.rbFeedSubDir.UseVisualStyleBackColor = True
        '
        'rbGenreSubDir
        '
        Me.rbGenreSubDir.AutoSize = True
        Me.rbGenreSubDir.Location = New System.Drawing.Point(19, 42)
        Me.rbGenreSubDir.Name = "rbGenreSubDir"
        Me.rbGenreSubDir.Size = New System.Drawing.Size(221, 17)
        Me.rbGenreSubDir.TabIndex = 8
        Me.rbGenreSubDir.TabStop = True
        Me.rbGenreSubDir.Text = "Put files in subdirectories based on genre."
        Me.rbGenreSubDir.UseVisualStyleBackColor = True
        '
        'txtDeviceSubDir
        '
        Me.txtDeviceSubDir.Location = New System.Drawing.Point(50, 17)
        Me.txtDeviceSubDir.Name = "txtDeviceSubDir"
        Me.txtDeviceSubDir.Size = New System.Drawing.Size(371, 20)
        Me.txtDeviceSubDir.TabIndex = 4
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(427, 20)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(12, 13)
        Me.Label4.TabIndex = 5
        Me.Label4.Text = "\"
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(382, 239)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(75, 23)
        Me.btnCancel.TabIndex = 36
        Me.btnCancel.Text = "Cancel"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'btnOK
        '
        Me.btnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOK.Location = New System.Drawing.Point(302, 239)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(75, 23)
        Me.btnOK.TabIndex = 35
        Me.btnOK.Text = "OK"
        Me.btnOK.UseVisualStyleBackColor = True
        '
        'cbxMirrorDeletes
        '
        Me.cbxMirrorDeletes.AutoSize = True
        Me.cbxMirrorDeletes.Location = New System.Drawing.Point(15, 210)
        Me.cbxMirrorDeletes.Name = "cbxMirrorDeletes"
        Me.cbxMirrorDeletes.Size = New System.Drawing.Size(382, 17)
        Me.cbxMirrorDeletes.TabIndex = 42
        Me.cbxMirrorDeletes.Text = "If I delete content from this device, on the next sync delete it from my library." & _
            ""
        '
        'DevicesPanel
        '
        Me.AcceptButton = Me.btnOK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(469, 272)
        Me.Controls.Add(Me.cbxMirrorDeletes)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnDeleteAssociation)
        Me.Controls.Add(Me.txtDeviceName)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbxSyncOnMount)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "DevicesPanel"
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Device Settings"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.gbSubDirectories.ResumeLayout(False)
        Me.gbSubDirectories.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnDeleteAssociation As System.Windows.Forms.Button
    Friend WithEvents txtDeviceName As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cbxSyncOnMount As System.Windows.Forms.CheckBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents cbxAnd As System.Windows.Forms.CheckBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtDeviceSubDir As System.Windows.Forms.TextBox
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents tipDeviceSubDir As System.Windows.Forms.ToolTip
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents cbxMirrorDeletes As System.Windows.Forms.CheckBox
    Friend WithEvents gbSubDirectories As System.Windows.Forms.GroupBox
    Friend WithEvents rbFeedSubDir As System.Windows.Forms.RadioButton
    Friend WithEvents rbGenreSubDir As System.Windows.Forms.RadioButton
End Class
