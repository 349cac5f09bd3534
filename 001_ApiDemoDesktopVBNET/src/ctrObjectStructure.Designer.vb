<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrObjectStructure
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
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.btnGetAll = New System.Windows.Forms.Button()
        Me.lblSectionDescription = New System.Windows.Forms.Label()
        Me.lblSectionId = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.treeResult = New System.Windows.Forms.TreeView()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.numModuleId = New System.Windows.Forms.NumericUpDown()
        Me.lblModuleId = New System.Windows.Forms.Label()
        Me.numLevel = New System.Windows.Forms.NumericUpDown()
        Me.lblLevel = New System.Windows.Forms.Label()
        Me.txtSectionId = New System.Windows.Forms.TextBox()
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.numModuleId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(106, 13)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "Objects Structure"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 47)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(154, 13)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Get tree structure for all objects"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 78)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 10
        Me.lblParameters.Text = "Parameters"
        '
        'btnGetAll
        '
        Me.btnGetAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnGetAll.Location = New System.Drawing.Point(482, 162)
        Me.btnGetAll.Name = "btnGetAll"
        Me.btnGetAll.Size = New System.Drawing.Size(75, 23)
        Me.btnGetAll.TabIndex = 3
        Me.btnGetAll.Text = "Get All"
        Me.btnGetAll.UseVisualStyleBackColor = True
        '
        'lblSectionDescription
        '
        Me.lblSectionDescription.AutoSize = True
        Me.lblSectionDescription.Enabled = False
        Me.lblSectionDescription.Location = New System.Drawing.Point(27, 136)
        Me.lblSectionDescription.Name = "lblSectionDescription"
        Me.lblSectionDescription.Size = New System.Drawing.Size(287, 13)
        Me.lblSectionDescription.TabIndex = 17
        Me.lblSectionDescription.Text = "(Section Id and Level are used only for Document Modules)"
        '
        'lblSectionId
        '
        Me.lblSectionId.AutoSize = True
        Me.lblSectionId.Location = New System.Drawing.Point(27, 165)
        Me.lblSectionId.Name = "lblSectionId"
        Me.lblSectionId.Size = New System.Drawing.Size(55, 13)
        Me.lblSectionId.TabIndex = 16
        Me.lblSectionId.Text = "Section Id"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.TabControl1)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 191)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(566, 284)
        Me.GroupBox1.TabIndex = 4
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Results"
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(6, 19)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(554, 259)
        Me.TabControl1.TabIndex = 5
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.treeResult)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(546, 233)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tree"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'treeResult
        '
        Me.treeResult.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.treeResult.Location = New System.Drawing.Point(6, 6)
        Me.treeResult.Name = "treeResult"
        Me.treeResult.Size = New System.Drawing.Size(534, 221)
        Me.treeResult.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.txtJSON)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(546, 233)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "JSON"
        Me.TabPage2.UseVisualStyleBackColor = True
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
        Me.txtJSON.Size = New System.Drawing.Size(534, 221)
        Me.txtJSON.TabIndex = 1
        Me.txtJSON.Text = ""
        '
        'numModuleId
        '
        Me.numModuleId.Location = New System.Drawing.Point(108, 103)
        Me.numModuleId.Maximum = New Decimal(New Integer() {100000, 0, 0, 0})
        Me.numModuleId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numModuleId.Name = "numModuleId"
        Me.numModuleId.Size = New System.Drawing.Size(71, 20)
        Me.numModuleId.TabIndex = 0
        Me.numModuleId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numModuleId.Value = New Decimal(New Integer() {191, 0, 0, 0})
        '
        'lblModuleId
        '
        Me.lblModuleId.AutoSize = True
        Me.lblModuleId.Location = New System.Drawing.Point(27, 105)
        Me.lblModuleId.Name = "lblModuleId"
        Me.lblModuleId.Size = New System.Drawing.Size(54, 13)
        Me.lblModuleId.TabIndex = 21
        Me.lblModuleId.Text = "Module Id"
        '
        'numLevel
        '
        Me.numLevel.Enabled = False
        Me.numLevel.Location = New System.Drawing.Point(335, 161)
        Me.numLevel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numLevel.Name = "numLevel"
        Me.numLevel.Size = New System.Drawing.Size(71, 20)
        Me.numLevel.TabIndex = 2
        Me.numLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numLevel.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblLevel
        '
        Me.lblLevel.AutoSize = True
        Me.lblLevel.Location = New System.Drawing.Point(284, 165)
        Me.lblLevel.Name = "lblLevel"
        Me.lblLevel.Size = New System.Drawing.Size(33, 13)
        Me.lblLevel.TabIndex = 23
        Me.lblLevel.Text = "Level"
        '
        'txtSectionId
        '
        Me.txtSectionId.Enabled = False
        Me.txtSectionId.Location = New System.Drawing.Point(108, 161)
        Me.txtSectionId.Name = "txtSectionId"
        Me.txtSectionId.Size = New System.Drawing.Size(161, 20)
        Me.txtSectionId.TabIndex = 1
        '
        'ctrObjectsStructure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtSectionId)
        Me.Controls.Add(Me.numLevel)
        Me.Controls.Add(Me.lblLevel)
        Me.Controls.Add(Me.numModuleId)
        Me.Controls.Add(Me.lblModuleId)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblSectionDescription)
        Me.Controls.Add(Me.lblSectionId)
        Me.Controls.Add(Me.btnGetAll)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrObjectsStructure"
        Me.Size = New System.Drawing.Size(572, 478)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        CType(Me.numModuleId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numLevel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents btnGetAll As Button
    Friend WithEvents lblSectionDescription As Label
    Friend WithEvents lblSectionId As Label
    Friend WithEvents GroupBox1 As GroupBox
    Friend WithEvents TabControl1 As TabControl
    Friend WithEvents TabPage1 As TabPage
    Friend WithEvents TabPage2 As TabPage
    Friend WithEvents numModuleId As NumericUpDown
    Friend WithEvents lblModuleId As Label
    Friend WithEvents treeResult As TreeView
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents numLevel As NumericUpDown
    Friend WithEvents lblLevel As Label
    Friend WithEvents txtSectionId As TextBox
End Class
