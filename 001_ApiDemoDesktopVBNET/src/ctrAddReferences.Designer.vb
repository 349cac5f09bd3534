<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrAddReferences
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

    'NOTE: The following procedure is required by the Control Designer
    'It can be modified using the Control Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.numRefRecordId = New System.Windows.Forms.NumericUpDown()
        Me.numPrFolderId = New System.Windows.Forms.NumericUpDown()
        Me.label3 = New System.Windows.Forms.Label()
        Me.numRecRecordId = New System.Windows.Forms.NumericUpDown()
        Me.label2 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.numRecObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblRecordId = New System.Windows.Forms.Label()
        CType(Me.numRefRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPrFolderId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numRefRecordId
        '
        Me.numRefRecordId.Location = New System.Drawing.Point(122, 120)
        Me.numRefRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRefRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRefRecordId.Name = "numRefRecordId"
        Me.numRefRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numRefRecordId.TabIndex = 143
        Me.numRefRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRefRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numPrFolderId
        '
        Me.numPrFolderId.Location = New System.Drawing.Point(122, 196)
        Me.numPrFolderId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numPrFolderId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPrFolderId.Name = "numPrFolderId"
        Me.numPrFolderId.Size = New System.Drawing.Size(93, 20)
        Me.numPrFolderId.TabIndex = 141
        Me.numPrFolderId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPrFolderId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(20, 198)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(48, 13)
        Me.label3.TabIndex = 142
        Me.label3.Text = "Folder Id"
        '
        'numRecRecordId
        '
        Me.numRecRecordId.Location = New System.Drawing.Point(122, 170)
        Me.numRecRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecRecordId.Name = "numRecRecordId"
        Me.numRecRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numRecRecordId.TabIndex = 139
        Me.numRecRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(20, 172)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(91, 13)
        Me.label2.TabIndex = 140
        Me.label2.Text = "Source Record Id"
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(236, 228)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 138
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'numRecObjectId
        '
        Me.numRecObjectId.Location = New System.Drawing.Point(122, 144)
        Me.numRecObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecObjectId.Name = "numRecObjectId"
        Me.numRecObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numRecObjectId.TabIndex = 136
        Me.numRecObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(20, 146)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(87, 13)
        Me.label1.TabIndex = 137
        Me.label1.Text = "Source Object Id"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(20, 56)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 135
        Me.lblParameters.Text = "Parameters"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(20, 22)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(291, 13)
        Me.lblTitle.TabIndex = 134
        Me.lblTitle.Text = "Add references to any record specifying the folder"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(122, 92)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 131
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(20, 94)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 133
        Me.lblObjectId.Text = "Object Id"
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(20, 120)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 132
        Me.lblRecordId.Text = "Record Id"
        '
        'ctrAddReferences
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numRefRecordId)
        Me.Controls.Add(Me.numPrFolderId)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.numRecRecordId)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.numRecObjectId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.lblRecordId)
        Me.Name = "ctrAddReferences"
        Me.Size = New System.Drawing.Size(447, 473)
        CType(Me.numRefRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPrFolderId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numRefRecordId As NumericUpDown
    Friend WithEvents numPrFolderId As NumericUpDown
    Friend WithEvents label3 As Label
    Friend WithEvents numRecRecordId As NumericUpDown
    Friend WithEvents label2 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents numRecObjectId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblRecordId As Label
End Class
