<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrPropertyCardStructureByID
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.numFieldGroupId = New System.Windows.Forms.NumericUpDown()
        Me.lblFieldGroupId = New System.Windows.Forms.Label()
        Me.lblRecordId = New System.Windows.Forms.Label()
        Me.numTabId = New System.Windows.Forms.NumericUpDown()
        Me.lblGroupObjectId = New System.Windows.Forms.Label()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.grvObjects = New System.Windows.Forms.DataGridView()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.lblParameters = New System.Windows.Forms.Label()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numFieldGroupId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTabId, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 14)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(84, 13)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "Property Card"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 37)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(222, 13)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Get Property Card structure by using a Tab ID"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(568, 159)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 4
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 607)
        Me.Splitter1.TabIndex = 24
        Me.Splitter1.TabStop = False
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(114, 105)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(100, 20)
        Me.numObjectId.TabIndex = 0
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(27, 107)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 30
        Me.lblObjectId.Text = "Object Id"
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(114, 135)
        Me.numRecordId.Maximum = New Decimal(New Integer() {100000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(100, 20)
        Me.numRecordId.TabIndex = 1
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numFieldGroupId
        '
        Me.numFieldGroupId.Location = New System.Drawing.Point(355, 105)
        Me.numFieldGroupId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numFieldGroupId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numFieldGroupId.Name = "numFieldGroupId"
        Me.numFieldGroupId.Size = New System.Drawing.Size(100, 20)
        Me.numFieldGroupId.TabIndex = 2
        Me.numFieldGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFieldGroupId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblFieldGroupId
        '
        Me.lblFieldGroupId.AutoSize = True
        Me.lblFieldGroupId.Location = New System.Drawing.Point(242, 107)
        Me.lblFieldGroupId.Name = "lblFieldGroupId"
        Me.lblFieldGroupId.Size = New System.Drawing.Size(73, 13)
        Me.lblFieldGroupId.TabIndex = 29
        Me.lblFieldGroupId.Text = "Field Group Id"
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(27, 137)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 28
        Me.lblRecordId.Text = "Record Id"
        '
        'numTabId
        '
        Me.numTabId.Location = New System.Drawing.Point(355, 135)
        Me.numTabId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numTabId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTabId.Name = "numTabId"
        Me.numTabId.Size = New System.Drawing.Size(100, 20)
        Me.numTabId.TabIndex = 3
        Me.numTabId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTabId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblGroupObjectId
        '
        Me.lblGroupObjectId.AutoSize = True
        Me.lblGroupObjectId.Location = New System.Drawing.Point(242, 137)
        Me.lblGroupObjectId.Name = "lblGroupObjectId"
        Me.lblGroupObjectId.Size = New System.Drawing.Size(38, 13)
        Me.lblGroupObjectId.TabIndex = 32
        Me.lblGroupObjectId.Text = "Tab Id"
        '
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(9, 188)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(634, 416)
        Me.GroupBoxModule1.TabIndex = 5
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
        Me.TabModule1.Size = New System.Drawing.Size(622, 391)
        Me.TabModule1.TabIndex = 6
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(614, 365)
        Me.TabPage3.TabIndex = 0
        Me.TabPage3.Text = "Grid"
        Me.TabPage3.UseVisualStyleBackColor = True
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
        Me.splObjGr1.Panel1.Controls.Add(Me.grvObjects)
        '
        'splObjGr1.Panel2
        '
        Me.splObjGr1.Panel2.Controls.Add(Me.grvProperties)
        Me.splObjGr1.Size = New System.Drawing.Size(602, 353)
        Me.splObjGr1.SplitterDistance = 250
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
        Me.grvObjects.Size = New System.Drawing.Size(250, 353)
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
        Me.grvProperties.ReadOnly = True
        Me.grvProperties.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvProperties.Size = New System.Drawing.Size(348, 353)
        Me.grvProperties.TabIndex = 26
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(614, 365)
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
        Me.txtJSON.Size = New System.Drawing.Size(602, 353)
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
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 72)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 91
        Me.lblParameters.Text = "Parameters"
        '
        'ctrPropertyCardStructureByID
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.numTabId)
        Me.Controls.Add(Me.lblGroupObjectId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.numFieldGroupId)
        Me.Controls.Add(Me.lblFieldGroupId)
        Me.Controls.Add(Me.lblRecordId)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrPropertyCardStructureByID"
        Me.Size = New System.Drawing.Size(646, 607)
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numFieldGroupId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTabId, System.ComponentModel.ISupportInitialize).EndInit()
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
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents numFieldGroupId As NumericUpDown
    Friend WithEvents lblFieldGroupId As Label
    Friend WithEvents lblRecordId As Label
    Friend WithEvents numTabId As NumericUpDown
    Friend WithEvents lblGroupObjectId As Label
    Friend WithEvents GroupBoxModule1 As GroupBox
    Friend WithEvents TabModule1 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents splObjGr1 As SplitContainer
    Friend WithEvents grvObjects As DataGridView
    Friend WithEvents grvProperties As DataGridView
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As ToolStripMenuItem
    Friend WithEvents lblParameters As Label
End Class
