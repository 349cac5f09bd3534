<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrExportRelatedFilesSpecific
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
        Me.lblFileIds = New System.Windows.Forms.Label()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.txtFileIds = New System.Windows.Forms.TextBox()
        Me.lblRecordId = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblComa = New System.Windows.Forms.Label()
        Me.chkZipped = New System.Windows.Forms.CheckBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'lblFileIds
        '
        Me.lblFileIds.AutoSize = True
        Me.lblFileIds.Location = New System.Drawing.Point(28, 114)
        Me.lblFileIds.Name = "lblFileIds"
        Me.lblFileIds.Size = New System.Drawing.Size(40, 13)
        Me.lblFileIds.TabIndex = 103
        Me.lblFileIds.Text = "File Ids"
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(128, 85)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(101, 20)
        Me.numRecordId.TabIndex = 0
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'txtFileIds
        '
        Me.txtFileIds.Location = New System.Drawing.Point(128, 111)
        Me.txtFileIds.Name = "txtFileIds"
        Me.txtFileIds.Size = New System.Drawing.Size(320, 20)
        Me.txtFileIds.TabIndex = 2
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(28, 87)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 100
        Me.lblRecordId.Text = "Record Id"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(347, 85)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(101, 20)
        Me.numObjectId.TabIndex = 1
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(254, 87)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 99
        Me.lblObjectId.Text = "Object Id"
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(3, 186)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(565, 284)
        Me.txtJSON.TabIndex = 7
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(474, 158)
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
        Me.lblParameters.Location = New System.Drawing.Point(27, 58)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 96
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(219, 13)
        Me.lblDescription.TabIndex = 95
        Me.lblDescription.Text = "Get selected related files for a specific record"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(179, 13)
        Me.lblTitle.TabIndex = 94
        Me.lblTitle.Text = "Export Related Files (Specific)"
        '
        'lblComa
        '
        Me.lblComa.Enabled = False
        Me.lblComa.Location = New System.Drawing.Point(27, 127)
        Me.lblComa.Name = "lblComa"
        Me.lblComa.Size = New System.Drawing.Size(66, 37)
        Me.lblComa.TabIndex = 104
        Me.lblComa.Text = "(Comma" &
    " separated)"
        '
        'chkZipped
        '
        Me.chkZipped.AutoSize = True
        Me.chkZipped.Checked = True
        Me.chkZipped.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipped.Location = New System.Drawing.Point(128, 137)
        Me.chkZipped.Name = "chkZipped"
        Me.chkZipped.Size = New System.Drawing.Size(125, 17)
        Me.chkZipped.TabIndex = 3
        Me.chkZipped.Text = "Zipped in a single file"
        Me.chkZipped.UseVisualStyleBackColor = True
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(27, 163)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(95, 13)
        Me.lblLocation.TabIndex = 98
        Me.lblLocation.Text = "Download location"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(433, 158)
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
        Me.txtLocation.Location = New System.Drawing.Point(128, 160)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(299, 20)
        Me.txtLocation.TabIndex = 4
        Me.txtLocation.Text = "C:\Temp"
        '
        'ctrExportRelatedFilesSpecific
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.chkZipped)
        Me.Controls.Add(Me.lblComa)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.lblFileIds)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.txtFileIds)
        Me.Controls.Add(Me.lblRecordId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.txtJSON)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrExportRelatedFilesSpecific"
        Me.Size = New System.Drawing.Size(571, 478)
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lblFileIds As Label
    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents txtFileIds As TextBox
    Friend WithEvents lblRecordId As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblComa As Label
    Friend WithEvents chkZipped As CheckBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents btnSelect As Button
    Friend WithEvents txtLocation As TextBox
End Class
