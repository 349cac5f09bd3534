<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrResetUserPassword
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
        Me.cheUserMustChangePasswordOnNextLogin = New System.Windows.Forms.CheckBox()
        Me.BtnAddUser = New System.Windows.Forms.Button()
        Me.numUserId = New System.Windows.Forms.NumericUpDown()
        Me.label1 = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        CType(Me.numUserId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'cheUserMustChangePasswordOnNextLogin
        '
        Me.cheUserMustChangePasswordOnNextLogin.AutoSize = True
        Me.cheUserMustChangePasswordOnNextLogin.Location = New System.Drawing.Point(125, 124)
        Me.cheUserMustChangePasswordOnNextLogin.Name = "cheUserMustChangePasswordOnNextLogin"
        Me.cheUserMustChangePasswordOnNextLogin.Size = New System.Drawing.Size(234, 17)
        Me.cheUserMustChangePasswordOnNextLogin.TabIndex = 190
        Me.cheUserMustChangePasswordOnNextLogin.Text = "User Must Change Password On Next Login"
        Me.cheUserMustChangePasswordOnNextLogin.UseVisualStyleBackColor = True
        '
        'BtnAddUser
        '
        Me.BtnAddUser.Location = New System.Drawing.Point(125, 168)
        Me.BtnAddUser.Name = "BtnAddUser"
        Me.BtnAddUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnAddUser.TabIndex = 189
        Me.BtnAddUser.Text = "Add User"
        Me.BtnAddUser.UseVisualStyleBackColor = True
        '
        'numUserId
        '
        Me.numUserId.Location = New System.Drawing.Point(125, 88)
        Me.numUserId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numUserId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUserId.Name = "numUserId"
        Me.numUserId.Size = New System.Drawing.Size(93, 20)
        Me.numUserId.TabIndex = 188
        Me.numUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUserId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(60, 90)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(41, 13)
        Me.label1.TabIndex = 187
        Me.label1.Text = "User Id"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(31, 23)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(128, 13)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "Reset User Password"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(42, 57)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 186
        Me.lblParameters.Text = "Parameters"
        '
        'ctrResetUserPassword
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.cheUserMustChangePasswordOnNextLogin)
        Me.Controls.Add(Me.BtnAddUser)
        Me.Controls.Add(Me.numUserId)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrResetUserPassword"
        Me.Size = New System.Drawing.Size(585, 531)
        CType(Me.numUserId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents cheUserMustChangePasswordOnNextLogin As CheckBox
    Friend WithEvents BtnAddUser As Button
    Friend WithEvents numUserId As NumericUpDown
    Friend WithEvents label1 As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
