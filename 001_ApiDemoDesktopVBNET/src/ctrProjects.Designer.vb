<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrProjects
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
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.numStageId = New System.Windows.Forms.NumericUpDown()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtUserIds = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.label2 = New System.Windows.Forms.Label()
        Me.label1 = New System.Windows.Forms.Label()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numStageId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(95, 105)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numRecordId.TabIndex = 104
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numStageId
        '
        Me.numStageId.Location = New System.Drawing.Point(95, 133)
        Me.numStageId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numStageId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numStageId.Name = "numStageId"
        Me.numStageId.Size = New System.Drawing.Size(93, 20)
        Me.numStageId.TabIndex = 103
        Me.numStageId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numStageId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(95, 78)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 102
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(29, 159)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(52, 13)
        Me.label4.TabIndex = 101
        Me.label4.Text = "User(s) Id"
        '
        'txtUserIds
        '
        Me.txtUserIds.Location = New System.Drawing.Point(95, 156)
        Me.txtUserIds.Name = "txtUserIds"
        Me.txtUserIds.Size = New System.Drawing.Size(218, 20)
        Me.txtUserIds.TabIndex = 100
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(29, 133)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(47, 13)
        Me.label3.TabIndex = 99
        Me.label3.Text = "Stage Id"
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(29, 107)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(54, 13)
        Me.label2.TabIndex = 98
        Me.label2.Text = "Record Id"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(29, 81)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(50, 13)
        Me.label1.TabIndex = 97
        Me.label1.Text = "Object Id"
        '
        'btnExecute
        '
        Me.btnExecute.Location = New System.Drawing.Point(198, 196)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(116, 21)
        Me.btnExecute.TabIndex = 96
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(16, 46)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(125, 13)
        Me.lblDescription.TabIndex = 95
        Me.lblDescription.Text = "Add Resources in stages"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(117, 13)
        Me.lblTitle.TabIndex = 94
        Me.lblTitle.Text = "Projects Resources"
        '
        'ctrProjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.numStageId)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.txtUserIds)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrProjects"
        Me.Size = New System.Drawing.Size(379, 425)
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numStageId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents numStageId As NumericUpDown
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents label4 As Label
    Public WithEvents txtUserIds As TextBox
    Friend WithEvents label3 As Label
    Friend WithEvents label2 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
End Class
