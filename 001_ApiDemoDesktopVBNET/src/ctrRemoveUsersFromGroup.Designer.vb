<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrRemoveUsersFromGroup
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
        Me.txtUserIds = New System.Windows.Forms.TextBox()
        Me.BtnRemoveUser = New System.Windows.Forms.Button()
        Me.numGroupId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblObId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUserIds
        '
        Me.txtUserIds.Location = New System.Drawing.Point(124, 123)
        Me.txtUserIds.Name = "txtUserIds"
        Me.txtUserIds.Size = New System.Drawing.Size(218, 20)
        Me.txtUserIds.TabIndex = 191
        '
        'BtnRemoveUser
        '
        Me.BtnRemoveUser.Location = New System.Drawing.Point(124, 193)
        Me.BtnRemoveUser.Name = "BtnRemoveUser"
        Me.BtnRemoveUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnRemoveUser.TabIndex = 190
        Me.BtnRemoveUser.Text = "Remove User"
        Me.BtnRemoveUser.UseVisualStyleBackColor = True
        '
        'numGroupId
        '
        Me.numGroupId.Location = New System.Drawing.Point(124, 149)
        Me.numGroupId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numGroupId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGroupId.Name = "numGroupId"
        Me.numGroupId.Size = New System.Drawing.Size(93, 20)
        Me.numGroupId.TabIndex = 189
        Me.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numGroupId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(41, 149)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(48, 13)
        Me.label1.TabIndex = 188
        Me.label1.Text = "Group Id"
        '
        'lblObId
        '
        Me.lblObId.AutoSize = True
        Me.lblObId.Location = New System.Drawing.Point(41, 123)
        Me.lblObId.Name = "lblObId"
        Me.lblObId.Size = New System.Drawing.Size(46, 13)
        Me.lblObId.TabIndex = 186
        Me.lblObId.Text = "User Ids"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(26, 22)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(155, 13)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "Remove Users from Group"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(41, 90)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 187
        Me.lblParameters.Text = "Parameters"
        '
        'ctrRemoveUsersFromGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUserIds)
        Me.Controls.Add(Me.BtnRemoveUser)
        Me.Controls.Add(Me.numGroupId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblObId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrRemoveUsersFromGroup"
        Me.Size = New System.Drawing.Size(585, 531)
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtUserIds As TextBox
    Friend WithEvents BtnRemoveUser As Button
    Friend WithEvents numGroupId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents lblObId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
