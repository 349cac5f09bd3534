<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrPrimaryFile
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

    'Required by the Control Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Component Designer
    'It can be modified using the Component Designer.  Do not modify it
    'using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblRecordIds = New System.Windows.Forms.Label()
        Me.txtRecordIds = New System.Windows.Forms.TextBox()
        Me.lblComa = New System.Windows.Forms.Label()
        Me.chkZipped = New System.Windows.Forms.CheckBox()
        Me.txtLocation = New System.Windows.Forms.TextBox()
        Me.lblLocation = New System.Windows.Forms.Label()
        Me.btnSelect = New System.Windows.Forms.Button()
        Me.numVersion = New System.Windows.Forms.NumericUpDown()
        Me.lblVersion = New System.Windows.Forms.Label()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numVersion, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(3, 197)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(560, 273)
        Me.txtJSON.TabIndex = 6
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(476, 159)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 5
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 67)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 35
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblDescription.Location = New System.Drawing.Point(27, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(524, 41)
        Me.lblDescription.TabIndex = 33
        Me.lblDescription.Text = "Get primary file. Downloads one or more files in a zip file. If zip option is unse" &
    "lected then files will be downloaded directly."
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(72, 13)
        Me.lblTitle.TabIndex = 32
        Me.lblTitle.Text = "Primary File"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(369, 94)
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
        Me.lblObjectId.Location = New System.Drawing.Point(295, 96)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 65
        Me.lblObjectId.Text = "Object Id"
        '
        'lblRecordIds
        '
        Me.lblRecordIds.AutoSize = True
        Me.lblRecordIds.Location = New System.Drawing.Point(31, 96)
        Me.lblRecordIds.Name = "lblRecordIds"
        Me.lblRecordIds.Size = New System.Drawing.Size(59, 13)
        Me.lblRecordIds.TabIndex = 67
        Me.lblRecordIds.Text = "Record Ids"
        '
        'txtRecordIds
        '
        Me.txtRecordIds.Location = New System.Drawing.Point(104, 94)
        Me.txtRecordIds.Name = "txtRecordIds"
        Me.txtRecordIds.Size = New System.Drawing.Size(153, 20)
        Me.txtRecordIds.TabIndex = 0
        '
        'lblComa
        '
        Me.lblComa.Enabled = False
        Me.lblComa.Location = New System.Drawing.Point(31, 117)
        Me.lblComa.Name = "lblComa"
        Me.lblComa.Size = New System.Drawing.Size(66, 37)
        Me.lblComa.TabIndex = 69
        Me.lblComa.Text = "(Comma separated)"
        '
        'chkZipped
        '
        Me.chkZipped.AutoSize = True
        Me.chkZipped.Checked = True
        Me.chkZipped.CheckState = System.Windows.Forms.CheckState.Checked
        Me.chkZipped.Location = New System.Drawing.Point(132, 127)
        Me.chkZipped.Name = "chkZipped"
        Me.chkZipped.Size = New System.Drawing.Size(125, 17)
        Me.chkZipped.TabIndex = 2
        Me.chkZipped.Text = "Zipped in a single file"
        Me.chkZipped.UseVisualStyleBackColor = True
        '
        'txtLocation
        '
        Me.txtLocation.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtLocation.Location = New System.Drawing.Point(132, 162)
        Me.txtLocation.Name = "txtLocation"
        Me.txtLocation.Size = New System.Drawing.Size(297, 20)
        Me.txtLocation.TabIndex = 3
        Me.txtLocation.Text = "C:\Temp"
        '
        'lblLocation
        '
        Me.lblLocation.AutoSize = True
        Me.lblLocation.Location = New System.Drawing.Point(31, 165)
        Me.lblLocation.Name = "lblLocation"
        Me.lblLocation.Size = New System.Drawing.Size(95, 13)
        Me.lblLocation.TabIndex = 71
        Me.lblLocation.Text = "Download location"
        '
        'btnSelect
        '
        Me.btnSelect.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnSelect.Location = New System.Drawing.Point(435, 160)
        Me.btnSelect.Name = "btnSelect"
        Me.btnSelect.Size = New System.Drawing.Size(35, 23)
        Me.btnSelect.TabIndex = 4
        Me.btnSelect.Text = "..."
        Me.btnSelect.UseVisualStyleBackColor = True
        '
        'numVersion
        '
        Me.numVersion.Cursor = System.Windows.Forms.Cursors.Default
        Me.numVersion.Location = New System.Drawing.Point(369, 123)
        Me.numVersion.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numVersion.Minimum = New Decimal(New Integer() {1, 0, 0, -2147483648})
        Me.numVersion.Name = "numVersion"
        Me.numVersion.Size = New System.Drawing.Size(101, 20)
        Me.numVersion.TabIndex = 104
        Me.numVersion.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblVersion
        '
        Me.lblVersion.AutoSize = True
        Me.lblVersion.Location = New System.Drawing.Point(295, 125)
        Me.lblVersion.Name = "lblVersion"
        Me.lblVersion.Size = New System.Drawing.Size(42, 13)
        Me.lblVersion.TabIndex = 105
        Me.lblVersion.Text = "Version"
        '
        'ctrPrimaryFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numVersion)
        Me.Controls.Add(Me.lblVersion)
        Me.Controls.Add(Me.btnSelect)
        Me.Controls.Add(Me.txtLocation)
        Me.Controls.Add(Me.lblLocation)
        Me.Controls.Add(Me.chkZipped)
        Me.Controls.Add(Me.lblComa)
        Me.Controls.Add(Me.txtRecordIds)
        Me.Controls.Add(Me.lblRecordIds)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.txtJSON)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrPrimaryFile"
        Me.Size = New System.Drawing.Size(566, 478)
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numVersion, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblRecordIds As Label
    Friend WithEvents txtRecordIds As TextBox
    Friend WithEvents lblComa As Label
    Friend WithEvents chkZipped As CheckBox
    Friend WithEvents txtLocation As TextBox
    Friend WithEvents lblLocation As Label
    Friend WithEvents btnSelect As Button
    Friend WithEvents numVersion As NumericUpDown
    Friend WithEvents lblVersion As Label
End Class
