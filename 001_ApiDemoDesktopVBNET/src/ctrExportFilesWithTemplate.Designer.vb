<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrExportFilesWithTemplate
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
        Me.lblRecordIds = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numTemplateId = New System.Windows.Forms.NumericUpDown()
        Me.lblTemplateId = New System.Windows.Forms.Label()
        Me.txtRecordIds = New System.Windows.Forms.TextBox()
        Me.lblComa = New System.Windows.Forms.Label()
        Me.chkZipped = New System.Windows.Forms.CheckBox()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numTemplateId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblRecordIds
        '
        Me.lblRecordIds.AutoSize = True
        Me.lblRecordIds.Location = New System.Drawing.Point(34, 115)
        Me.lblRecordIds.Name = "lblRecordIds"
        Me.lblRecordIds.Size = New System.Drawing.Size(59, 13)
        Me.lblRecordIds.TabIndex = 80
        Me.lblRecordIds.Text = "Record Ids"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(127, 84)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(101, 20)
        Me.numObjectId.TabIndex = 0
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(34, 86)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 78
        Me.lblObjectId.Text = "Object Id"
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(3, 192)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(566, 278)
        Me.txtJSON.TabIndex = 7
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(482, 160)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 6
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 57)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 72
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(451, 13)
        Me.lblDescription.TabIndex = 70
        Me.lblDescription.Text = "This method exports all the files related to the selected record using a specific" &
    " Export Template"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(149, 13)
        Me.lblTitle.TabIndex = 69
        Me.lblTitle.Text = "Export files with template"
        '
        'numTemplateId
        '
        Me.numTemplateId.Location = New System.Drawing.Point(343, 84)
        Me.numTemplateId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numTemplateId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numTemplateId.Name = "numTemplateId"
        Me.numTemplateId.Size = New System.Drawing.Size(101, 20)
        Me.numTemplateId.TabIndex = 1
        Me.numTemplateId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numTemplateId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblTemplateId
        '
        Me.lblTemplateId.AutoSize = True
        Me.lblTemplateId.Location = New System.Drawing.Point(250, 86)
        Me.lblTemplateId.Name = "lblTemplateId"
        Me.lblTemplateId.Size = New System.Drawing.Size(63, 13)
        Me.lblTemplateId.TabIndex = 82
        Me.lblTemplateId.Text = "Template Id"
        '
        'txtRecordIds
        '
        Me.txtRecordIds.Location = New System.Drawing.Point(127, 108)
        Me.txtRecordIds.Name = "txtRecordIds"
        Me.txtRecordIds.Size = New System.Drawing.Size(101, 20)
        Me.txtRecordIds.TabIndex = 2
        '
        'lblComa
        '
        Me.lblComa.Enabled = False
        Me.lblComa.Location = New System.Drawing.Point(34, 129)
        Me.lblComa.Name = "lblComa"
        Me.lblComa.Size = New System.Drawing.Size(66, 37)
        Me.lblComa.TabIndex = 96
        Me.lblComa.Text = "(Comma separated)"
        '
        'chkZipped
        '
        Me.chkZipped.AutoSize = True
        Me.chkZipped.Checked = True
        Me.chkZipped.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipped.Location = New System.Drawing.Point(127, 134)
        Me.chkZipped.Name = "chkZipped"
        Me.chkZipped.Size = New System.Drawing.Size(125, 17)
        Me.chkZipped.TabIndex = 3
        Me.chkZipped.Text = "Zipped in a single file"
        Me.chkZipped.UseVisualStyleBackColor = True
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(441, 160)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(35, 23)
        Me.btnSelect.TabIndex = 5
        Me.btnSelect.Text = "..."
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(135, 163)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(300, 20)
        Me.txtLocation.TabIndex = 4
        Me.txtLocation.Text = "C:\Temp"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(34, 166)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(95, 13)
        Me.lblLocation.TabIndex = 98
        Me.lblLocation.Text = "Download location"
        '
        'ctrExportFilesWithTemplate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.chkZipped)
        Me.Controls.Add(Me.lblComa)
        Me.Controls.Add(Me.txtRecordIds)
        Me.Controls.Add(Me.numTemplateId)
        Me.Controls.Add(Me.lblTemplateId)
        Me.Controls.Add(Me.lblRecordIds)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.txtJSON)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrExportFilesWithTemplate"
        Me.Size = New System.Drawing.Size(572, 478)
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numTemplateId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblRecordIds As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents numTemplateId As NumericUpDown
    Friend WithEvents lblTemplateId As Label
    Friend WithEvents txtRecordIds As TextBox
    Friend WithEvents lblComa As Label
    Friend WithEvents chkZipped As CheckBox
    Friend WithEvents btnSelect As Button
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents lblLocation As Label
End Class
