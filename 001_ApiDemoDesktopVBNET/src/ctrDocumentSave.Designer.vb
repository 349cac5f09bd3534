<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrDocumentSave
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
        components = New ComponentModel.Container()
        btnBrowse = New Button()
        TabControl2 = New TabControl()
        TabPage3 = New TabPage()
        grdResult = New DataGridView()
        TabPage4 = New TabPage()
        txtJSON = New RichTextBox()
        openFileDialog1 = New OpenFileDialog()
        BtnGetFields = New Button()
        menuCopySelectedValue1 = New ToolStripMenuItem()
        ContextMenuStrip1 = New ContextMenuStrip(components)
        textBox1 = New TextBox()
        numObjectId = New NumericUpDown()
        lblObjectId = New Label()
        lblRecordId = New Label()
        lblDescription = New Label()
        lblTitle = New Label()
        lblParameters = New Label()
        numRecordId = New NumericUpDown()
        btnExecute = New Button()
        lnlPrimaryfile = New Label()
        lblThumbnail = New Label()
        btnBrowseThumbnail = New Button()
        tblThumbnail = New TextBox()
        TabControl2.SuspendLayout()
        TabPage3.SuspendLayout()
        CType(grdResult, ComponentModel.ISupportInitialize).BeginInit()
        TabPage4.SuspendLayout()
        ContextMenuStrip1.SuspendLayout()
        CType(numObjectId, ComponentModel.ISupportInitialize).BeginInit()
        CType(numRecordId, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' btnBrowse
        ' 
        btnBrowse.Location = New Point(333, 102)
        btnBrowse.Name = "btnBrowse"
        btnBrowse.Size = New Size(96, 23)
        btnBrowse.TabIndex = 113
        btnBrowse.Text = "Browse"
        btnBrowse.UseVisualStyleBackColor = True
        ' 
        ' TabControl2
        ' 
        TabControl2.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        TabControl2.Controls.Add(TabPage3)
        TabControl2.Controls.Add(TabPage4)
        TabControl2.Location = New Point(3, 181)
        TabControl2.Name = "TabControl2"
        TabControl2.SelectedIndex = 0
        TabControl2.Size = New Size(579, 339)
        TabControl2.TabIndex = 105
        ' 
        ' TabPage3
        ' 
        TabPage3.Controls.Add(grdResult)
        TabPage3.Location = New Point(4, 22)
        TabPage3.Name = "TabPage3"
        TabPage3.Padding = New Padding(3)
        TabPage3.Size = New Size(571, 313)
        TabPage3.TabIndex = 0
        TabPage3.Text = "Grid"
        TabPage3.UseVisualStyleBackColor = True
        ' 
        ' grdResult
        ' 
        grdResult.AllowUserToAddRows = False
        grdResult.AllowUserToDeleteRows = False
        grdResult.AllowUserToOrderColumns = True
        grdResult.AllowUserToResizeRows = False
        grdResult.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        grdResult.BorderStyle = BorderStyle.None
        grdResult.ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.AutoSize
        grdResult.Location = New Point(6, 6)
        grdResult.MultiSelect = False
        grdResult.Name = "grdResult"
        grdResult.ReadOnly = True
        grdResult.Size = New Size(559, 301)
        grdResult.TabIndex = 0
        ' 
        ' TabPage4
        ' 
        TabPage4.Controls.Add(txtJSON)
        TabPage4.Location = New Point(4, 22)
        TabPage4.Name = "TabPage4"
        TabPage4.Padding = New Padding(3)
        TabPage4.Size = New Size(571, 313)
        TabPage4.TabIndex = 1
        TabPage4.Text = "JSON"
        TabPage4.UseVisualStyleBackColor = True
        ' 
        ' txtJSON
        ' 
        txtJSON.Anchor = AnchorStyles.Top Or AnchorStyles.Bottom Or AnchorStyles.Left Or AnchorStyles.Right
        txtJSON.Location = New Point(6, 6)
        txtJSON.Name = "txtJSON"
        txtJSON.ReadOnly = True
        txtJSON.Size = New Size(559, 301)
        txtJSON.TabIndex = 0
        txtJSON.Text = ""
        ' 
        ' openFileDialog1
        ' 
        openFileDialog1.FileName = "openFileDialog1"
        ' 
        ' BtnGetFields
        ' 
        BtnGetFields.Location = New Point(117, 158)
        BtnGetFields.Name = "BtnGetFields"
        BtnGetFields.Size = New Size(93, 23)
        BtnGetFields.TabIndex = 111
        BtnGetFields.Text = "Get Fields"
        BtnGetFields.UseVisualStyleBackColor = True
        ' 
        ' menuCopySelectedValue1
        ' 
        menuCopySelectedValue1.Name = "menuCopySelectedValue1"
        menuCopySelectedValue1.Size = New Size(154, 22)
        menuCopySelectedValue1.Text = "Copy cell value"
        ' 
        ' ContextMenuStrip1
        ' 
        ContextMenuStrip1.Items.AddRange(New ToolStripItem() {menuCopySelectedValue1})
        ContextMenuStrip1.Name = "ContextMenuStrip1"
        ContextMenuStrip1.Size = New Size(155, 26)
        ' 
        ' textBox1
        ' 
        textBox1.Location = New Point(117, 102)
        textBox1.Name = "textBox1"
        textBox1.Size = New Size(192, 20)
        textBox1.TabIndex = 112
        ' 
        ' numObjectId
        ' 
        numObjectId.Location = New Point(117, 76)
        numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numObjectId.Name = "numObjectId"
        numObjectId.Size = New Size(93, 20)
        numObjectId.TabIndex = 102
        numObjectId.TextAlign = HorizontalAlignment.Center
        numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' lblObjectId
        ' 
        lblObjectId.AutoSize = True
        lblObjectId.Location = New Point(15, 78)
        lblObjectId.Name = "lblObjectId"
        lblObjectId.Size = New Size(50, 13)
        lblObjectId.TabIndex = 109
        lblObjectId.Text = "Object Id"
        ' 
        ' lblRecordId
        ' 
        lblRecordId.AutoSize = True
        lblRecordId.Location = New Point(231, 78)
        lblRecordId.Name = "lblRecordId"
        lblRecordId.Size = New Size(67, 13)
        lblRecordId.TabIndex = 108
        lblRecordId.Text = "GroupFieldId"
        ' 
        ' lblDescription
        ' 
        lblDescription.AutoSize = True
        lblDescription.Location = New Point(15, 34)
        lblDescription.Name = "lblDescription"
        lblDescription.Size = New Size(76, 13)
        lblDescription.TabIndex = 107
        lblDescription.Text = "Create records"
        ' 
        ' lblTitle
        ' 
        lblTitle.AutoSize = True
        lblTitle.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblTitle.Location = New Point(15, 10)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New Size(84, 13)
        lblTitle.TabIndex = 106
        lblTitle.Text = "Property Card"
        ' 
        ' lblParameters
        ' 
        lblParameters.AutoSize = True
        lblParameters.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblParameters.Location = New Point(15, 52)
        lblParameters.Name = "lblParameters"
        lblParameters.Size = New Size(70, 13)
        lblParameters.TabIndex = 110
        lblParameters.Text = "Parameters"
        ' 
        ' numRecordId
        ' 
        numRecordId.Location = New Point(333, 76)
        numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numRecordId.Name = "numRecordId"
        numRecordId.Size = New Size(93, 20)
        numRecordId.TabIndex = 103
        numRecordId.TextAlign = HorizontalAlignment.Center
        numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' btnExecute
        ' 
        btnExecute.Anchor = AnchorStyles.Top Or AnchorStyles.Right
        btnExecute.Location = New Point(497, 158)
        btnExecute.Name = "btnExecute"
        btnExecute.Size = New Size(75, 23)
        btnExecute.TabIndex = 104
        btnExecute.Text = "Execute"
        btnExecute.UseVisualStyleBackColor = True
        ' 
        ' lnlPrimaryfile
        ' 
        lnlPrimaryfile.AutoSize = True
        lnlPrimaryfile.Location = New Point(15, 107)
        lnlPrimaryfile.Name = "lnlPrimaryfile"
        lnlPrimaryfile.Size = New Size(60, 13)
        lnlPrimaryfile.TabIndex = 114
        lnlPrimaryfile.Text = "Primary File"
        ' 
        ' lblThumbnail
        ' 
        lblThumbnail.AutoSize = True
        lblThumbnail.Location = New Point(15, 134)
        lblThumbnail.Name = "lblThumbnail"
        lblThumbnail.Size = New Size(56, 13)
        lblThumbnail.TabIndex = 145
        lblThumbnail.Text = "Thumbnail"
        ' 
        ' btnBrowseThumbnail
        ' 
        btnBrowseThumbnail.Location = New Point(333, 126)
        btnBrowseThumbnail.Name = "btnBrowseThumbnail"
        btnBrowseThumbnail.Size = New Size(96, 23)
        btnBrowseThumbnail.TabIndex = 144
        btnBrowseThumbnail.Text = "Browse"
        btnBrowseThumbnail.UseVisualStyleBackColor = True
        ' 
        ' tblThumbnail
        ' 
        tblThumbnail.Location = New Point(117, 128)
        tblThumbnail.Name = "tblThumbnail"
        tblThumbnail.Size = New Size(192, 20)
        tblThumbnail.TabIndex = 143
        ' 
        ' ctrDocumentSave
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(lblThumbnail)
        Controls.Add(btnBrowseThumbnail)
        Controls.Add(tblThumbnail)
        Controls.Add(lnlPrimaryfile)
        Controls.Add(btnBrowse)
        Controls.Add(TabControl2)
        Controls.Add(BtnGetFields)
        Controls.Add(textBox1)
        Controls.Add(numObjectId)
        Controls.Add(lblObjectId)
        Controls.Add(lblRecordId)
        Controls.Add(lblDescription)
        Controls.Add(lblTitle)
        Controls.Add(lblParameters)
        Controls.Add(numRecordId)
        Controls.Add(btnExecute)
        Name = "ctrDocumentSave"
        Size = New Size(585, 531)
        TabControl2.ResumeLayout(False)
        TabPage3.ResumeLayout(False)
        CType(grdResult, ComponentModel.ISupportInitialize).EndInit()
        TabPage4.ResumeLayout(False)
        ContextMenuStrip1.ResumeLayout(False)
        CType(numObjectId, ComponentModel.ISupportInitialize).EndInit()
        CType(numRecordId, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub

    Friend WithEvents btnBrowse As Button
    Friend WithEvents TabControl2 As TabControl
    Friend WithEvents TabPage3 As TabPage
    Friend WithEvents grdResult As DataGridView
    Friend WithEvents TabPage4 As TabPage
    Friend WithEvents txtJSON As RichTextBox
    Private WithEvents openFileDialog1 As OpenFileDialog
    Friend WithEvents BtnGetFields As Button
    Friend WithEvents menuCopySelectedValue1 As ToolStripMenuItem
    Friend WithEvents ContextMenuStrip1 As ContextMenuStrip
    Private WithEvents textBox1 As TextBox
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblRecordId As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents btnExecute As Button
    Friend WithEvents lnlPrimaryfile As Label
    Friend WithEvents lblThumbnail As Label
    Friend WithEvents btnBrowseThumbnail As Button
    Private WithEvents tblThumbnail As TextBox
End Class
