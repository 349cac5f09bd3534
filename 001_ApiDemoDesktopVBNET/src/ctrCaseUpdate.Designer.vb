<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrCaseUpdate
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
        Me.TabControl2 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grdResult = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnGetFields = New System.Windows.Forms.Button()
        Me.lblRecordId = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.txtRecordGuid = New System.Windows.Forms.TextBox()
        Me.lblThumbnail = New System.Windows.Forms.Label()
        Me.btnBrowseThumbnail = New System.Windows.Forms.Button()
        Me.tblThumbnail = New System.Windows.Forms.TextBox()
        Me.TabControl2.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl2
        '
        Me.TabControl2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl2.Controls.Add(Me.TabPage3)
        Me.TabControl2.Controls.Add(Me.TabPage4)
        Me.TabControl2.Location = New System.Drawing.Point(3, 181)
        Me.TabControl2.Name = "TabControl2"
        Me.TabControl2.SelectedIndex = 0
        Me.TabControl2.Size = New System.Drawing.Size(579, 339)
        Me.TabControl2.TabIndex = 103
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdResult)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(571, 313)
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
        Me.grdResult.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.grdResult.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grdResult.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdResult.Location = New System.Drawing.Point(6, 6)
        Me.grdResult.MultiSelect = False
        Me.grdResult.Name = "grdResult"
        Me.grdResult.ReadOnly = True
        Me.grdResult.Size = New System.Drawing.Size(559, 301)
        Me.grdResult.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(571, 313)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "JSON"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtJSON.Location = New System.Drawing.Point(6, 6)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(559, 301)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(15, 10)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(84, 13)
        Me.lblTitle.TabIndex = 104
        Me.lblTitle.Text = "Property Card"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(117, 75)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 100
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(15, 77)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 107
        Me.lblObjectId.Text = "Object Id"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(497, 158)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 102
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(15, 34)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(74, 13)
        Me.lblDescription.TabIndex = 105
        Me.lblDescription.Text = "Update Cases"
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
        'BtnGetFields
        '
        Me.BtnGetFields.Location = New System.Drawing.Point(117, 158)
        Me.BtnGetFields.Name = "BtnGetFields"
        Me.BtnGetFields.Size = New System.Drawing.Size(93, 23)
        Me.BtnGetFields.TabIndex = 109
        Me.BtnGetFields.Text = "Get Fields"
        Me.BtnGetFields.UseVisualStyleBackColor = True
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(15, 101)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(67, 13)
        Me.lblRecordId.TabIndex = 106
        Me.lblRecordId.Text = "Record Guid"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(15, 58)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 108
        Me.lblParameters.Text = "Parameters"
        '
        'txtRecordGuid
        '
        Me.txtRecordGuid.Location = New System.Drawing.Point(117, 101)
        Me.txtRecordGuid.Name = "txtRecordGuid"
        Me.txtRecordGuid.Size = New System.Drawing.Size(227, 20)
        Me.txtRecordGuid.TabIndex = 110
        '
        'lblThumbnail
        '
        Me.lblThumbnail.AutoSize = True
        Me.lblThumbnail.Location = New System.Drawing.Point(15, 134)
        Me.lblThumbnail.Name = "lblThumbnail"
        Me.lblThumbnail.Size = New System.Drawing.Size(56, 13)
        Me.lblThumbnail.TabIndex = 151
        Me.lblThumbnail.Text = "Thumbnail"
        '
        'btnBrowseThumbnail
        '
        Me.btnBrowseThumbnail.Location = New System.Drawing.Point(350, 126)
        Me.btnBrowseThumbnail.Name = "btnBrowseThumbnail"
        Me.btnBrowseThumbnail.Size = New System.Drawing.Size(96, 23)
        Me.btnBrowseThumbnail.TabIndex = 150
        Me.btnBrowseThumbnail.Text = "Browse"
        Me.btnBrowseThumbnail.UseVisualStyleBackColor = True
        '
        'tblThumbnail
        '
        Me.tblThumbnail.Location = New System.Drawing.Point(117, 128)
        Me.tblThumbnail.Name = "tblThumbnail"
        Me.tblThumbnail.Size = New System.Drawing.Size(227, 20)
        Me.tblThumbnail.TabIndex = 149
        '
        'ctrCaseUpdate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblThumbnail)
        Me.Controls.Add(Me.btnBrowseThumbnail)
        Me.Controls.Add(Me.tblThumbnail)
        Me.Controls.Add(Me.txtRecordGuid)
        Me.Controls.Add(Me.TabControl2)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.BtnGetFields)
        Me.Controls.Add(Me.lblRecordId)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrCaseUpdate"
        Me.Size = New System.Drawing.Size(585, 531)
        Me.TabControl2.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents grdResult As DataGridView
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents lblTitle As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As ToolStripMenuItem
    Friend WithEvents BtnGetFields As Button
    Friend WithEvents lblRecordId As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents txtRecordGuid As TextBox
    Friend WithEvents lblThumbnail As Label
    Friend WithEvents btnBrowseThumbnail As Button
    Private WithEvents tblThumbnail As TextBox
End Class
