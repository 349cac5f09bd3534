<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrBomAddItems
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
        Me.numParentRecId = New System.Windows.Forms.NumericUpDown()
        Me.label8 = New System.Windows.Forms.Label()
        Me.numQuantity = New System.Windows.Forms.NumericUpDown()
        Me.label7 = New System.Windows.Forms.Label()
        Me.numChildObjId = New System.Windows.Forms.NumericUpDown()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtViewName = New System.Windows.Forms.TextBox()
        Me.numChildRecordId = New System.Windows.Forms.NumericUpDown()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label4 = New System.Windows.Forms.Label()
        Me.numConfigId = New System.Windows.Forms.NumericUpDown()
        Me.numParentObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.numParentRecId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numQuantity, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChildObjId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChildRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numParentObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numParentRecId
        '
        Me.numParentRecId.Location = New System.Drawing.Point(152, 113)
        Me.numParentRecId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numParentRecId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numParentRecId.Name = "numParentRecId"
        Me.numParentRecId.Size = New System.Drawing.Size(93, 20)
        Me.numParentRecId.TabIndex = 204
        Me.numParentRecId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numParentRecId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(35, 113)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(88, 13)
        Me.label8.TabIndex = 203
        Me.label8.Text = "Parent Record Id"
        '
        'numQuantity
        '
        Me.numQuantity.Location = New System.Drawing.Point(152, 214)
        Me.numQuantity.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numQuantity.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numQuantity.Name = "numQuantity"
        Me.numQuantity.Size = New System.Drawing.Size(93, 20)
        Me.numQuantity.TabIndex = 202
        Me.numQuantity.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numQuantity.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(35, 214)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(46, 13)
        Me.label7.TabIndex = 201
        Me.label7.Text = "Quantity"
        '
        'numChildObjId
        '
        Me.numChildObjId.Location = New System.Drawing.Point(152, 188)
        Me.numChildObjId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numChildObjId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChildObjId.Name = "numChildObjId"
        Me.numChildObjId.Size = New System.Drawing.Size(93, 20)
        Me.numChildObjId.TabIndex = 200
        Me.numChildObjId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numChildObjId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(35, 188)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(76, 13)
        Me.label5.TabIndex = 199
        Me.label5.Text = "Child Object Id"
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(152, 240)
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(229, 20)
        Me.txtViewName.TabIndex = 198
        '
        'numChildRecordId
        '
        Me.numChildRecordId.Location = New System.Drawing.Point(152, 162)
        Me.numChildRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numChildRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChildRecordId.Name = "numChildRecordId"
        Me.numChildRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numChildRecordId.TabIndex = 197
        Me.numChildRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numChildRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(35, 162)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(80, 13)
        Me.label2.TabIndex = 196
        Me.label2.Text = "Child Record Id"
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(35, 240)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(61, 13)
        Me.label4.TabIndex = 193
        Me.label4.Text = "View Name"
        '
        'numConfigId
        '
        Me.numConfigId.Location = New System.Drawing.Point(152, 136)
        Me.numConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numConfigId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numConfigId.Name = "numConfigId"
        Me.numConfigId.Size = New System.Drawing.Size(93, 20)
        Me.numConfigId.TabIndex = 192
        Me.numConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numConfigId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numParentObjectId
        '
        Me.numParentObjectId.Location = New System.Drawing.Point(152, 87)
        Me.numParentObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numParentObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numParentObjectId.Name = "numParentObjectId"
        Me.numParentObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numParentObjectId.TabIndex = 191
        Me.numParentObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numParentObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(35, 136)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(49, 13)
        Me.label3.TabIndex = 190
        Me.label3.Text = "Config Id"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(35, 87)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(84, 13)
        Me.label1.TabIndex = 189
        Me.label1.Text = "Parent Object Id"
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(265, 311)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(116, 21)
        Me.btnExecute.TabIndex = 188
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(22, 52)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(54, 13)
        Me.lblDescription.TabIndex = 187
        Me.lblDescription.Text = "Add Items"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(22, 29)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(91, 13)
        Me.lblTitle.TabIndex = 186
        Me.lblTitle.Text = "Bom Add Items"
        '
        'ctrBomAddItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numParentRecId)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.numQuantity)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.numChildObjId)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.txtViewName)
        Me.Controls.Add(Me.numChildRecordId)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.numConfigId)
        Me.Controls.Add(Me.numParentObjectId)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrBomAddItems"
        Me.Size = New System.Drawing.Size(461, 468)
        CType(Me.numParentRecId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numQuantity, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChildObjId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChildRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numParentObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numParentRecId As NumericUpDown
    Friend WithEvents label8 As Label
    Friend WithEvents numQuantity As NumericUpDown
    Friend WithEvents label7 As Label
    Friend WithEvents numChildObjId As NumericUpDown
    Friend WithEvents label5 As Label
    Private WithEvents txtViewName As TextBox
    Friend WithEvents numChildRecordId As NumericUpDown
    Friend WithEvents label2 As Label
    Friend WithEvents label4 As Label
    Friend WithEvents numConfigId As NumericUpDown
    Friend WithEvents numParentObjectId As NumericUpDown
    Friend WithEvents label3 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
End Class
