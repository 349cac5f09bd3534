<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrDeleteGroup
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
        Me.numGroupId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numGroupId
        '
        Me.numGroupId.Location = New System.Drawing.Point(155, 94)
        Me.numGroupId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numGroupId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGroupId.Name = "numGroupId"
        Me.numGroupId.Size = New System.Drawing.Size(93, 20)
        Me.numGroupId.TabIndex = 195
        Me.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numGroupId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(72, 94)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(48, 13)
        Me.label1.TabIndex = 194
        Me.label1.Text = "Group Id"
        '
        'BtnDelete
        '
        Me.BtnDelete.Location = New System.Drawing.Point(155, 135)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(93, 23)
        Me.BtnDelete.TabIndex = 193
        Me.BtnDelete.Text = "Delete "
        Me.BtnDelete.UseVisualStyleBackColor = True
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(28, 26)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(82, 13)
        Me.lblTitle.TabIndex = 191
        Me.lblTitle.Text = "Delete Group"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(40, 62)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 192
        Me.lblParameters.Text = "Parameters"
        '
        'ctrDeleteGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numGroupId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrDeleteGroup"
        Me.Size = New System.Drawing.Size(585, 531)
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numGroupId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents BtnDelete As Button
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
