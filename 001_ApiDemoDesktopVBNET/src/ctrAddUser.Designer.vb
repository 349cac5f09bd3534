<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrAddUser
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
        Me.txtEmail = New System.Windows.Forms.TextBox()
        Me.label12 = New System.Windows.Forms.Label()
        Me.txtMobile = New System.Windows.Forms.TextBox()
        Me.label11 = New System.Windows.Forms.Label()
        Me.chkNeverExpirePass = New System.Windows.Forms.CheckBox()
        Me.label10 = New System.Windows.Forms.Label()
        Me.chkChangePass = New System.Windows.Forms.CheckBox()
        Me.label8 = New System.Windows.Forms.Label()
        Me.chkNotChangePass = New System.Windows.Forms.CheckBox()
        Me.label9 = New System.Windows.Forms.Label()
        Me.txtDepartament = New System.Windows.Forms.TextBox()
        Me.label6 = New System.Windows.Forms.Label()
        Me.txtPosition = New System.Windows.Forms.TextBox()
        Me.label7 = New System.Windows.Forms.Label()
        Me.txtTelephoneExt = New System.Windows.Forms.TextBox()
        Me.label3 = New System.Windows.Forms.Label()
        Me.txtTelephone = New System.Windows.Forms.TextBox()
        Me.label4 = New System.Windows.Forms.Label()
        Me.txtSalution = New System.Windows.Forms.TextBox()
        Me.label5 = New System.Windows.Forms.Label()
        Me.txtUserName = New System.Windows.Forms.TextBox()
        Me.label2 = New System.Windows.Forms.Label()
        Me.txtLastName = New System.Windows.Forms.TextBox()
        Me.label1 = New System.Windows.Forms.Label()
        Me.txtName = New System.Windows.Forms.TextBox()
        Me.BtnAddUser = New System.Windows.Forms.Button()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(102, 266)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(218, 20)
        Me.txtEmail.TabIndex = 164
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(24, 273)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(32, 13)
        Me.label12.TabIndex = 163
        Me.label12.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(102, 240)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(218, 20)
        Me.txtMobile.TabIndex = 162
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(24, 247)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(38, 13)
        Me.label11.TabIndex = 161
        Me.label11.Text = "Mobile"
        '
        'chkNeverExpirePass
        '
        Me.chkNeverExpirePass.AutoSize = True
        Me.chkNeverExpirePass.Location = New System.Drawing.Point(213, 397)
        Me.chkNeverExpirePass.Name = "chkNeverExpirePass"
        Me.chkNeverExpirePass.Size = New System.Drawing.Size(15, 14)
        Me.chkNeverExpirePass.TabIndex = 160
        Me.chkNeverExpirePass.UseVisualStyleBackColor = True
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(24, 397)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(122, 13)
        Me.label10.TabIndex = 159
        Me.label10.Text = "Password Never Expires"
        '
        'chkChangePass
        '
        Me.chkChangePass.AutoSize = True
        Me.chkChangePass.Location = New System.Drawing.Point(213, 373)
        Me.chkChangePass.Name = "chkChangePass"
        Me.chkChangePass.Size = New System.Drawing.Size(15, 14)
        Me.chkChangePass.TabIndex = 158
        Me.chkChangePass.UseVisualStyleBackColor = True
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(24, 374)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(164, 13)
        Me.label8.TabIndex = 157
        Me.label8.Text = "User change password next login"
        '
        'chkNotChangePass
        '
        Me.chkNotChangePass.AutoSize = True
        Me.chkNotChangePass.Location = New System.Drawing.Point(213, 351)
        Me.chkNotChangePass.Name = "chkNotChangePass"
        Me.chkNotChangePass.Size = New System.Drawing.Size(15, 14)
        Me.chkNotChangePass.TabIndex = 156
        Me.chkNotChangePass.UseVisualStyleBackColor = True
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(24, 351)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(155, 13)
        Me.label9.TabIndex = 155
        Me.label9.Text = "User cannot change password "
        '
        'txtDepartament
        '
        Me.txtDepartament.Location = New System.Drawing.Point(98, 322)
        Me.txtDepartament.Name = "txtDepartament"
        Me.txtDepartament.Size = New System.Drawing.Size(218, 20)
        Me.txtDepartament.TabIndex = 154
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(24, 325)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(68, 13)
        Me.label6.TabIndex = 153
        Me.label6.Text = "Departament"
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(102, 292)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(218, 20)
        Me.txtPosition.TabIndex = 152
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(24, 299)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(44, 13)
        Me.label7.TabIndex = 151
        Me.label7.Text = "Position"
        '
        'txtTelephoneExt
        '
        Me.txtTelephoneExt.Location = New System.Drawing.Point(102, 214)
        Me.txtTelephoneExt.Name = "txtTelephoneExt"
        Me.txtTelephoneExt.Size = New System.Drawing.Size(218, 20)
        Me.txtTelephoneExt.TabIndex = 150
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(24, 221)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(76, 13)
        Me.label3.TabIndex = 149
        Me.label3.Text = "Telephone Ext"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(102, 188)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(218, 20)
        Me.txtTelephone.TabIndex = 148
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(24, 195)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(58, 13)
        Me.label4.TabIndex = 147
        Me.label4.Text = "Telephone"
        '
        'txtSalution
        '
        Me.txtSalution.Location = New System.Drawing.Point(102, 162)
        Me.txtSalution.Name = "txtSalution"
        Me.txtSalution.Size = New System.Drawing.Size(218, 20)
        Me.txtSalution.TabIndex = 146
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(24, 169)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(45, 13)
        Me.label5.TabIndex = 145
        Me.label5.Text = "Salution"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(102, 136)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(218, 20)
        Me.txtUserName.TabIndex = 144
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(24, 143)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(57, 13)
        Me.label2.TabIndex = 143
        Me.label2.Text = "UserName"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(102, 110)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(218, 20)
        Me.txtLastName.TabIndex = 142
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(24, 117)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(58, 13)
        Me.label1.TabIndex = 141
        Me.label1.Text = "Last Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(102, 84)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(218, 20)
        Me.txtName.TabIndex = 140
        '
        'BtnAddUser
        '
        Me.BtnAddUser.Location = New System.Drawing.Point(227, 438)
        Me.BtnAddUser.Name = "BtnAddUser"
        Me.BtnAddUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnAddUser.TabIndex = 139
        Me.BtnAddUser.Text = "Add User"
        Me.BtnAddUser.UseVisualStyleBackColor = True
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(24, 91)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(57, 13)
        Me.lblObjectId.TabIndex = 137
        Me.lblObjectId.Text = "First Name"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(20, 12)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(59, 13)
        Me.lblTitle.TabIndex = 136
        Me.lblTitle.Text = "Add User"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(24, 58)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 138
        Me.lblParameters.Text = "Parameters"
        '
        'ctrAddUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtEmail)
        Me.Controls.Add(Me.label12)
        Me.Controls.Add(Me.txtMobile)
        Me.Controls.Add(Me.label11)
        Me.Controls.Add(Me.chkNeverExpirePass)
        Me.Controls.Add(Me.label10)
        Me.Controls.Add(Me.chkChangePass)
        Me.Controls.Add(Me.label8)
        Me.Controls.Add(Me.chkNotChangePass)
        Me.Controls.Add(Me.label9)
        Me.Controls.Add(Me.txtDepartament)
        Me.Controls.Add(Me.label6)
        Me.Controls.Add(Me.txtPosition)
        Me.Controls.Add(Me.label7)
        Me.Controls.Add(Me.txtTelephoneExt)
        Me.Controls.Add(Me.label3)
        Me.Controls.Add(Me.txtTelephone)
        Me.Controls.Add(Me.label4)
        Me.Controls.Add(Me.txtSalution)
        Me.Controls.Add(Me.label5)
        Me.Controls.Add(Me.txtUserName)
        Me.Controls.Add(Me.label2)
        Me.Controls.Add(Me.txtLastName)
        Me.Controls.Add(Me.label1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.BtnAddUser)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrAddUser"
        Me.Size = New System.Drawing.Size(585, 531)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtEmail As TextBox
    Friend WithEvents label12 As Label
    Private WithEvents txtMobile As TextBox
    Friend WithEvents label11 As Label
    Private WithEvents chkNeverExpirePass As CheckBox
    Friend WithEvents label10 As Label
    Private WithEvents chkChangePass As CheckBox
    Friend WithEvents label8 As Label
    Private WithEvents chkNotChangePass As CheckBox
    Friend WithEvents label9 As Label
    Private WithEvents txtDepartament As TextBox
    Friend WithEvents label6 As Label
    Private WithEvents txtPosition As TextBox
    Public WithEvents label7 As Label
    Private WithEvents txtTelephoneExt As TextBox
    Friend WithEvents label3 As Label
    Private WithEvents txtTelephone As TextBox
    Friend WithEvents label4 As Label
    Private WithEvents txtSalution As TextBox
    Friend WithEvents label5 As Label
    Private WithEvents txtUserName As TextBox
    Friend WithEvents label2 As Label
    Private WithEvents txtLastName As TextBox
    Friend WithEvents label1 As Label
    Private WithEvents txtName As TextBox
    Friend WithEvents BtnAddUser As Button
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
