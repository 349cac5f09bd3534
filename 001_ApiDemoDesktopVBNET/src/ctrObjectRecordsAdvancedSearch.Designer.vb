<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrObjectRecordsAdvancedSearch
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
        Me.cmbDisplayRichText = New System.Windows.Forms.ComboBox()
        Me.lblDisplayRichText = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtSearchIn = New System.Windows.Forms.TextBox()
        Me.txtSearchFor = New System.Windows.Forms.TextBox()
        Me.lblSearchIn = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.grvObjects = New System.Windows.Forms.DataGridView()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.lblSearchFor = New System.Windows.Forms.Label()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.cmbIncludeSubfolders = New System.Windows.Forms.ComboBox()
        Me.cmbShowAll = New System.Windows.Forms.ComboBox()
        Me.lblShowAll = New System.Windows.Forms.Label()
        Me.lblIncludeSubfolder = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.numPageNumber = New System.Windows.Forms.NumericUpDown()
        Me.numItemsPerPage = New System.Windows.Forms.NumericUpDown()
        Me.lblItemPerPage = New System.Windows.Forms.Label()
        Me.lblPageNumber = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.cmbIncludeCustomFields = New System.Windows.Forms.ComboBox()
        Me.lblIncludeCustomFields = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.TabPage4.SuspendLayout()
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.splObjGr1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.splObjGr1.Panel1.SuspendLayout()
        Me.splObjGr1.Panel2.SuspendLayout()
        Me.splObjGr1.SuspendLayout()
        Me.TabModule1.SuspendLayout()
        Me.TabPage3.SuspendLayout()
        Me.GroupBoxModule1.SuspendLayout()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cmbDisplayRichText
        '
        Me.cmbDisplayRichText.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbDisplayRichText.FormattingEnabled = True
        Me.cmbDisplayRichText.Location = New System.Drawing.Point(355, 121)
        Me.cmbDisplayRichText.Name = "cmbDisplayRichText"
        Me.cmbDisplayRichText.Size = New System.Drawing.Size(78, 21)
        Me.cmbDisplayRichText.TabIndex = 58
        '
        'lblDisplayRichText
        '
        Me.lblDisplayRichText.AutoSize = True
        Me.lblDisplayRichText.Location = New System.Drawing.Point(235, 124)
        Me.lblDisplayRichText.Name = "lblDisplayRichText"
        Me.lblDisplayRichText.Size = New System.Drawing.Size(90, 13)
        Me.lblDisplayRichText.TabIndex = 74
        Me.lblDisplayRichText.Text = "Display Rich Text"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(180, 265)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 13)
        Me.Label3.TabIndex = 73
        '
        'txtSearchIn
        '
        Me.txtSearchIn.Location = New System.Drawing.Point(40, 249)
        Me.txtSearchIn.Name = "txtSearchIn"
        Me.txtSearchIn.Size = New System.Drawing.Size(393, 20)
        Me.txtSearchIn.TabIndex = 62
        '
        'txtSearchFor
        '
        Me.txtSearchFor.Location = New System.Drawing.Point(40, 210)
        Me.txtSearchFor.Name = "txtSearchFor"
        Me.txtSearchFor.Size = New System.Drawing.Size(393, 20)
        Me.txtSearchFor.TabIndex = 60
        '
        'lblSearchIn
        '
        Me.lblSearchIn.AutoSize = True
        Me.lblSearchIn.Location = New System.Drawing.Point(37, 233)
        Me.lblSearchIn.Name = "lblSearchIn"
        Me.lblSearchIn.Size = New System.Drawing.Size(221, 13)
        Me.lblSearchIn.TabIndex = 72
        Me.lblSearchIn.Text = "Conditions: e.g.: ( Field1 or Field2 ) and Field3"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(457, 246)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(85, 23)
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
        Me.TabPage4.Size = New System.Drawing.Size(506, 280)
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
        Me.grvProperties.Size = New System.Drawing.Size(284, 268)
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
        Me.grvObjects.Size = New System.Drawing.Size(206, 247)
        Me.grvObjects.TabIndex = 25
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.lblTotal)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel1.Location = New System.Drawing.Point(0, 247)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(206, 21)
        Me.Panel1.TabIndex = 41
        '
        'lblSearchFor
        '
        Me.lblSearchFor.AutoSize = True
        Me.lblSearchFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSearchFor.Location = New System.Drawing.Point(37, 194)
        Me.lblSearchFor.Name = "lblSearchFor"
        Me.lblSearchFor.Size = New System.Drawing.Size(286, 13)
        Me.lblSearchFor.TabIndex = 71
        Me.lblSearchFor.Text = "Fields: e.g.: [{""Field1"":""x""},{""Field2"":""xx""},{""Field3"":""xxx""} ]"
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
        Me.splObjGr1.Panel1.Controls.Add(Me.Panel1)
        '
        'splObjGr1.Panel2
        '
        Me.splObjGr1.Panel2.Controls.Add(Me.grvProperties)
        Me.splObjGr1.Size = New System.Drawing.Size(494, 268)
        Me.splObjGr1.SplitterDistance = 206
        Me.splObjGr1.TabIndex = 25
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
        Me.TabModule1.Size = New System.Drawing.Size(514, 306)
        Me.TabModule1.TabIndex = 11
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(506, 280)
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
        Me.GroupBoxModule1.Location = New System.Drawing.Point(16, 282)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(526, 331)
        Me.GroupBoxModule1.TabIndex = 64
        Me.GroupBoxModule1.TabStop = False
        Me.GroupBoxModule1.Text = "Results"
        '
        'cmbIncludeSubfolders
        '
        Me.cmbIncludeSubfolders.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncludeSubfolders.FormattingEnabled = True
        Me.cmbIncludeSubfolders.Location = New System.Drawing.Point(355, 94)
        Me.cmbIncludeSubfolders.Name = "cmbIncludeSubfolders"
        Me.cmbIncludeSubfolders.Size = New System.Drawing.Size(78, 21)
        Me.cmbIncludeSubfolders.TabIndex = 57
        '
        'cmbShowAll
        '
        Me.cmbShowAll.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbShowAll.FormattingEnabled = True
        Me.cmbShowAll.Location = New System.Drawing.Point(355, 67)
        Me.cmbShowAll.Name = "cmbShowAll"
        Me.cmbShowAll.Size = New System.Drawing.Size(78, 21)
        Me.cmbShowAll.TabIndex = 56
        '
        'lblShowAll
        '
        Me.lblShowAll.AutoSize = True
        Me.lblShowAll.Location = New System.Drawing.Point(235, 70)
        Me.lblShowAll.Name = "lblShowAll"
        Me.lblShowAll.Size = New System.Drawing.Size(48, 13)
        Me.lblShowAll.TabIndex = 70
        Me.lblShowAll.Text = "Show All"
        '
        'lblIncludeSubfolder
        '
        Me.lblIncludeSubfolder.AutoSize = True
        Me.lblIncludeSubfolder.Location = New System.Drawing.Point(235, 97)
        Me.lblIncludeSubfolder.Name = "lblIncludeSubfolder"
        Me.lblIncludeSubfolder.Size = New System.Drawing.Size(95, 13)
        Me.lblIncludeSubfolder.TabIndex = 69
        Me.lblIncludeSubfolder.Text = "Include Subfolders"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(151, 68)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(68, 20)
        Me.numObjectId.TabIndex = 53
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(37, 70)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 68
        Me.lblObjectId.Text = "Object Id"
        '
        'numPageNumber
        '
        Me.numPageNumber.Location = New System.Drawing.Point(151, 94)
        Me.numPageNumber.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numPageNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPageNumber.Name = "numPageNumber"
        Me.numPageNumber.Size = New System.Drawing.Size(68, 20)
        Me.numPageNumber.TabIndex = 54
        Me.numPageNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPageNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numItemsPerPage
        '
        Me.numItemsPerPage.Location = New System.Drawing.Point(151, 121)
        Me.numItemsPerPage.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numItemsPerPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numItemsPerPage.Name = "numItemsPerPage"
        Me.numItemsPerPage.Size = New System.Drawing.Size(68, 20)
        Me.numItemsPerPage.TabIndex = 55
        Me.numItemsPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numItemsPerPage.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'lblItemPerPage
        '
        Me.lblItemPerPage.AutoSize = True
        Me.lblItemPerPage.Location = New System.Drawing.Point(37, 124)
        Me.lblItemPerPage.Name = "lblItemPerPage"
        Me.lblItemPerPage.Size = New System.Drawing.Size(77, 13)
        Me.lblItemPerPage.TabIndex = 67
        Me.lblItemPerPage.Text = "Items per page"
        '
        'lblPageNumber
        '
        Me.lblPageNumber.AutoSize = True
        Me.lblPageNumber.Location = New System.Drawing.Point(37, 96)
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Size = New System.Drawing.Size(72, 13)
        Me.lblPageNumber.TabIndex = 66
        Me.lblPageNumber.Text = "Page Number"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(26, 47)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 65
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(26, 34)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(353, 13)
        Me.lblDescription.TabIndex = 61
        Me.lblDescription.Text = "Get all records for a specific object and filter the data based on conditions"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(26, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(200, 13)
        Me.lblTitle.TabIndex = 59
        Me.lblTitle.Text = "Object Records Advanced Search"
        '
        'cmbIncludeCustomFields
        '
        Me.cmbIncludeCustomFields.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbIncludeCustomFields.FormattingEnabled = True
        Me.cmbIncludeCustomFields.Location = New System.Drawing.Point(355, 148)
        Me.cmbIncludeCustomFields.Name = "cmbIncludeCustomFields"
        Me.cmbIncludeCustomFields.Size = New System.Drawing.Size(78, 21)
        Me.cmbIncludeCustomFields.TabIndex = 75
        '
        'lblIncludeCustomFields
        '
        Me.lblIncludeCustomFields.AutoSize = True
        Me.lblIncludeCustomFields.Location = New System.Drawing.Point(235, 151)
        Me.lblIncludeCustomFields.Name = "lblIncludeCustomFields"
        Me.lblIncludeCustomFields.Size = New System.Drawing.Size(110, 13)
        Me.lblIncludeCustomFields.TabIndex = 76
        Me.lblIncludeCustomFields.Text = "Include Custom Fields"
        '
        'ctrObjectRecordsAdvancedSearch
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
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblSearchFor)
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
        Me.Name = "ctrObjectRecordsAdvancedSearch"
        Me.Size = New System.Drawing.Size(572, 602)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.TabPage4.ResumeLayout(False)
        CType(Me.grvProperties, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.grvObjects, System.ComponentModel.ISupportInitialize).EndInit()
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
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents cmbDisplayRichText As System.Windows.Forms.ComboBox
    Friend WithEvents lblDisplayRichText As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtSearchIn As System.Windows.Forms.TextBox
    Friend WithEvents txtSearchFor As System.Windows.Forms.TextBox
    Friend WithEvents lblSearchIn As System.Windows.Forms.Label
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents menuCopySelectedValue1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents txtJSON As System.Windows.Forms.RichTextBox
    Friend WithEvents TabPage4 As System.Windows.Forms.TabPage
    Friend WithEvents grvProperties As System.Windows.Forms.DataGridView
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents grvObjects As System.Windows.Forms.DataGridView
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents lblSearchFor As System.Windows.Forms.Label
    Friend WithEvents splObjGr1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TabModule1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage3 As System.Windows.Forms.TabPage
    Friend WithEvents GroupBoxModule1 As System.Windows.Forms.GroupBox
    Friend WithEvents cmbIncludeSubfolders As System.Windows.Forms.ComboBox
    Friend WithEvents cmbShowAll As System.Windows.Forms.ComboBox
    Friend WithEvents lblShowAll As System.Windows.Forms.Label
    Friend WithEvents lblIncludeSubfolder As System.Windows.Forms.Label
    Friend WithEvents numObjectId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblObjectId As System.Windows.Forms.Label
    Friend WithEvents numPageNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents numItemsPerPage As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblItemPerPage As System.Windows.Forms.Label
    Friend WithEvents lblPageNumber As System.Windows.Forms.Label
    Friend WithEvents lblParameters As System.Windows.Forms.Label
    Friend WithEvents lblDescription As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents cmbIncludeCustomFields As System.Windows.Forms.ComboBox
    Friend WithEvents lblIncludeCustomFields As System.Windows.Forms.Label

End Class
