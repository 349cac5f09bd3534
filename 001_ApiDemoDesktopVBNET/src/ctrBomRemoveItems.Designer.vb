<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrBomRemoveItems
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.numChildRecordId = New System.Windows.Forms.NumericUpDown()
        Me.label4 = New System.Windows.Forms.Label()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtConfigInstaceIds = New System.Windows.Forms.TextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.numChildRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numChildRecordId
        '
        Me.numChildRecordId.Location = New System.Drawing.Point(116, 90)
        Me.numChildRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numChildRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChildRecordId.Name = "numChildRecordId"
        Me.numChildRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numChildRecordId.TabIndex = 193
        Me.numChildRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numChildRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(31, 92)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(54, 13)
        Me.label4.TabIndex = 192
        Me.label4.Text = "Record Id"
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(116, 59)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 191
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(31, 61)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(50, 13)
        Me.label1.TabIndex = 190
        Me.label1.Text = "Object Id"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(9, 121)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(101, 13)
        Me.label2.TabIndex = 189
        Me.label2.Text = "ConfigInsance Id (s)"
        '
        'txtConfigInstaceIds
        '
        Me.txtConfigInstaceIds.Location = New System.Drawing.Point(116, 118)
        Me.txtConfigInstaceIds.Name = "txtConfigInstaceIds"
        Me.txtConfigInstaceIds.Size = New System.Drawing.Size(218, 20)
        Me.txtConfigInstaceIds.TabIndex = 188
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(218, 168)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(116, 21)
        Me.btnExecute.TabIndex = 187
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(9, 36)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(60, 13)
        Me.lblDescription.TabIndex = 186
        Me.lblDescription.Text = "Parameters"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(9, 13)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(115, 13)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "Bom Remove Items"
        '
        'ctrBomRemoveItems
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numChildRecordId)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.txtConfigInstaceIds)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrBomRemoveItems"
        Me.Size = New System.Drawing.Size(390, 339)
        CType(Me.numChildRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numChildRecordId As NumericUpDown
    Friend WithEvents label4 As Label
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents label2 As Label
    Private WithEvents txtConfigInstaceIds As TextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
End Class
