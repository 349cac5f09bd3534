<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrObjectRecords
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.numPageNumber = New System.Windows.Forms.NumericUpDown()
        Me.numItemsPerPage = New System.Windows.Forms.NumericUpDown()
        Me.lblItemPerPage = New System.Windows.Forms.Label()
        Me.lblPageNumber = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblShowAll = New System.Windows.Forms.Label()
        Me.lblIncludeSubfolder = New System.Windows.Forms.Label()
        Me.cmbShowAll = New System.Windows.Forms.ComboBox()
        Me.cmbIncludeSubfolders = New System.Windows.Forms.ComboBox()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.grvObjects = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmbDisplayRichText = New System.Windows.Forms.ComboBox()
        Me.lblDisplayRichText = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearchIn = New System.Windows.Forms.TextBox()
        Me.txtSearchFor = New System.Windows.Forms.TextBox()
        Me.lblSearchIn = New System.Windows.Forms.Label()
        Me.lblSearchFor = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.cmbIncludeCustomFields = New System.Windows.Forms.ComboBox()
        Me.lblIncludeCustomFields = New System.Windows.Forms.Label()
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxModule1.SuspendLayout()
        Me.TabModule1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splObjGr1.Panel1.SuspendLayout()
        Me.splObjGr1.Panel2.SuspendLayout()
        Me.splObjGr1.SuspendLayout()
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabPage4.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(95, 13)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "Object Records"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 47)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(170, 13)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Get all records for a specific object"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 88)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 10
        Me.lblParameters.Text = "Parameters"
        '
        'numPageNumber
        '
        Me.numPageNumber.Location = New System.Drawing.Point(152, 137)
        Me.numPageNumber.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numPageNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPageNumber.Name = "numPageNumber"
        Me.numPageNumber.Size = New System.Drawing.Size(68, 20)
        Me.numPageNumber.TabIndex = 1
        Me.numPageNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPageNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numItemsPerPage
        '
        Me.numItemsPerPage.Location = New System.Drawing.Point(152, 164)
        Me.numItemsPerPage.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numItemsPerPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numItemsPerPage.Name = "numItemsPerPage"
        Me.numItemsPerPage.Size = New System.Drawing.Size(68, 20)
        Me.numItemsPerPage.TabIndex = 2
        Me.numItemsPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numItemsPerPage.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblItemPerPage
        '
        Me.lblItemPerPage.AutoSize = True
        Me.lblItemPerPage.Location = New System.Drawing.Point(38, 167)
        Me.lblItemPerPage.Name = "lblItemPerPage"
        Me.lblItemPerPage.Size = New System.Drawing.Size(77, 13)
        Me.lblItemPerPage.TabIndex = 17
        Me.lblItemPerPage.Text = "Items per page"
        '
        'lblPageNumber
        '
        Me.lblPageNumber.AutoSize = True
        Me.lblPageNumber.Location = New System.Drawing.Point(38, 139)
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Size = New System.Drawing.Size(72, 13)
        Me.lblPageNumber.TabIndex = 16
        Me.lblPageNumber.Text = "Page Number"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(152, 111)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(68, 20)
        Me.numObjectId.TabIndex = 0
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(38, 113)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 20
        Me.lblObjectId.Text = "Object Id"
        '
        'lblShowAll
        '
        Me.lblShowAll.AutoSize = True
        Me.lblShowAll.Location = New System.Drawing.Point(236, 113)
        Me.lblShowAll.Name = "lblShowAll"
        Me.lblShowAll.Size = New System.Drawing.Size(48, 13)
        Me.lblShowAll.TabIndex = 25
        Me.lblShowAll.Text = "Show All"
        '
        'lblIncludeSubfolder
        '
        Me.lblIncludeSubfolder.AutoSize = True
        Me.lblIncludeSubfolder.Location = New System.Drawing.Point(236, 140)
        Me.lblIncludeSubfolder.Name = "lblIncludeSubfolder"
        Me.lblIncludeSubfolder.Size = New System.Drawing.Size(95, 13)
        Me.lblIncludeSubfolder.TabIndex = 23
        Me.lblIncludeSubfolder.Text = "Include Subfolders"
        '
        'cmbShowAll
        '
        Me.cmbShowAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowAll.FormattingEnabled = True
        Me.cmbShowAll.Location = New System.Drawing.Point(346, 110)
        Me.cmbShowAll.Name = "cmbShowAll"
        Me.cmbShowAll.Size = New System.Drawing.Size(78, 21)
        Me.cmbShowAll.TabIndex = 3
        '
        'cmbIncludeSubfolders
        '
        Me.cmbIncludeSubfolders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncludeSubfolders.FormattingEnabled = True
        Me.cmbIncludeSubfolders.Location = New System.Drawing.Point(346, 137)
        Me.cmbIncludeSubfolders.Name = "cmbIncludeSubfolders"
        Me.cmbIncludeSubfolders.Size = New System.Drawing.Size(78, 21)
        Me.cmbIncludeSubfolders.TabIndex = 4
        '
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(17, 295)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(539, 304)
        Me.GroupBoxModule1.TabIndex = 10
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
        Me.TabModule1.Size = New System.Drawing.Size(527, 279)
        Me.TabModule1.TabIndex = 11
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(519, 253)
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
        Me.splObjGr1.Panel1.Controls.Add(Me.Panel1)
        '
        'splObjGr1.Panel2
        '
        Me.splObjGr1.Panel2.Controls.Add(Me.grvProperties)
        Me.splObjGr1.Size = New System.Drawing.Size(507, 241)
        Me.splObjGr1.SplitterDistance = 212
        Me.splObjGr1.TabIndex = 25
        '
        'grvObjects
        '
        Me.grvObjects.AllowUserToAddRows = False
        Me.grvObjects.AllowUserToDeleteRows = False
        Me.grvObjects.AllowUserToResizeRows = False
        Me.grvObjects.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.grvObjects.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.grvObjects.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grvObjects.Dock = System.Windows.Forms.DockStyle.Fill
        Me.grvObjects.Location = New System.Drawing.Point(0, 0)
        Me.grvObjects.MultiSelect = False
        Me.grvObjects.Name = "grvObjects"
        Me.grvObjects.ReadOnly = True
        Me.grvObjects.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.grvObjects.Size = New System.Drawing.Size(212, 220)
        Me.grvObjects.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 220)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(212, 21)
        Me.Panel1.TabIndex = 41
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
        Me.grvProperties.Size = New System.Drawing.Size(291, 241)
        Me.grvProperties.TabIndex = 26
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(519, 253)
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
        Me.txtJSON.Size = New System.Drawing.Size(507, 241)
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
        'cmbDisplayRichText
        '
        Me.cmbDisplayRichText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayRichText.FormattingEnabled = True
        Me.cmbDisplayRichText.Location = New System.Drawing.Point(346, 164)
        Me.cmbDisplayRichText.Name = "cmbDisplayRichText"
        Me.cmbDisplayRichText.Size = New System.Drawing.Size(78, 21)
        Me.cmbDisplayRichText.TabIndex = 6
        '
        'lblDisplayRichText
        '
        Me.lblDisplayRichText.AutoSize = True
        Me.lblDisplayRichText.Location = New System.Drawing.Point(236, 167)
        Me.lblDisplayRichText.Name = "lblDisplayRichText"
        Me.lblDisplayRichText.Size = New System.Drawing.Size(90, 13)
        Me.lblDisplayRichText.TabIndex = 52
        Me.lblDisplayRichText.Text = "Display Rich Text"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(181, 278)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 50
        '
        'txtSearchIn
        '
        Me.txtSearchIn.Location = New System.Drawing.Point(239, 244)
        Me.txtSearchIn.Name = "txtSearchIn"
        Me.txtSearchIn.Size = New System.Drawing.Size(185, 20)
        Me.txtSearchIn.TabIndex = 8
        '
        'txtSearchFor
        '
        Me.txtSearchFor.Location = New System.Drawing.Point(41, 244)
        Me.txtSearchFor.Name = "txtSearchFor"
        Me.txtSearchFor.Size = New System.Drawing.Size(179, 20)
        Me.txtSearchFor.TabIndex = 7
        '
        'lblSearchIn
        '
        Me.lblSearchIn.AutoSize = True
        Me.lblSearchIn.Location = New System.Drawing.Point(236, 228)
        Me.lblSearchIn.Name = "lblSearchIn"
        Me.lblSearchIn.Size = New System.Drawing.Size(144, 13)
        Me.lblSearchIn.TabIndex = 49
        Me.lblSearchIn.Text = "Search in (system field name)"
        '
        'lblSearchFor
        '
        Me.lblSearchFor.AutoSize = True
        Me.lblSearchFor.Location = New System.Drawing.Point(38, 228)
        Me.lblSearchFor.Name = "lblSearchFor"
        Me.lblSearchFor.Size = New System.Drawing.Size(56, 13)
        Me.lblSearchFor.TabIndex = 48
        Me.lblSearchFor.Text = "Search for"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(474, 266)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 9
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'cmbIncludeCustomFields
        '
        Me.cmbIncludeCustomFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncludeCustomFields.FormattingEnabled = True
        Me.cmbIncludeCustomFields.Location = New System.Drawing.Point(346, 191)
        Me.cmbIncludeCustomFields.Name = "cmbIncludeCustomFields"
        Me.cmbIncludeCustomFields.Size = New System.Drawing.Size(78, 21)
        Me.cmbIncludeCustomFields.TabIndex = 53
        '
        'lblIncludeCustomFields
        '
        Me.lblIncludeCustomFields.AutoSize = True
        Me.lblIncludeCustomFields.Location = New System.Drawing.Point(236, 194)
        Me.lblIncludeCustomFields.Name = "lblIncludeCustomFields"
        Me.lblIncludeCustomFields.Size = New System.Drawing.Size(110, 13)
        Me.lblIncludeCustomFields.TabIndex = 54
        Me.lblIncludeCustomFields.Text = "Include Custom Fields"
        '
        'ctrObjectRecords
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbIncludeCustomFields)
        Me.Controls.Add(Me.lblIncludeCustomFields)
        Me.Controls.Add(Me.cmbDisplayRichText)
        Me.Controls.Add(Me.lblDisplayRichText)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtSearchIn)
        Me.Controls.Add(Me.txtSearchFor)
        Me.Controls.Add(Me.lblSearchIn)
        Me.Controls.Add(Me.lblSearchFor)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.cmbIncludeSubfolders)
        Me.Controls.Add(Me.cmbShowAll)
        Me.Controls.Add(Me.lblShowAll)
        Me.Controls.Add(Me.lblIncludeSubfolder)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.numPageNumber)
        Me.Controls.Add(Me.numItemsPerPage)
        Me.Controls.Add(Me.lblItemPerPage)
        Me.Controls.Add(Me.lblPageNumber)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrObjectRecords"
        Me.Size = New System.Drawing.Size(572, 602)
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxModule1.ResumeLayout(False)
        Me.TabModule1.ResumeLayout(False)
        Me.TabPage3.ResumeLayout(False)
        Me.splObjGr1.Panel1.ResumeLayout(False)
        Me.splObjGr1.Panel2.ResumeLayout(False)
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.splObjGr1.ResumeLayout(False)
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabPage4.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents numPageNumber As NumericUpDown
    Friend WithEvents numItemsPerPage As NumericUpDown
    Friend WithEvents lblItemPerPage As Label
    Friend WithEvents lblPageNumber As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblShowAll As Label
    Friend WithEvents lblIncludeSubfolder As Label
    Friend WithEvents cmbShowAll As ComboBox
    Friend WithEvents cmbIncludeSubfolders As ComboBox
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
    Friend WithEvents Panel1 As Panel
    Friend WithEvents lblTotal As Label
    Friend WithEvents cmbDisplayRichText As ComboBox
    Friend WithEvents lblDisplayRichText As Label
    Friend WithEvents Label3 As Label
    Friend WithEvents txtSearchIn As TextBox
    Friend WithEvents txtSearchFor As TextBox
    Friend WithEvents lblSearchIn As Label
    Friend WithEvents lblSearchFor As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents cmbIncludeCustomFields As ComboBox
    Friend WithEvents lblIncludeCustomFields As Label
End Class
