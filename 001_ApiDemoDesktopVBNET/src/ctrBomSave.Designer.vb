<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrBomSave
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
        Me.btnSave = New System.Windows.Forms.Button()
        Me.txtViewName = New System.Windows.Forms.TextBox()
        Me.lblViewName = New System.Windows.Forms.Label()
        Me.cmbGetLatest = New System.Windows.Forms.ComboBox()
        Me.numViewConfigId = New System.Windows.Forms.NumericUpDown()
        Me.lblViewConfigId = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.grvObjects = New System.Windows.Forms.DataGridView()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.numLevel = New System.Windows.Forms.NumericUpDown()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.lblGetLatest = New System.Windows.Forms.Label()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.lblRecordId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.numVersionIndex = New System.Windows.Forms.NumericUpDown()
        Me.lblVersionIndex = New System.Windows.Forms.Label()
        Me.numConfigId = New System.Windows.Forms.NumericUpDown()
        Me.lblConfigId = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        CType(Me.numViewConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.GroupBoxModule1.SuspendLayout()
        Me.TabModule1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splObjGr1.Panel1.SuspendLayout()
        Me.splObjGr1.Panel2.SuspendLayout()
        Me.splObjGr1.SuspendLayout()
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        CType(Me.numLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVersionIndex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSave
        '
        Me.btnSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSave.Location = New System.Drawing.Point(408, 244)
        Me.btnSave.Name = "btnSave"
        Me.btnSave.Size = New System.Drawing.Size(101, 23)
        Me.btnSave.TabIndex = 167
        Me.btnSave.Text = "Save Bom Item"
        Me.btnSave.UseVisualStyleBackColor = True
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(132, 177)
        Me.txtViewName.MaxLength = 200
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(101, 20)
        Me.txtViewName.TabIndex = 149
        '
        'lblViewName
        '
        Me.lblViewName.AutoSize = True
        Me.lblViewName.Location = New System.Drawing.Point(35, 180)
        Me.lblViewName.Name = "lblViewName"
        Me.lblViewName.Size = New System.Drawing.Size(61, 13)
        Me.lblViewName.TabIndex = 165
        Me.lblViewName.Text = "View Name"
        '
        'cmbGetLatest
        '
        Me.cmbGetLatest.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbGetLatest.FormattingEnabled = True
        Me.cmbGetLatest.Location = New System.Drawing.Point(408, 119)
        Me.cmbGetLatest.Name = "cmbGetLatest"
        Me.cmbGetLatest.Size = New System.Drawing.Size(101, 21)
        Me.cmbGetLatest.TabIndex = 151
        '
        'numViewConfigId
        '
        Me.numViewConfigId.Location = New System.Drawing.Point(408, 174)
        Me.numViewConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numViewConfigId.Name = "numViewConfigId"
        Me.numViewConfigId.Size = New System.Drawing.Size(101, 20)
        Me.numViewConfigId.TabIndex = 153
        Me.numViewConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblViewConfigId
        '
        Me.lblViewConfigId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblViewConfigId.AutoSize = True
        Me.lblViewConfigId.Location = New System.Drawing.Point(295, 176)
        Me.lblViewConfigId.Name = "lblViewConfigId"
        Me.lblViewConfigId.Size = New System.Drawing.Size(75, 13)
        Me.lblViewConfigId.TabIndex = 164
        Me.lblViewConfigId.Text = "View Config Id"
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
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(11, 283)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(566, 309)
        Me.GroupBoxModule1.TabIndex = 166
        Me.GroupBoxModule1.TabStop = False
        Me.GroupBoxModule1.Text = "Results"
        '
        'TabModule1
        '
        Me.TabModule1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabModule1.Controls.Add(Me.TabPage3)
        Me.TabModule1.Controls.Add(Me.TabPage4)
        Me.TabModule1.Location = New System.Drawing.Point(6, 19)
        Me.TabModule1.Name = "TabModule1"
        Me.TabModule1.SelectedIndex = 0
        Me.TabModule1.Size = New System.Drawing.Size(554, 284)
        Me.TabModule1.TabIndex = 6
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(546, 258)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Grid"
        Me.TabPage3.UseVisualStyleBackColor = True
        '
        'splObjGr1
        '
        Me.splObjGr1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.splObjGr1.Location = New System.Drawing.Point(6, 6)
        Me.splObjGr1.Name = "splObjGr1"
        '
        'splObjGr1.Panel1
        '
        Me.splObjGr1.Panel1.Controls.Add(Me.grvObjects)
        '
        'splObjGr1.Panel2
        '
        Me.splObjGr1.Panel2.Controls.Add(Me.grvProperties)
        Me.splObjGr1.Size = New System.Drawing.Size(534, 246)
        Me.splObjGr1.SplitterDistance = 221
        Me.splObjGr1.TabIndex = 25
        '
        'grvObjects
        '
        Me.grvObjects.AllowUserToAddRows = False
        Me.grvObjects.AllowUserToDeleteRows = False
        Me.grvObjects.AllowUserToResizeRows = False
        Me.grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvObjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grvObjects.Location = New System.Drawing.Point(0, 0)
        Me.grvObjects.MultiSelect = False
        Me.grvObjects.Name = "grvObjects"
        Me.grvObjects.ReadOnly = True
        Me.grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvObjects.Size = New System.Drawing.Size(221, 246)
        Me.grvObjects.TabIndex = 25
        '
        'grvProperties
        '
        Me.grvProperties.AllowUserToAddRows = False
        Me.grvProperties.AllowUserToDeleteRows = False
        Me.grvProperties.AllowUserToResizeRows = False
        Me.grvProperties.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvProperties.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvProperties.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grvProperties.Location = New System.Drawing.Point(0, 0)
        Me.grvProperties.MultiSelect = False
        Me.grvProperties.Name = "grvProperties"
        Me.grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvProperties.Size = New System.Drawing.Size(309, 246)
        Me.grvProperties.TabIndex = 26
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(546, 258)
        Me.TabPage4.TabIndex = 1
        Me.TabPage4.Text = "JSON"
        Me.TabPage4.UseVisualStyleBackColor = True
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(6, 6)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(534, 281)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'numLevel
        '
        Me.numLevel.Location = New System.Drawing.Point(408, 146)
        Me.numLevel.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numLevel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLevel.Name = "numLevel"
        Me.numLevel.Size = New System.Drawing.Size(101, 20)
        Me.numLevel.TabIndex = 152
        Me.numLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLevel.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblLevel
        '
        Me.lblLevel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Location = New System.Drawing.Point(295, 148)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(33, 13)
        Me.lblLevel.TabIndex = 163
        Me.lblLevel.Text = "Level"
        '
        'lblGetLatest
        '
        Me.lblGetLatest.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblGetLatest.AutoSize = True
        Me.lblGetLatest.Location = New System.Drawing.Point(295, 122)
        Me.lblGetLatest.Name = "lblGetLatest"
        Me.lblGetLatest.Size = New System.Drawing.Size(56, 13)
        Me.lblGetLatest.TabIndex = 162
        Me.lblGetLatest.Text = "Get Latest"
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(132, 141)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(101, 20)
        Me.numRecordId.TabIndex = 148
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRecordId
        '
        Me.lblRecordId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(35, 148)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 161
        Me.lblRecordId.Text = "Record Id"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(35, 8)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(54, 13)
        Me.lblTitle.TabIndex = 155
        Me.lblTitle.Text = "Records"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(132, 115)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(101, 20)
        Me.numObjectId.TabIndex = 147
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(35, 122)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 160
        Me.lblObjectId.Text = "Object Id"
        '
        'numVersionIndex
        '
        Me.numVersionIndex.Location = New System.Drawing.Point(408, 93)
        Me.numVersionIndex.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVersionIndex.Name = "numVersionIndex"
        Me.numVersionIndex.Size = New System.Drawing.Size(101, 20)
        Me.numVersionIndex.TabIndex = 150
        Me.numVersionIndex.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVersionIndex
        '
        Me.lblVersionIndex.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblVersionIndex.AutoSize = True
        Me.lblVersionIndex.Location = New System.Drawing.Point(295, 95)
        Me.lblVersionIndex.Name = "lblVersionIndex"
        Me.lblVersionIndex.Size = New System.Drawing.Size(71, 13)
        Me.lblVersionIndex.TabIndex = 159
        Me.lblVersionIndex.Text = "Version Index"
        '
        'numConfigId
        '
        Me.numConfigId.Location = New System.Drawing.Point(132, 88)
        Me.numConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numConfigId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numConfigId.Name = "numConfigId"
        Me.numConfigId.Size = New System.Drawing.Size(101, 20)
        Me.numConfigId.TabIndex = 146
        Me.numConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numConfigId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblConfigId
        '
        Me.lblConfigId.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.lblConfigId.AutoSize = True
        Me.lblConfigId.Location = New System.Drawing.Point(35, 95)
        Me.lblConfigId.Name = "lblConfigId"
        Me.lblConfigId.Size = New System.Drawing.Size(49, 13)
        Me.lblConfigId.TabIndex = 158
        Me.lblConfigId.Text = "Config Id"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(408, 205)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(101, 23)
        Me.btnExecute.TabIndex = 154
        Me.btnExecute.Text = "GetBomItems"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(35, 64)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 157
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(35, 31)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(157, 13)
        Me.lblDescription.TabIndex = 156
        Me.lblDescription.Text = "Get Records for a specific BOM"
        '
        'ctrBomSave
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSave)
        Me.Controls.Add(Me.txtViewName)
        Me.Controls.Add(Me.lblViewName)
        Me.Controls.Add(Me.cmbGetLatest)
        Me.Controls.Add(Me.numViewConfigId)
        Me.Controls.Add(Me.lblViewConfigId)
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.numLevel)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.lblGetLatest)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.lblRecordId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.numVersionIndex)
        Me.Controls.Add(Me.lblVersionIndex)
        Me.Controls.Add(Me.numConfigId)
        Me.Controls.Add(Me.lblConfigId)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Name = "ctrBomSave"
        Me.Size = New System.Drawing.Size(622, 544)
        CType(Me.numViewConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.GroupBoxModule1.ResumeLayout(False)
        Me.TabModule1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.splObjGr1.Panel1.ResumeLayout(False)
        Me.splObjGr1.Panel2.ResumeLayout(False)
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splObjGr1.ResumeLayout(False)
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        CType(Me.numLevel, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVersionIndex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents txtViewName As System.Windows.Forms.TextBox
    Public WithEvents lblViewName As System.Windows.Forms.Label
    Friend WithEvents cmbGetLatest As System.Windows.Forms.ComboBox
    Friend WithEvents numViewConfigId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblViewConfigId As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBoxModule1 As System.Windows.Forms.GroupBox
    Friend WithEvents TabModule1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents splObjGr1 As System.Windows.Forms.SplitContainer
    Friend WithEvents grvObjects As System.Windows.Forms.DataGridView
    Friend WithEvents grvProperties As System.Windows.Forms.DataGridView
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents txtJSON As System.Windows.Forms.RichTextBox
    Friend WithEvents numLevel As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblLevel As System.Windows.Forms.Label
    Friend WithEvents lblGetLatest As System.Windows.Forms.Label
    Friend WithEvents numRecordId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRecordId As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents numObjectId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblObjectId As System.Windows.Forms.Label
    Friend WithEvents numVersionIndex As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblVersionIndex As System.Windows.Forms.Label
    Friend WithEvents numConfigId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblConfigId As System.Windows.Forms.Label
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents lblParameters As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
End Class
