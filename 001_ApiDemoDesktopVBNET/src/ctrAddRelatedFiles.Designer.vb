<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrAddRelatedFiles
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
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.numFileStructureId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.btnBrowse = New System.Windows.Forms.Button()
        Me.textBox1 = New System.Windows.Forms.TextBox()
        Me.numObjectId = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.numRecordId = New System.Windows.Forms.NumericUpDown()
        Me.lblRecordId = New System.Windows.Forms.Label()
        CType(Me.numFileStructureId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(220, 235)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 124
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'numFileStructureId
        '
        Me.numFileStructureId.Location = New System.Drawing.Point(120, 146)
        Me.numFileStructureId.Maximum = New Decimal(New Integer() {10000000, 0, 0, 0})
        Me.numFileStructureId.Minimum = New Decimal(New Integer() {10000000, 0, 0, -2147483648})
        Me.numFileStructureId.Name = "numFileStructureId"
        Me.numFileStructureId.Size = New System.Drawing.Size(93, 20)
        Me.numFileStructureId.TabIndex = 122
        Me.numFileStructureId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numFileStructureId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(18, 148)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(81, 13)
        Me.label1.TabIndex = 123
        Me.label1.Text = "File Structure Id"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(18, 53)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 121
        Me.lblParameters.Text = "Parameters"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(18, 19)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(107, 13)
        Me.lblTitle.TabIndex = 120
        Me.lblTitle.Text = "Add Related Files"
        '
        'btnBrowse
        '
        Me.btnBrowse.Location = New System.Drawing.Point(220, 178)
        Me.btnBrowse.Name = "btnBrowse"
        Me.btnBrowse.Size = New System.Drawing.Size(96, 23)
        Me.btnBrowse.TabIndex = 119
        Me.btnBrowse.Text = "Browse"
        Me.btnBrowse.UseVisualStyleBackColor = True
        '
        'textBox1
        '
        Me.textBox1.Location = New System.Drawing.Point(22, 178)
        Me.textBox1.Name = "textBox1"
        Me.textBox1.Size = New System.Drawing.Size(192, 20)
        Me.textBox1.TabIndex = 118
        '
        'numObjectId
        '
        Me.numObjectId.Location = New System.Drawing.Point(120, 89)
        Me.numObjectId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectId.Name = "numObjectId"
        Me.numObjectId.Size = New System.Drawing.Size(93, 20)
        Me.numObjectId.TabIndex = 114
        Me.numObjectId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(18, 91)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 117
        Me.lblObjectId.Text = "Object Id"
        '
        'numRecordId
        '
        Me.numRecordId.Location = New System.Drawing.Point(120, 120)
        Me.numRecordId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numRecordId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numRecordId.Name = "numRecordId"
        Me.numRecordId.Size = New System.Drawing.Size(93, 20)
        Me.numRecordId.TabIndex = 115
        Me.numRecordId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numRecordId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblRecordId
        '
        Me.lblRecordId.AutoSize = True
        Me.lblRecordId.Location = New System.Drawing.Point(18, 122)
        Me.lblRecordId.Name = "lblRecordId"
        Me.lblRecordId.Size = New System.Drawing.Size(54, 13)
        Me.lblRecordId.TabIndex = 116
        Me.lblRecordId.Text = "Record Id"
        '
        'ctrAddRelatedFiles
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.numFileStructureId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.btnBrowse)
        Me.Controls.Add(Me.textBox1)
        Me.Controls.Add(Me.numObjectId)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.numRecordId)
        Me.Controls.Add(Me.lblRecordId)
        Me.Name = "ctrAddRelatedFiles"
        Me.Size = New System.Drawing.Size(442, 577)
        CType(Me.numFileStructureId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numObjectId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numRecordId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnExecute As System.Windows.Forms.Button
    Friend WithEvents numFileStructureId As System.Windows.Forms.NumericUpDown
    Friend WithEvents label1 As System.Windows.Forms.Label
    Friend WithEvents lblParameters As System.Windows.Forms.Label
    Friend WithEvents lblTitle As System.Windows.Forms.Label
    Friend WithEvents btnBrowse As System.Windows.Forms.Button
    Private WithEvents textBox1 As System.Windows.Forms.TextBox
    Friend WithEvents numObjectId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblObjectId As System.Windows.Forms.Label
    Friend WithEvents numRecordId As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblRecordId As System.Windows.Forms.Label

End Class
