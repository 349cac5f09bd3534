<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrAddUserToGroup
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
        Me.BtnAddUser = New System.Windows.Forms.Button()
        Me.numGroupId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.txtUserIds = New System.Windows.Forms.TextBox()
        Me.lblObId = New System.Windows.Forms.Label()
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnAddUser
        '
        Me.BtnAddUser.Location = New System.Drawing.Point(123, 200)
        Me.BtnAddUser.Name = "BtnAddUser"
        Me.BtnAddUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnAddUser.TabIndex = 183
        Me.BtnAddUser.Text = "Add User"
        Me.BtnAddUser.UseVisualStyleBackColor = True
        '
        'numGroupId
        '
        Me.numGroupId.Location = New System.Drawing.Point(123, 156)
        Me.numGroupId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numGroupId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numGroupId.Name = "numGroupId"
        Me.numGroupId.Size = New System.Drawing.Size(93, 20)
        Me.numGroupId.TabIndex = 182
        Me.numGroupId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numGroupId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(40, 156)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(48, 13)
        Me.label1.TabIndex = 180
        Me.label1.Text = "Group Id"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(25, 29)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(112, 13)
        Me.lblTitle.TabIndex = 177
        Me.lblTitle.Text = "Add User to Group"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(40, 97)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 179
        Me.lblParameters.Text = "Parameters"
        '
        'txtUserIds
        '
        Me.txtUserIds.Location = New System.Drawing.Point(123, 121)
        Me.txtUserIds.Name = "txtUserIds"
        Me.txtUserIds.Size = New System.Drawing.Size(218, 20)
        Me.txtUserIds.TabIndex = 185
        '
        'lblObId
        '
        Me.lblObId.AutoSize = True
        Me.lblObId.Location = New System.Drawing.Point(40, 121)
        Me.lblObId.Name = "lblObId"
        Me.lblObId.Size = New System.Drawing.Size(46, 13)
        Me.lblObId.TabIndex = 184
        Me.lblObId.Text = "User Ids"
        '
        'ctrAddUserToGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUserIds)
        Me.Controls.Add(Me.lblObId)
        Me.Controls.Add(Me.BtnAddUser)
        Me.Controls.Add(Me.numGroupId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrAddUserToGroup"
        Me.Size = New System.Drawing.Size(585, 531)
        CType(Me.numGroupId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents BtnAddUser As Button
    Friend WithEvents numGroupId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
    Private WithEvents txtUserIds As TextBox
    Friend WithEvents lblObId As Label
End Class
