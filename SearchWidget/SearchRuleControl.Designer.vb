<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchRuleControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Me.gbFilter = New System.Windows.Forms.GroupBox
        Me.cboOperator = New System.Windows.Forms.ComboBox
        Me.cboFilterCategory = New System.Windows.Forms.ComboBox
        Me.gbFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbFilter
        '
        Me.gbFilter.Controls.Add(Me.cboOperator)
        Me.gbFilter.Controls.Add(Me.cboFilterCategory)
        Me.gbFilter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.gbFilter.Location = New System.Drawing.Point(0, 0)
        Me.gbFilter.Name = "gbFilter"
        Me.gbFilter.Size = New System.Drawing.Size(580, 50)
        Me.gbFilter.TabIndex = 0
        Me.gbFilter.TabStop = False
        Me.gbFilter.Text = "where"
        '
        'cboOperator
        '
        Me.cboOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboOperator.FormattingEnabled = True
        Me.cboOperator.Location = New System.Drawing.Point(133, 19)
        Me.cboOperator.Name = "cboOperator"
        Me.cboOperator.Size = New System.Drawing.Size(121, 21)
        Me.cboOperator.TabIndex = 2
        '
        'cboFilterCategory
        '
        Me.cboFilterCategory.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboFilterCategory.FormattingEnabled = True
        Me.cboFilterCategory.Items.AddRange(New Object() {"Item title", "Item description", "Item category", "Item pub date", "Feed title", "Feed description", "Feed category", "Date aquired", "Posted by", "File name", "File size"})
        Me.cboFilterCategory.Location = New System.Drawing.Point(6, 19)
        Me.cboFilterCategory.Name = "cboFilterCategory"
        Me.cboFilterCategory.Size = New System.Drawing.Size(121, 21)
        Me.cboFilterCategory.TabIndex = 1
        '
        'SearchRuleControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.gbFilter)
        Me.Name = "SearchRuleControl"
        Me.Size = New System.Drawing.Size(580, 50)
        Me.gbFilter.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents gbFilter As System.Windows.Forms.GroupBox
    Friend WithEvents cboOperator As System.Windows.Forms.ComboBox
    Friend WithEvents cboFilterCategory As System.Windows.Forms.ComboBox
End Class
