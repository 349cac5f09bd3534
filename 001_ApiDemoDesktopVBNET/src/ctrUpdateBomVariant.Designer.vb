<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrUpdateBomVariant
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
        numRecordId = New NumericUpDown()
        label2 = New Label()
        numConfigInstanceId = New NumericUpDown()
        label4 = New Label()
        txtSourceConfiguration = New TextBox()
        label5 = New Label()
        numConfigId = New NumericUpDown()
        numObjectId = New NumericUpDown()
        label3 = New Label()
        label1 = New Label()
        btnExecute = New Button()
        lblDescription = New Label()
        lblTitle = New Label()
        CType(numRecordId, ComponentModel.ISupportInitialize).BeginInit()
        CType(numConfigInstanceId, ComponentModel.ISupportInitialize).BeginInit()
        CType(numConfigId, ComponentModel.ISupportInitialize).BeginInit()
        CType(numObjectId, ComponentModel.ISupportInitialize).BeginInit()
        SuspendLayout()
        ' 
        ' numRecordId
        ' 
        numRecordId.Location = New Point(144, 133)
        numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numRecordId.Name = "numRecordId"
        numRecordId.Size = New Size(93, 20)
        numRecordId.TabIndex = 163
        numRecordId.TextAlign = HorizontalAlignment.Center
        numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' label2
        ' 
        label2.AutoSize = True
        label2.Location = New Point(27, 133)
        label2.Name = "label2"
        label2.Size = New Size(54, 13)
        label2.TabIndex = 162
        label2.Text = "Record Id"
        ' 
        ' numConfigInstanceId
        ' 
        numConfigInstanceId.Location = New Point(144, 159)
        numConfigInstanceId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numConfigInstanceId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numConfigInstanceId.Name = "numConfigInstanceId"
        numConfigInstanceId.Size = New Size(93, 20)
        numConfigInstanceId.TabIndex = 159
        numConfigInstanceId.TextAlign = HorizontalAlignment.Center
        numConfigInstanceId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' label4
        ' 
        label4.AutoSize = True
        label4.Location = New Point(26, 159)
        label4.Name = "label4"
        label4.Size = New Size(97, 13)
        label4.TabIndex = 158
        label4.Text = "Config Instance Id"
        ' 
        ' txtSourceConfiguration
        ' 
        txtSourceConfiguration.Location = New Point(144, 185)
        txtSourceConfiguration.Name = "txtSourceConfiguration"
        txtSourceConfiguration.Size = New Size(160, 20)
        txtSourceConfiguration.TabIndex = 161
        ' 
        ' label5
        ' 
        label5.AutoSize = True
        label5.Location = New Point(26, 185)
        label5.Name = "label5"
        label5.Size = New Size(120, 13)
        label5.TabIndex = 160
        label5.Text = "Source Configuration"
        ' 
        ' numConfigId
        ' 
        numConfigId.Location = New Point(144, 107)
        numConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numConfigId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numConfigId.Name = "numConfigId"
        numConfigId.Size = New Size(93, 20)
        numConfigId.TabIndex = 157
        numConfigId.TextAlign = HorizontalAlignment.Center
        numConfigId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' numObjectId
        ' 
        numObjectId.Location = New Point(144, 81)
        numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numObjectId.Name = "numObjectId"
        numObjectId.Size = New Size(93, 20)
        numObjectId.TabIndex = 156
        numObjectId.TextAlign = HorizontalAlignment.Center
        numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        ' 
        ' label3
        ' 
        label3.AutoSize = True
        label3.Location = New Point(27, 107)
        label3.Name = "label3"
        label3.Size = New Size(49, 13)
        label3.TabIndex = 155
        label3.Text = "Config Id"
        ' 
        ' label1
        ' 
        label1.AutoSize = True
        label1.Location = New Point(27, 81)
        label1.Name = "label1"
        label1.Size = New Size(50, 13)
        label1.TabIndex = 154
        label1.Text = "Object Id"
        ' 
        ' btnExecute
        ' 
        btnExecute.Location = New Point(235, 220)
        btnExecute.Name = "btnExecute"
        btnExecute.Size = New Size(116, 21)
        btnExecute.TabIndex = 153
        btnExecute.Text = "Execute"
        btnExecute.UseVisualStyleBackColor = True
        ' 
        ' lblDescription
        ' 
        lblDescription.AutoSize = True
        lblDescription.Location = New Point(14, 46)
        lblDescription.Name = "lblDescription"
        lblDescription.Size = New Size(245, 13)
        lblDescription.TabIndex = 152
        lblDescription.Text = "Changing the source configuration of a Bom item"
        ' 
        ' lblTitle
        ' 
        lblTitle.AutoSize = True
        lblTitle.Font = New Font("Microsoft Sans Serif", 8.25F, FontStyle.Bold, GraphicsUnit.Point, CByte(0))
        lblTitle.Location = New Point(14, 23)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New Size(168, 13)
        lblTitle.TabIndex = 151
        lblTitle.Text = "Bom Source Configuration"
        ' 
        ' ctrUpdateBomVariant
        ' 
        AutoScaleDimensions = New SizeF(6F, 13F)
        AutoScaleMode = AutoScaleMode.Font
        Controls.Add(numRecordId)
        Controls.Add(label2)
        Controls.Add(numConfigInstanceId)
        Controls.Add(label4)
        Controls.Add(txtSourceConfiguration)
        Controls.Add(label5)
        Controls.Add(numConfigId)
        Controls.Add(numObjectId)
        Controls.Add(label3)
        Controls.Add(label1)
        Controls.Add(btnExecute)
        Controls.Add(lblDescription)
        Controls.Add(lblTitle)
        Name = "ctrUpdateBomVariant"
        Size = New Size(395, 468)
        CType(numRecordId, ComponentModel.ISupportInitialize).EndInit()
        CType(numConfigInstanceId, ComponentModel.ISupportInitialize).EndInit()
        CType(numConfigId, ComponentModel.ISupportInitialize).EndInit()
        CType(numObjectId, ComponentModel.ISupportInitialize).EndInit()
        ResumeLayout(False)
        PerformLayout()
    End Sub
    Friend WithEvents numRecordId As NumericUpDown
    Friend WithEvents label2 As Label
    Friend WithEvents numConfigInstanceId As NumericUpDown
    Friend WithEvents label4 As Label
    Friend WithEvents txtSourceConfiguration As TextBox
    Friend WithEvents label5 As Label
    Friend WithEvents numConfigId As NumericUpDown
    Friend WithEvents numObjectId As NumericUpDown
    Friend WithEvents label3 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
End Class
