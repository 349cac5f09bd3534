<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrGetUsersInGroup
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
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.grdResult = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip()
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.numGroupId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.GroupBoxModule1.SuspendLayout()
        Me.TabModule1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(17, 102)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(539, 358)
        Me.GroupBoxModule1.TabIndex = 190
        Me.GroupBoxModule1.TabStop = False
        Me.GroupBoxModule1.Text = "Results"
        '
        'TabModule1
        '
        Me.TabModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabModule1.Controls.Add(Me.TabPage3)
        Me.TabModule1.Controls.Add(Me.TabPage4)
        Me.TabModule1.Location = New System.Drawing.Point(6, 19)
        Me.TabModule1.Name = "TabModule1"
        Me.TabModule1.SelectedIndex = 0
        Me.TabModule1.Size = New System.Drawing.Size(527, 333)
        Me.TabModule1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.grdResult)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(519, 307)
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
        Me.grdResult.Location = New System.Drawing.Point(6, 6)
        Me.grdResult.Name = "grdResult"
        Me.grdResult.ReadOnly = True
        Me.grdResult.Size = New System.Drawing.Size(507, 295)
        Me.grdResult.TabIndex = 0
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(519, 307)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "JSON"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(6, 6)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(507, 295)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(481, 73)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 187
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(26, 41)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(111, 13)
        Me.lblDescription.TabIndex = 189
        Me.lblDescription.Text = "Get All Users in Group"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(26, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(92, 13)
        Me.lblTitle.TabIndex = 188
        Me.lblTitle.Text = "Users In Group"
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
        'numGroupId
        '
        Me.numGroupId.Location = New System.Drawing.Point(124, 73)
        Me.numGroupId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numGroupId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGroupId.Name = "numGroupId"
        Me.numGroupId.Size = New System.Drawing.Size(93, 20)
        Me.numGroupId.TabIndex = 192
        Me.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numGroupId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(59, 75)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(45, 13)
        Me.label1.TabIndex = 191
        Me.label1.Text = "GroupId"
        '
        'ctrGetUsersInGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.numGroupId)
        Me.Controls.Add(Me.label1)
        Me.Name = "ctrGetUsersInGroup"
        Me.Size = New System.Drawing.Size(572, 478)
        Me.GroupBoxModule1.ResumeLayout(False)
        Me.TabModule1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        CType(Me.grdResult, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBoxModule1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabModule1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents grdResult As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtJSON As System.Windows.Forms.RichTextBox
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents numGroupId As System.Windows.Forms.NumericUpDown
    Friend WithEvents label1 As System.Windows.Forms.Label
End Class
