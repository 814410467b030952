<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdvancedSearch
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AdvancedSearch))
        Me.btnRemoveRule = New System.Windows.Forms.Button
        Me.btnAnd = New System.Windows.Forms.Button
        Me.btnOr = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnFind = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rbLimitEnclosures = New System.Windows.Forms.RadioButton
        Me.rbLimitNews = New System.Windows.Forms.RadioButton
        Me.rbLimitAll = New System.Windows.Forms.RadioButton
        Me.btnSaveSearch = New System.Windows.Forms.Button
        Me.srchRuleCtrl1 = New SearchWidget.SearchRuleControl
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnRemoveRule
        '
        Me.btnRemoveRule.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnRemoveRule.AutoSize = True
        Me.btnRemoveRule.Location = New System.Drawing.Point(487, 74)
        Me.btnRemoveRule.Name = "btnRemoveRule"
        Me.btnRemoveRule.Size = New System.Drawing.Size(105, 23)
        Me.btnRemoveRule.TabIndex = 3
        Me.btnRemoveRule.Text = "&Remove Last Rule"
        Me.btnRemoveRule.UseVisualStyleBackColor = True
        '
        'btnAnd
        '
        Me.btnAnd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnAnd.Location = New System.Drawing.Point(325, 74)
        Me.btnAnd.Name = "btnAnd"
        Me.btnAnd.Size = New System.Drawing.Size(75, 23)
        Me.btnAnd.TabIndex = 1
        Me.btnAnd.Text = "&And"
        Me.btnAnd.UseVisualStyleBackColor = True
        '
        'btnOr
        '
        Me.btnOr.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOr.Location = New System.Drawing.Point(406, 74)
        Me.btnOr.Name = "btnOr"
        Me.btnOr.Size = New System.Drawing.Size(75, 23)
        Me.btnOr.TabIndex = 2
        Me.btnOr.Text = "&Or"
        Me.btnOr.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.Location = New System.Drawing.Point(516, 149)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "&Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnFind
        '
        Me.btnFind.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnFind.Location = New System.Drawing.Point(435, 149)
        Me.btnFind.Name = "btnFind"
        Me.btnFind.Size = New System.Drawing.Size(75, 23)
        Me.btnFind.TabIndex = 5
        Me.btnFind.Text = "&Find"
        Me.btnFind.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.rbLimitEnclosures)
        Me.GroupBox1.Controls.Add(Me.rbLimitNews)
        Me.GroupBox1.Controls.Add(Me.rbLimitAll)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 74)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(223, 98)
        Me.GroupBox1.TabIndex = 7
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Limit to:"
        '
        'rbLimitEnclosures
        '
        Me.rbLimitEnclosures.AutoSize = True
        Me.rbLimitEnclosures.Location = New System.Drawing.Point(6, 65)
        Me.rbLimitEnclosures.Name = "rbLimitEnclosures"
        Me.rbLimitEnclosures.Size = New System.Drawing.Size(130, 17)
        Me.rbLimitEnclosures.TabIndex = 2
        Me.rbLimitEnclosures.TabStop = True
        Me.rbLimitEnclosures.Text = "Items With Enclosures"
        Me.rbLimitEnclosures.UseVisualStyleBackColor = True
        '
        'rbLimitNews
        '
        Me.rbLimitNews.AutoSize = True
        Me.rbLimitNews.Location = New System.Drawing.Point(6, 42)
        Me.rbLimitNews.Name = "rbLimitNews"
        Me.rbLimitNews.Size = New System.Drawing.Size(145, 17)
        Me.rbLimitNews.TabIndex = 1
        Me.rbLimitNews.TabStop = True
        Me.rbLimitNews.Text = "Items Without Enclosures"
        Me.rbLimitNews.UseVisualStyleBackColor = True
        '
        'rbLimitAll
        '
        Me.rbLimitAll.AutoSize = True
        Me.rbLimitAll.Checked = True
        Me.rbLimitAll.Location = New System.Drawing.Point(6, 19)
        Me.rbLimitAll.Name = "rbLimitAll"
        Me.rbLimitAll.Size = New System.Drawing.Size(64, 17)
        Me.rbLimitAll.TabIndex = 0
        Me.rbLimitAll.TabStop = True
        Me.rbLimitAll.Text = "All Items"
        Me.rbLimitAll.UseVisualStyleBackColor = True
        '
        'btnSaveSearch
        '
        Me.btnSaveSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSaveSearch.Location = New System.Drawing.Point(325, 149)
        Me.btnSaveSearch.Name = "btnSaveSearch"
        Me.btnSaveSearch.Size = New System.Drawing.Size(75, 23)
        Me.btnSaveSearch.TabIndex = 4
        Me.btnSaveSearch.Text = "&Save"
        Me.btnSaveSearch.UseVisualStyleBackColor = True
        '
        'srchRuleCtrl1
        '
        Me.srchRuleCtrl1.EnclosureFilterOption = CType(0, SearchWidget.SRule.FilterEnclosureOptions)
        Me.srchRuleCtrl1.FilterLogicalOperatorCaption = "where"
        Me.srchRuleCtrl1.Location = New System.Drawing.Point(12, 12)
        Me.srchRuleCtrl1.Name = "srchRuleCtrl1"
        Me.srchRuleCtrl1.SearchRuleSequenceNumber = 1
        Me.srchRuleCtrl1.Size = New System.Drawing.Size(580, 50)
        Me.srchRuleCtrl1.TabIndex = 0
        '
        'AdvancedSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btnClose
        Me.ClientSize = New System.Drawing.Size(605, 184)
        Me.Controls.Add(Me.btnSaveSearch)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.btnFind)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOr)
        Me.Controls.Add(Me.btnAnd)
        Me.Controls.Add(Me.btnRemoveRule)
        Me.Controls.Add(Me.srchRuleCtrl1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AdvancedSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Advanced Search"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents srchRuleCtrl1 As SearchWidget.SearchRuleControl
    Friend WithEvents btnRemoveRule As System.Windows.Forms.Button
    Friend WithEvents btnAnd As System.Windows.Forms.Button
    Friend WithEvents btnOr As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnFind As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents rbLimitEnclosures As System.Windows.Forms.RadioButton
    Friend WithEvents rbLimitNews As System.Windows.Forms.RadioButton
    Friend WithEvents rbLimitAll As System.Windows.Forms.RadioButton
    Friend WithEvents btnSaveSearch As System.Windows.Forms.Button
End Class
