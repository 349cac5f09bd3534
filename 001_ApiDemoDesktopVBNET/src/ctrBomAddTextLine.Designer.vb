<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrBomAddTextLine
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
        Me.txtViewName = New System.Windows.Forms.TextBox()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.numConfigId = New System.Windows.Forms.NumericUpDown()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(153, 159)
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(229, 20)
        Me.txtViewName.TabIndex = 179
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(153, 132)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numRecordId.TabIndex = 178
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(36, 132)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(54, 13)
        Me.label2.TabIndex = 177
        Me.label2.Text = "Record Id"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(36, 159)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(61, 13)
        Me.label4.TabIndex = 174
        Me.label4.Text = "View Name"
        '
        'numConfigId
        '
        Me.numConfigId.Location = New System.Drawing.Point(153, 106)
        Me.numConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numConfigId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numConfigId.Name = "numConfigId"
        Me.numConfigId.Size = New System.Drawing.Size(93, 20)
        Me.numConfigId.TabIndex = 173
        Me.numConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numConfigId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(153, 80)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 172
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(36, 106)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(49, 13)
        Me.label3.TabIndex = 171
        Me.label3.Text = "Config Id"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(36, 80)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(50, 13)
        Me.label1.TabIndex = 170
        Me.label1.Text = "Object Id"
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(249, 231)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(116, 21)
        Me.btnExecute.TabIndex = 169
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(23, 45)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(78, 13)
        Me.lblDescription.TabIndex = 168
        Me.lblDescription.Text = "Add Text Lines"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(23, 22)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(94, 13)
        Me.lblTitle.TabIndex = 167
        Me.lblTitle.Text = "Bom Text Lines"
        '
        'ctrBomAddTextLine
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtViewName)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.numConfigId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrBomAddTextLine"
        Me.Size = New System.Drawing.Size(409, 498)
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
	Private WithEvents txtViewName As System.Windows.Forms.TextBox
	Friend WithEvents numRecordId As System.Windows.Forms.NumericUpDown
	Friend WithEvents label2 As System.Windows.Forms.Label
	Friend WithEvents label4 As System.Windows.Forms.Label
	Friend WithEvents numConfigId As System.Windows.Forms.NumericUpDown
	Friend WithEvents numObjectId As System.Windows.Forms.NumericUpDown
	Friend WithEvents label3 As System.Windows.Forms.Label
	Friend WithEvents label1 As System.Windows.Forms.Label
	Friend WithEvents btnExecute As System.Windows.Forms.Button
	Friend WithEvents lblDescription As System.Windows.Forms.Label
	Friend WithEvents lblTitle As System.Windows.Forms.Label
End Class
