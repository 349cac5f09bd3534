<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrObjectFieldGroups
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
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.GroupBoxModule1 = New System.Windows.Forms.GroupBox()
        Me.TabModule1 = New System.Windows.Forms.TabControl()
        Me.TabPage3 = New System.Windows.Forms.TabPage()
        Me.splObjGr1 = New System.Windows.Forms.SplitContainer()
        Me.grvObjects = New System.Windows.Forms.DataGridView()
        Me.grvProperties = New System.Windows.Forms.DataGridView()
        Me.TabPage4 = New System.Windows.Forms.TabPage()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.Splitter1 = New System.Windows.Forms.Splitter()
        Me.lblHelp = New System.Windows.Forms.Label()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.menuCopySelectedValue1 = New System.Windows.Forms.ToolStripMenuItem()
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
        Me.lblTitle.Location = New System.Drawing.Point(27, 24)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(88, 13)
        Me.lblTitle.TabIndex = 6
        Me.lblTitle.Text = "Object Groups"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 47)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(158, 13)
        Me.lblDescription.TabIndex = 8
        Me.lblDescription.Text = "Get all objects with Field Groups"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(482, 83)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 2
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'GroupBoxModule1
        '
        Me.GroupBoxModule1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxModule1.Controls.Add(Me.TabModule1)
        Me.GroupBoxModule1.Location = New System.Drawing.Point(18, 112)
        Me.GroupBoxModule1.Name = "GroupBoxModule1"
        Me.GroupBoxModule1.Size = New System.Drawing.Size(539, 351)
        Me.GroupBoxModule1.TabIndex = 23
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
        Me.TabModule1.Size = New System.Drawing.Size(527, 326)
        Me.TabModule1.TabIndex = 1
        '
        'TabPage3
        '
        Me.TabPage3.Controls.Add(Me.splObjGr1)
        Me.TabPage3.Location = New System.Drawing.Point(4, 22)
        Me.TabPage3.Name = "TabPage3"
        Me.TabPage3.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage3.Size = New System.Drawing.Size(519, 300)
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
        Me.splObjGr1.Size = New System.Drawing.Size(507, 288)
        Me.splObjGr1.SplitterDistance = 212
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
        Me.grvObjects.Size = New System.Drawing.Size(212, 288)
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
        Me.grvProperties.Size = New System.Drawing.Size(291, 288)
        Me.grvProperties.TabIndex = 26
        '
        'TabPage4
        '
        Me.TabPage4.Controls.Add(Me.txtJSON)
        Me.TabPage4.Location = New System.Drawing.Point(4, 22)
        Me.TabPage4.Name = "TabPage4"
        Me.TabPage4.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage4.Size = New System.Drawing.Size(519, 300)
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
        Me.txtJSON.Size = New System.Drawing.Size(510, 288)
        Me.txtJSON.TabIndex = 0
        Me.txtJSON.Text = ""
        '
        'Splitter1
        '
        Me.Splitter1.Location = New System.Drawing.Point(0, 0)
        Me.Splitter1.Name = "Splitter1"
        Me.Splitter1.Size = New System.Drawing.Size(3, 478)
        Me.Splitter1.TabIndex = 24
        Me.Splitter1.TabStop = False
        '
        'lblHelp
        '
        Me.lblHelp.AutoSize = True
        Me.lblHelp.Enabled = False
        Me.lblHelp.Location = New System.Drawing.Point(27, 71)
        Me.lblHelp.Name = "lblHelp"
        Me.lblHelp.Size = New System.Drawing.Size(281, 13)
        Me.lblHelp.TabIndex = 25
        Me.lblHelp.Text = "(Select an Object on the first grid to see their Field Groups)"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.menuCopySelectedValue1})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(181, 48)
        '
        'menuCopySelectedValue1
        '
        Me.menuCopySelectedValue1.Name = "menuCopySelectedValue1"
        Me.menuCopySelectedValue1.Size = New System.Drawing.Size(180, 22)
        Me.menuCopySelectedValue1.Text = "Copy cell value"
        '
        'ctrObjectFieldGroups
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblHelp)
        Me.Controls.Add(Me.Splitter1)
        Me.Controls.Add(Me.GroupBoxModule1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrObjectFieldGroups"
        Me.Size = New System.Drawing.Size(572, 478)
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
    Friend WithEvents GroupBoxModule1 As GroupBox
    Friend WithEvents TabModule1 As TabControl
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents splObjGr1 As SplitContainer
    Friend WithEvents grvObjects As DataGridView
    Friend WithEvents Splitter1 As Splitter
    Friend WithEvents grvProperties As DataGridView
    Friend WithEvents lblHelp As Label
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Friend WithEvents menuCopySelectedValue1 As ToolStripMenuItem
End Class
