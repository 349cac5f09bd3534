Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrProcesses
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
    <DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.numReordId = New System.Windows.Forms.NumericUpDown()
        Me.numChildObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label5 = New System.Windows.Forms.Label()
        Me.numStageId = New System.Windows.Forms.NumericUpDown()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtRecordIds = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.numReordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numChildObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStageId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numReordId
        '
        Me.numReordId.Location = New System.Drawing.Point(116, 96)
        Me.numReordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numReordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numReordId.Name = "numReordId"
        Me.numReordId.Size = New System.Drawing.Size(93, 20)
        Me.numReordId.TabIndex = 108
        Me.numReordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numReordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numChildObjectId
        '
        Me.numChildObjectId.Location = New System.Drawing.Point(116, 151)
        Me.numChildObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numChildObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numChildObjectId.Name = "numChildObjectId"
        Me.numChildObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numChildObjectId.TabIndex = 107
        Me.numChildObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numChildObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(32, 154)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(76, 13)
        Me.label5.TabIndex = 106
        Me.label5.Text = "Child Object Id"
        '
        'numStageId
        '
        Me.numStageId.Location = New System.Drawing.Point(116, 122)
        Me.numStageId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numStageId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStageId.Name = "numStageId"
        Me.numStageId.Size = New System.Drawing.Size(93, 20)
        Me.numStageId.TabIndex = 105
        Me.numStageId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numStageId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(116, 70)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 104
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(32, 180)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(65, 13)
        Me.label4.TabIndex = 103
        Me.label4.Text = "Record Id(s)"
        '
        'txtRecordIds
        '
        Me.txtRecordIds.Location = New System.Drawing.Point(116, 177)
        Me.txtRecordIds.Name = "txtRecordIds"
        Me.txtRecordIds.Size = New System.Drawing.Size(218, 20)
        Me.txtRecordIds.TabIndex = 102
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(32, 125)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(47, 13)
        Me.label3.TabIndex = 101
        Me.label3.Text = "Stage Id"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(32, 99)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(54, 13)
        Me.label2.TabIndex = 100
        Me.label2.Text = "Record Id"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(32, 73)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(50, 13)
        Me.label1.TabIndex = 99
        Me.label1.Text = "Object Id"
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(218, 223)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(116, 21)
        Me.btnExecute.TabIndex = 98
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(19, 38)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(125, 13)
        Me.lblDescription.TabIndex = 97
        Me.lblDescription.Text = "Add Resources in stages"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(19, 15)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(86, 13)
        Me.lblTitle.TabIndex = 96
        Me.lblTitle.Text = "Process Items"
        '
        'ctrProcesses
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numReordId)
        Me.Controls.Add(Me.numChildObjectId)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.numStageId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.txtRecordIds)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrProcesses"
        Me.Size = New System.Drawing.Size(411, 503)
        CType(Me.numReordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numChildObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numStageId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numReordId As NumericUpDown
    Friend WithEvents numChildObjectId As NumericUpDown
    Friend WithEvents label5 As Label
    Friend WithEvents numStageId As NumericUpDown
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents label4 As Label
    Private WithEvents txtRecordIds As TextBox
    Friend WithEvents label3 As Label
    Friend WithEvents label2 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
End Class
