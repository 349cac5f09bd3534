<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrExportRelatedFilesAll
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
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.chkZipped = New System.Windows.Forms.CheckBox()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.lblRecordId = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblGetAllRevisions = New System.Windows.Forms.Label()
        Me.cmbGetAllRevisions = New System.Windows.Forms.ComboBox()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(441, 153)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(35, 23)
        Me.btnSelect.TabIndex = 123
        Me.btnSelect.Text = "..."
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(129, 155)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(300, 20)
        Me.txtLocation.TabIndex = 122
        Me.txtLocation.Text = "C:\Temp"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(28, 158)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(95, 13)
        Me.lblLocation.TabIndex = 121
        Me.lblLocation.Text = "Download location"
        '
        'chkZipped
        '
        Me.chkZipped.AutoSize = True
        Me.chkZipped.Checked = True
        Me.chkZipped.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipped.Location = New System.Drawing.Point(31, 132)
        Me.chkZipped.Name = "chkZipped"
        Me.chkZipped.Size = New System.Drawing.Size(125, 17)
        Me.chkZipped.TabIndex = 120
        Me.chkZipped.Text = "Zipped in a single file"
        Me.chkZipped.UseVisualStyleBackColor = True
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(88, 106)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(101, 20)
        Me.numRecordId.TabIndex = 119
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(28, 108)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 118
        Me.lblRecordId.Text = "Record Id"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(251, 106)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(101, 20)
        Me.numObjectId.TabIndex = 116
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(195, 108)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 117
        Me.lblObjectId.Text = "Object Id"
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(3, 184)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(566, 286)
        Me.txtJSON.TabIndex = 115
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(482, 152)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 111
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 79)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 114
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(189, 13)
        Me.lblDescription.TabIndex = 113
        Me.lblDescription.Text = "Get all related files for a specific record"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(147, 13)
        Me.lblTitle.TabIndex = 112
        Me.lblTitle.Text = "Export Related Files (All)"
        '
        'lblGetAllRevisions
        '
        Me.lblGetAllRevisions.AutoSize = True
        Me.lblGetAllRevisions.Location = New System.Drawing.Point(368, 108)
        Me.lblGetAllRevisions.Name = "lblGetAllRevisions"
        Me.lblGetAllRevisions.Size = New System.Drawing.Size(81, 13)
        Me.lblGetAllRevisions.TabIndex = 124
        Me.lblGetAllRevisions.Text = "Get all revisions"
        '
        'cmbGetAllRevisions
        '
        Me.cmbGetAllRevisions.FormattingEnabled = True
        Me.cmbGetAllRevisions.Items.AddRange(New Object() {"true", "false"})
        Me.cmbGetAllRevisions.Location = New System.Drawing.Point(464, 105)
        Me.cmbGetAllRevisions.Name = "cmbGetAllRevisions"
        Me.cmbGetAllRevisions.Size = New System.Drawing.Size(93, 21)
        Me.cmbGetAllRevisions.TabIndex = 125
        '
        'ctrExportRelatedFilesAll
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cmbGetAllRevisions)
        Me.Controls.Add(Me.lblGetAllRevisions)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.chkZipped)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.lblRecordId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.txtJSON)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrExportRelatedFilesAll"
        Me.Size = New System.Drawing.Size(572, 478)
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents btnSelect As Button
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents chkZipped As CheckBox
    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents lblRecordId As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblGetAllRevisions As Label
    Friend WithEvents cmbGetAllRevisions As ComboBox
End Class
