<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrTaskRecords
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.txtSimpleSearchFor = New System.Windows.Forms.TextBox()
        Me.lblShowCanceled = New System.Windows.Forms.Label()
        Me.lblPageDisplayed = New System.Windows.Forms.Label()
        Me.cmbShowCanceled = New System.Windows.Forms.ComboBox()
        Me.numPageDisplayed = New System.Windows.Forms.NumericUpDown()
        Me.lblOnlySwItems = New System.Windows.Forms.Label()
        Me.numLimitRecords = New System.Windows.Forms.NumericUpDown()
        Me.cmbFromSw = New System.Windows.Forms.ComboBox()
        Me.lblFromSw = New System.Windows.Forms.Label()
        Me.cmbOnlySwItems = New System.Windows.Forms.ComboBox()
        Me.lblLimitRecords = New System.Windows.Forms.Label()
        Me.lblSimpleSearchFor = New System.Windows.Forms.Label()
        Me.cmbShowCompleted = New System.Windows.Forms.ComboBox()
        Me.lblShowCompleted = New System.Windows.Forms.Label()
        Me.numFilterId = New System.Windows.Forms.NumericUpDown()
        Me.lblFilterId = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grdResult = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.numPageDisplayed, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLimitRecords, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFilterId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'txtSimpleSearchFor
        '
        Me.txtSimpleSearchFor.Location = New System.Drawing.Point(109, 161)
        Me.txtSimpleSearchFor.MaxLength = 200
        Me.txtSimpleSearchFor.Name = "txtSimpleSearchFor"
        Me.txtSimpleSearchFor.Size = New System.Drawing.Size(145, 20)
        Me.txtSimpleSearchFor.TabIndex = 2
        '
        'lblShowCanceled
        '
        Me.lblShowCanceled.AutoSize = True
        Me.lblShowCanceled.Location = New System.Drawing.Point(271, 198)
        Me.lblShowCanceled.Name = "lblShowCanceled"
        Me.lblShowCanceled.Size = New System.Drawing.Size(84, 13)
        Me.lblShowCanceled.TabIndex = 120
        Me.lblShowCanceled.Text = "Show Cancelled"
        '
        'lblPageDisplayed
        '
        Me.lblPageDisplayed.AutoSize = True
        Me.lblPageDisplayed.Location = New System.Drawing.Point(271, 165)
        Me.lblPageDisplayed.Name = "lblPageDisplayed"
        Me.lblPageDisplayed.Size = New System.Drawing.Size(81, 13)
        Me.lblPageDisplayed.TabIndex = 119
        Me.lblPageDisplayed.Text = "Page Displayed"
        '
        'cmbShowCanceled
        '
        Me.cmbShowCanceled.FormattingEnabled = True
        Me.cmbShowCanceled.Items.AddRange(New Object() {"true", "false"})
        Me.cmbShowCanceled.Location = New System.Drawing.Point(363, 194)
        Me.cmbShowCanceled.Name = "cmbShowCanceled"
        Me.cmbShowCanceled.Size = New System.Drawing.Size(78, 21)
        Me.cmbShowCanceled.TabIndex = 7
        '
        'numPageDisplayed
        '
        Me.numPageDisplayed.Location = New System.Drawing.Point(363, 161)
        Me.numPageDisplayed.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numPageDisplayed.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPageDisplayed.Name = "numPageDisplayed"
        Me.numPageDisplayed.Size = New System.Drawing.Size(78, 20)
        Me.numPageDisplayed.TabIndex = 6
        Me.numPageDisplayed.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPageDisplayed.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblOnlySwItems
        '
        Me.lblOnlySwItems.AutoSize = True
        Me.lblOnlySwItems.Location = New System.Drawing.Point(270, 135)
        Me.lblOnlySwItems.Name = "lblOnlySwItems"
        Me.lblOnlySwItems.Size = New System.Drawing.Size(77, 13)
        Me.lblOnlySwItems.TabIndex = 116
        Me.lblOnlySwItems.Text = "Only SW Items"
        '
        'numLimitRecords
        '
        Me.numLimitRecords.Location = New System.Drawing.Point(109, 194)
        Me.numLimitRecords.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numLimitRecords.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLimitRecords.Name = "numLimitRecords"
        Me.numLimitRecords.Size = New System.Drawing.Size(78, 20)
        Me.numLimitRecords.TabIndex = 3
        Me.numLimitRecords.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLimitRecords.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'cmbFromSw
        '
        Me.cmbFromSw.FormattingEnabled = True
        Me.cmbFromSw.Items.AddRange(New Object() {"true", "false"})
        Me.cmbFromSw.Location = New System.Drawing.Point(363, 104)
        Me.cmbFromSw.Name = "cmbFromSw"
        Me.cmbFromSw.Size = New System.Drawing.Size(78, 21)
        Me.cmbFromSw.TabIndex = 4
        '
        'lblFromSw
        '
        Me.lblFromSw.AutoSize = True
        Me.lblFromSw.Location = New System.Drawing.Point(271, 108)
        Me.lblFromSw.Name = "lblFromSw"
        Me.lblFromSw.Size = New System.Drawing.Size(51, 13)
        Me.lblFromSw.TabIndex = 113
        Me.lblFromSw.Text = "From SW"
        '
        'cmbOnlySwItems
        '
        Me.cmbOnlySwItems.FormattingEnabled = True
        Me.cmbOnlySwItems.Items.AddRange(New Object() {"true", "false"})
        Me.cmbOnlySwItems.Location = New System.Drawing.Point(363, 131)
        Me.cmbOnlySwItems.Name = "cmbOnlySwItems"
        Me.cmbOnlySwItems.Size = New System.Drawing.Size(78, 21)
        Me.cmbOnlySwItems.TabIndex = 5
        '
        'lblLimitRecords
        '
        Me.lblLimitRecords.AutoSize = True
        Me.lblLimitRecords.Location = New System.Drawing.Point(11, 198)
        Me.lblLimitRecords.Name = "lblLimitRecords"
        Me.lblLimitRecords.Size = New System.Drawing.Size(71, 13)
        Me.lblLimitRecords.TabIndex = 111
        Me.lblLimitRecords.Text = "Limit Records"
        '
        'lblSimpleSearchFor
        '
        Me.lblSimpleSearchFor.AutoSize = True
        Me.lblSimpleSearchFor.Location = New System.Drawing.Point(11, 165)
        Me.lblSimpleSearchFor.Name = "lblSimpleSearchFor"
        Me.lblSimpleSearchFor.Size = New System.Drawing.Size(93, 13)
        Me.lblSimpleSearchFor.TabIndex = 110
        Me.lblSimpleSearchFor.Text = "Simple Search For"
        '
        'cmbShowCompleted
        '
        Me.cmbShowCompleted.FormattingEnabled = True
        Me.cmbShowCompleted.Items.AddRange(New Object() {"true", "false"})
        Me.cmbShowCompleted.Location = New System.Drawing.Point(109, 131)
        Me.cmbShowCompleted.Name = "cmbShowCompleted"
        Me.cmbShowCompleted.Size = New System.Drawing.Size(78, 21)
        Me.cmbShowCompleted.TabIndex = 1
        '
        'lblShowCompleted
        '
        Me.lblShowCompleted.AutoSize = True
        Me.lblShowCompleted.Location = New System.Drawing.Point(11, 135)
        Me.lblShowCompleted.Name = "lblShowCompleted"
        Me.lblShowCompleted.Size = New System.Drawing.Size(87, 13)
        Me.lblShowCompleted.TabIndex = 108
        Me.lblShowCompleted.Text = "Show Completed"
        '
        'numFilterId
        '
        Me.numFilterId.Location = New System.Drawing.Point(109, 104)
        Me.numFilterId.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numFilterId.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.numFilterId.Name = "numFilterId"
        Me.numFilterId.Size = New System.Drawing.Size(78, 20)
        Me.numFilterId.TabIndex = 0
        Me.numFilterId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblFilterId
        '
        Me.lblFilterId.AutoSize = True
        Me.lblFilterId.Location = New System.Drawing.Point(11, 108)
        Me.lblFilterId.Name = "lblFilterId"
        Me.lblFilterId.Size = New System.Drawing.Size(41, 13)
        Me.lblFilterId.TabIndex = 106
        Me.lblFilterId.Text = "Filter Id"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(11, 79)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 105
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(11, 38)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(123, 13)
        Me.lblDescription.TabIndex = 104
        Me.lblDescription.Text = "Gets all records for tasks"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(9, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(41, 13)
        Me.lblTitle.TabIndex = 103
        Me.lblTitle.Text = "Tasks"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(464, 237)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 8
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(3, 266)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(536, 305)
        Me.TabControl2.TabIndex = 9
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdResult)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(528, 279)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Grid"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'grdResult
        '
        Me.grdResult.AllowUserToAddRows = False
        Me.grdResult.AllowUserToDeleteRows = False
        Me.grdResult.AllowUserToOrderColumns = True
        Me.grdResult.AllowUserToResizeRows = False
        Me.grdResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.grdResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdResult.Location = New System.Drawing.Point(9, 9)
        Me.grdResult.MultiSelect = False
        Me.grdResult.Name = "grdResult"
        Me.grdResult.ReadOnly = True
        Me.grdResult.Size = New System.Drawing.Size(513, 264)
        Me.grdResult.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(528, 279)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "JSON"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJSON.Location = New System.Drawing.Point(6, 9)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(516, 264)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCopySelectedValue1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(155, 26)
        '
        'menuCopySelectedValue1
        '
        Me.menuCopySelectedValue1.Name = "menuCopySelectedValue1"
        Me.menuCopySelectedValue1.Size = New System.Drawing.Size(154, 22)
        Me.menuCopySelectedValue1.Text = "Copy cell value"
        '
        'ctrTaskRecords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.txtSimpleSearchFor)
        Me.Controls.Add(Me.lblShowCanceled)
        Me.Controls.Add(Me.lblPageDisplayed)
        Me.Controls.Add(Me.cmbShowCanceled)
        Me.Controls.Add(Me.numPageDisplayed)
        Me.Controls.Add(Me.lblOnlySwItems)
        Me.Controls.Add(Me.numLimitRecords)
        Me.Controls.Add(Me.cmbFromSw)
        Me.Controls.Add(Me.lblFromSw)
        Me.Controls.Add(Me.cmbOnlySwItems)
        Me.Controls.Add(Me.lblLimitRecords)
        Me.Controls.Add(Me.lblSimpleSearchFor)
        Me.Controls.Add(Me.cmbShowCompleted)
        Me.Controls.Add(Me.lblShowCompleted)
        Me.Controls.Add(Me.numFilterId)
        Me.Controls.Add(Me.lblFilterId)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrTaskRecords"
        Me.Size = New System.Drawing.Size(542, 574)
        CType(Me.numPageDisplayed, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLimitRecords, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFilterId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents txtSimpleSearchFor As System.Windows.Forms.TextBox
    Friend WithEvents lblShowCanceled As System.Windows.Forms.Label
    Friend WithEvents lblPageDisplayed As System.Windows.Forms.Label
    Friend WithEvents cmbShowCanceled As System.Windows.Forms.ComboBox
    Friend WithEvents numPageDisplayed As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblOnlySwItems As System.Windows.Forms.Label
    Friend WithEvents numLimitRecords As System.Windows.Forms.NumericUpDown
    Friend WithEvents cmbFromSw As System.Windows.Forms.ComboBox
    Friend WithEvents lblFromSw As System.Windows.Forms.Label
    Friend WithEvents cmbOnlySwItems As System.Windows.Forms.ComboBox
    Friend WithEvents lblLimitRecords As System.Windows.Forms.Label
    Friend WithEvents lblSimpleSearchFor As System.Windows.Forms.Label
    Friend WithEvents cmbShowCompleted As System.Windows.Forms.ComboBox
    Friend WithEvents lblShowCompleted As System.Windows.Forms.Label
    Friend WithEvents numFilterId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblFilterId As System.Windows.Forms.Label
    Friend WithEvents lblParameters As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents TabControl2 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grdResult As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtJSON As System.Windows.Forms.RichTextBox
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As System.Windows.Forms.ToolStripMenuItem

End Class
