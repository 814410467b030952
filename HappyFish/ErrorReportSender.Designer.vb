<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ErrorReportSender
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ErrorReportSender))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtErrorReport = New System.Windows.Forms.TextBox()
        Me.btnSend = New System.Windows.Forms.Button()
        Me.btnCancel = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.rbDoNotSendErrorReports = New System.Windows.Forms.RadioButton()
        Me.rbRequestErrorReports = New System.Windows.Forms.RadioButton()
        Me.rbSendErrorReports = New System.Windows.Forms.RadioButton()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(9, 97)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(87, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Report Contents:"
        '
        'txtErrorReport
        '
        Me.txtErrorReport.Location = New System.Drawing.Point(12, 113)
        Me.txtErrorReport.Multiline = True
        Me.txtErrorReport.Name = "txtErrorReport"
        Me.txtErrorReport.Size = New System.Drawing.Size(420, 141)
        Me.txtErrorReport.TabIndex = 1
        '
        'btnSend
        '
        Me.btnSend.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSend.Location = New System.Drawing.Point(357, 340)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(75, 23)
        Me.btnSend.TabIndex = 2
        Me.btnSend.Text = "Send"
        Me.btnSend.UseVisualStyleBackColor = True
        '
        'btnCancel
        '
        Me.btnCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.Location = New System.Drawing.Point(244, 340)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(107, 23)
        Me.btnCancel.TabIndex = 2
        Me.btnCancel.Text = "Do Not Send"
        Me.btnCancel.UseVisualStyleBackColor = True
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(12, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(73, 62)
        Me.PictureBox1.TabIndex = 4
        Me.PictureBox1.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.SystemColors.Control
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Location = New System.Drawing.Point(94, 12)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(338, 82)
        Me.RichTextBox1.TabIndex = 5
        Me.RichTextBox1.Text = "An unhandle exception has occured. " & Global.Microsoft.VisualBasic.ChrW(10) & "HappyFish will attempt to" & _
            " continue." & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(10) & "Can HappyFish send the error report below to errorreports.example?" & Global.Microsoft.VisualBasic.ChrW(10) & "(On" & _
            "ly the text below will be sent.)" & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'rbDoNotSendErrorReports
        '
        Me.rbDoNotSendErrorReports.AutoSize = True
        Me.rbDoNotSendErrorReports.Location = New System.Drawing.Point(17, 306)
        Me.rbDoNotSendErrorReports.Name = "rbDoNotSendErrorReports"
        Me.rbDoNotSendErrorReports.Size = New System.Drawing.Size(306, 17)
        Me.rbDoNotSendErrorReports.TabIndex = 8
        Me.rbDoNotSendErrorReports.TabStop = True
        Me.rbDoNotSendErrorReports.Text = "Do not send unhandled exception reports to errorreports.example."
        Me.rbDoNotSendErrorReports.UseVisualStyleBackColor = True
        '
        'rbRequestErrorReports
        '
        Me.rbRequestErrorReports.AutoSize = True
        Me.rbRequestErrorReports.Location = New System.Drawing.Point(17, 283)
        Me.rbRequestErrorReports.Name = "rbRequestErrorReports"
        Me.rbRequestErrorReports.Size = New System.Drawing.Size(403, 17)
        Me.rbRequestErrorReports.TabIndex = 7
        Me.rbRequestErrorReports.TabStop = True
        Me.rbRequestErrorReports.Text = "Prompt me for permission to send unhandled exception reports to errorreports.example."
        Me.rbRequestErrorReports.UseVisualStyleBackColor = True
        '
        'rbSendErrorReports
        '
        Me.rbSendErrorReports.AutoSize = True
        Me.rbSendErrorReports.Location = New System.Drawing.Point(17, 260)
        Me.rbSendErrorReports.Name = "rbSendErrorReports"
        Me.rbSendErrorReports.Size = New System.Drawing.Size(273, 17)
        Me.rbSendErrorReports.TabIndex = 6
        Me.rbSendErrorReports.TabStop = True
        Me.rbSendErrorReports.Text = "Send unhandled exception reports to errorreports.example."
        Me.rbSendErrorReports.UseVisualStyleBackColor = True
        '
        'ErrorReportSender
        '
        Me.AcceptButton = Me.btnSend
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnCancel
        Me.ClientSize = New System.Drawing.Size(444, 375)
        Me.Controls.Add(Me.rbDoNotSendErrorReports)
        Me.Controls.Add(Me.rbRequestErrorReports)
        Me.Controls.Add(Me.rbSendErrorReports)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.txtErrorReport)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "ErrorReportSender"
        Me.Text = "Error Report"
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtErrorReport As System.Windows.Forms.TextBox
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rbDoNotSendErrorReports As System.Windows.Forms.RadioButton
    Friend WithEvents rbRequestErrorReports As System.Windows.Forms.RadioButton
    Friend WithEvents rbSendErrorReports As System.Windows.Forms.RadioButton
End Class
