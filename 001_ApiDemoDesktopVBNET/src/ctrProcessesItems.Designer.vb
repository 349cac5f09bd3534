<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrProcessesItems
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
        Me.Label3 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.grvProcessItems = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.cmbShowAll = New System.Windows.Forms.ComboBox()
        Me.lblShowAll = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.LblRecordId = New System.Windows.Forms.Label()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvProcessItems, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splObjGr1.Panel1.SuspendLayout()
        Me.splObjGr1.Panel2.SuspendLayout()
        Me.splObjGr1.SuspendLayout()
        Me.TabModule1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBoxModule1.SuspendLayout()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(181, 268)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 73
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(477, 191)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 63
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'menuCopySelectedValue1
        '
        Me.menuCopySelectedValue1.Name = "menuCopySelectedValue1"
        Me.menuCopySelectedValue1.Size = New System.Drawing.Size(154, 22)
        Me.menuCopySelectedValue1.Text = "Copy cell value"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCopySelectedValue1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(155, 26)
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
        Me.txtJSON.Size = New System.Drawing.Size(507, 241)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(531, 353)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "JSON"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'grvProperties
        '
        Me.grvProperties.AllowUserToAddRows = False
        Me.grvProperties.AllowUserToDeleteRows = False
        Me.grvProperties.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grvProperties.Location = New System.Drawing.Point(0, 0)
        Me.grvProperties.MultiSelect = False
        Me.grvProperties.Name = "grvProperties"
        Me.grvProperties.ReadOnly = True
        Me.grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvProperties.Size = New System.Drawing.Size(298, 341)
        Me.grvProperties.TabIndex = 26
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Enabled = False
        Me.lblTotal.Location = New System.Drawing.Point(0, 4)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(61, 13)
        Me.lblTotal.TabIndex = 42
        Me.lblTotal.Text = "Total items:"
        '
        'grvProcessItems
        '
        Me.grvProcessItems.AllowUserToAddRows = False
        Me.grvProcessItems.AllowUserToDeleteRows = False
        Me.grvProcessItems.AllowUserToResizeRows = False
        Me.grvProcessItems.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grvProcessItems.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvProcessItems.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvProcessItems.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grvProcessItems.Location = New System.Drawing.Point(0, 0)
        Me.grvProcessItems.MultiSelect = False
        Me.grvProcessItems.Name = "grvProcessItems"
        Me.grvProcessItems.ReadOnly = True
        Me.grvProcessItems.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvProcessItems.Size = New System.Drawing.Size(217, 320)
        Me.grvProcessItems.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 320)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(217, 21)
        Me.Panel1.TabIndex = 41
        '
        'splObjGr1
        '
        Me.splObjGr1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.splObjGr1.Location = New System.Drawing.Point(6, 6)
        Me.splObjGr1.Name = "splObjGr1"
        '
        'splObjGr1.Panel1
        '
        Me.splObjGr1.Panel1.Controls.Add(Me.grvProcessItems)
        Me.splObjGr1.Panel1.Controls.Add(Me.Panel1)
        '
        'splObjGr1.Panel2
        '
        Me.splObjGr1.Panel2.Controls.Add(Me.grvProperties)
        Me.splObjGr1.Size = New System.Drawing.Size(519, 341)
        Me.splObjGr1.SplitterDistance = 217
        Me.splObjGr1.TabIndex = 25
        '
        'TabModule1
        '
        Me.TabModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabModule1.Controls.Add(Me.TabPage3)
        Me.TabModule1.Controls.Add(Me.TabPage4)
        Me.TabModule1.Location = New System.Drawing.Point(6, -1)
        Me.TabModule1.Name = "TabModule1"
        Me.TabModule1.SelectedIndex = 0
        Me.TabModule1.Size = New System.Drawing.Size(539, 379)
        Me.TabModule1.TabIndex = 11
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(531, 353)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Grid"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(17, 249)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(539, 340)
        Me.GroupBoxModule1.TabIndex = 64
        Me.GroupBoxModule1.TabStop = False
        Me.GroupBoxModule1.Text = "Results"
        '
        'cmbShowAll
        '
        Me.cmbShowAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowAll.FormattingEnabled = True
        Me.cmbShowAll.Location = New System.Drawing.Point(152, 165)
        Me.cmbShowAll.Name = "cmbShowAll"
        Me.cmbShowAll.Size = New System.Drawing.Size(216, 21)
        Me.cmbShowAll.TabIndex = 56
        '
        'lblShowAll
        '
        Me.lblShowAll.AutoSize = True
        Me.lblShowAll.Location = New System.Drawing.Point(40, 165)
        Me.lblShowAll.Name = "lblShowAll"
        Me.lblShowAll.Size = New System.Drawing.Size(48, 13)
        Me.lblShowAll.TabIndex = 70
        Me.lblShowAll.Text = "Show All"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(152, 101)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(216, 20)
        Me.numObjectId.TabIndex = 53
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(38, 101)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 68
        Me.lblObjectId.Text = "Object Id"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 78)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 65
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 37)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(223, 13)
        Me.lblDescription.TabIndex = 61
        Me.lblDescription.Text = "Retrieve all process items for a specific record"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(110, 13)
        Me.lblTitle.TabIndex = 59
        Me.lblTitle.Text = "Get Process Items"
        '
        'LblRecordId
        '
        Me.LblRecordId.AutoSize = True
        Me.LblRecordId.Location = New System.Drawing.Point(38, 134)
        Me.LblRecordId.Name = "LblRecordId"
        Me.LblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.LblRecordId.TabIndex = 74
        Me.LblRecordId.Text = "Record Id"
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(152, 134)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(216, 20)
        Me.numRecordId.TabIndex = 75
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'ctrProcessesItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.LblRecordId)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.cmbShowAll)
        Me.Controls.Add(Me.lblShowAll)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrProcessesItems"
        Me.Size = New System.Drawing.Size(572, 602)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvProcessItems, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.splObjGr1.Panel1.ResumeLayout(False)
        Me.splObjGr1.Panel2.ResumeLayout(False)
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splObjGr1.ResumeLayout(False)
        Me.TabModule1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.GroupBoxModule1.ResumeLayout(False)
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label3 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents menuCopySelectedValue1 As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents grvProperties As DataGridView
    Friend WithEvents lblTotal As Label
    Friend WithEvents grvProcessItems As DataGridView
    Friend WithEvents Panel1 As Panel
    Friend WithEvents splObjGr1 As SplitContainer
    Friend WithEvents TabModule1 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents GroupBoxModule1 As GroupBox
    Friend WithEvents cmbShowAll As ComboBox
    Friend WithEvents lblShowAll As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents LblRecordId As System.Windows.Forms.Label
    Friend WithEvents numRecordId As System.Windows.Forms.NumericUpDown
End Class
