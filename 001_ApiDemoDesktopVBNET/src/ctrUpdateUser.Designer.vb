<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrUpdateUser
    Inherits System.Windows.Forms.UserControl

    'UserControl reemplaza a Dispose para limpiar la lista de componentes.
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

    'Requerido por el Diseñador de Windows Forms
    Private components As System.ComponentModel.IContainer

    'NOTA: el Diseñador de Windows Forms necesita el siguiente procedimiento
    'Se puede modificar usando el Diseñador de Windows Forms.  
    'No lo modifique con el editor de código.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.numUserId = New System.Windows.Forms.NumericUpDown()
        Me.btnGetUserId = New System.Windows.Forms.Button()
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
        Me.BtnUpdateUser = New System.Windows.Forms.Button()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        CType(Me.numUserId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numUserId
        '
        Me.numUserId.Location = New System.Drawing.Point(196, 36)
        Me.numUserId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numUserId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numUserId.Name = "numUserId"
        Me.numUserId.Size = New System.Drawing.Size(93, 20)
        Me.numUserId.TabIndex = 197
        Me.numUserId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numUserId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'btnGetUserId
        '
        Me.btnGetUserId.Location = New System.Drawing.Point(75, 33)
        Me.btnGetUserId.Name = "btnGetUserId"
        Me.btnGetUserId.Size = New System.Drawing.Size(93, 23)
        Me.btnGetUserId.TabIndex = 196
        Me.btnGetUserId.Text = "Get User By Id"
        Me.btnGetUserId.UseVisualStyleBackColor = True
        '
        'txtEmail
        '
        Me.txtEmail.Location = New System.Drawing.Point(110, 287)
        Me.txtEmail.Name = "txtEmail"
        Me.txtEmail.Size = New System.Drawing.Size(218, 20)
        Me.txtEmail.TabIndex = 195
        '
        'label12
        '
        Me.label12.AutoSize = True
        Me.label12.Location = New System.Drawing.Point(32, 294)
        Me.label12.Name = "label12"
        Me.label12.Size = New System.Drawing.Size(32, 13)
        Me.label12.TabIndex = 194
        Me.label12.Text = "Email"
        '
        'txtMobile
        '
        Me.txtMobile.Location = New System.Drawing.Point(110, 261)
        Me.txtMobile.Name = "txtMobile"
        Me.txtMobile.Size = New System.Drawing.Size(218, 20)
        Me.txtMobile.TabIndex = 193
        '
        'label11
        '
        Me.label11.AutoSize = True
        Me.label11.Location = New System.Drawing.Point(32, 268)
        Me.label11.Name = "label11"
        Me.label11.Size = New System.Drawing.Size(38, 13)
        Me.label11.TabIndex = 192
        Me.label11.Text = "Mobile"
        '
        'chkNeverExpirePass
        '
        Me.chkNeverExpirePass.AutoSize = True
        Me.chkNeverExpirePass.Location = New System.Drawing.Point(221, 418)
        Me.chkNeverExpirePass.Name = "chkNeverExpirePass"
        Me.chkNeverExpirePass.Size = New System.Drawing.Size(15, 14)
        Me.chkNeverExpirePass.TabIndex = 191
        Me.chkNeverExpirePass.UseVisualStyleBackColor = True
        '
        'label10
        '
        Me.label10.AutoSize = True
        Me.label10.Location = New System.Drawing.Point(32, 418)
        Me.label10.Name = "label10"
        Me.label10.Size = New System.Drawing.Size(122, 13)
        Me.label10.TabIndex = 190
        Me.label10.Text = "Password Never Expires"
        '
        'chkChangePass
        '
        Me.chkChangePass.AutoSize = True
        Me.chkChangePass.Location = New System.Drawing.Point(221, 394)
        Me.chkChangePass.Name = "chkChangePass"
        Me.chkChangePass.Size = New System.Drawing.Size(15, 14)
        Me.chkChangePass.TabIndex = 189
        Me.chkChangePass.UseVisualStyleBackColor = True
        '
        'label8
        '
        Me.label8.AutoSize = True
        Me.label8.Location = New System.Drawing.Point(32, 395)
        Me.label8.Name = "label8"
        Me.label8.Size = New System.Drawing.Size(164, 13)
        Me.label8.TabIndex = 188
        Me.label8.Text = "User change password next login"
        '
        'chkNotChangePass
        '
        Me.chkNotChangePass.AutoSize = True
        Me.chkNotChangePass.Location = New System.Drawing.Point(221, 372)
        Me.chkNotChangePass.Name = "chkNotChangePass"
        Me.chkNotChangePass.Size = New System.Drawing.Size(15, 14)
        Me.chkNotChangePass.TabIndex = 187
        Me.chkNotChangePass.UseVisualStyleBackColor = True
        '
        'label9
        '
        Me.label9.AutoSize = True
        Me.label9.Location = New System.Drawing.Point(32, 372)
        Me.label9.Name = "label9"
        Me.label9.Size = New System.Drawing.Size(155, 13)
        Me.label9.TabIndex = 186
        Me.label9.Text = "User cannot change password "
        '
        'txtDepartament
        '
        Me.txtDepartament.Location = New System.Drawing.Point(106, 343)
        Me.txtDepartament.Name = "txtDepartament"
        Me.txtDepartament.Size = New System.Drawing.Size(218, 20)
        Me.txtDepartament.TabIndex = 185
        '
        'label6
        '
        Me.label6.AutoSize = True
        Me.label6.Location = New System.Drawing.Point(32, 346)
        Me.label6.Name = "label6"
        Me.label6.Size = New System.Drawing.Size(68, 13)
        Me.label6.TabIndex = 184
        Me.label6.Text = "Departament"
        '
        'txtPosition
        '
        Me.txtPosition.Location = New System.Drawing.Point(110, 313)
        Me.txtPosition.Name = "txtPosition"
        Me.txtPosition.Size = New System.Drawing.Size(218, 20)
        Me.txtPosition.TabIndex = 183
        '
        'label7
        '
        Me.label7.AutoSize = True
        Me.label7.Location = New System.Drawing.Point(32, 320)
        Me.label7.Name = "label7"
        Me.label7.Size = New System.Drawing.Size(44, 13)
        Me.label7.TabIndex = 182
        Me.label7.Text = "Position"
        '
        'txtTelephoneExt
        '
        Me.txtTelephoneExt.Location = New System.Drawing.Point(110, 235)
        Me.txtTelephoneExt.Name = "txtTelephoneExt"
        Me.txtTelephoneExt.Size = New System.Drawing.Size(218, 20)
        Me.txtTelephoneExt.TabIndex = 181
        '
        'label3
        '
        Me.label3.AutoSize = True
        Me.label3.Location = New System.Drawing.Point(32, 242)
        Me.label3.Name = "label3"
        Me.label3.Size = New System.Drawing.Size(76, 13)
        Me.label3.TabIndex = 180
        Me.label3.Text = "Telephone Ext"
        '
        'txtTelephone
        '
        Me.txtTelephone.Location = New System.Drawing.Point(110, 209)
        Me.txtTelephone.Name = "txtTelephone"
        Me.txtTelephone.Size = New System.Drawing.Size(218, 20)
        Me.txtTelephone.TabIndex = 179
        '
        'label4
        '
        Me.label4.AutoSize = True
        Me.label4.Location = New System.Drawing.Point(32, 216)
        Me.label4.Name = "label4"
        Me.label4.Size = New System.Drawing.Size(58, 13)
        Me.label4.TabIndex = 178
        Me.label4.Text = "Telephone"
        '
        'txtSalution
        '
        Me.txtSalution.Location = New System.Drawing.Point(110, 183)
        Me.txtSalution.Name = "txtSalution"
        Me.txtSalution.Size = New System.Drawing.Size(218, 20)
        Me.txtSalution.TabIndex = 177
        '
        'label5
        '
        Me.label5.AutoSize = True
        Me.label5.Location = New System.Drawing.Point(32, 190)
        Me.label5.Name = "label5"
        Me.label5.Size = New System.Drawing.Size(45, 13)
        Me.label5.TabIndex = 176
        Me.label5.Text = "Salution"
        '
        'txtUserName
        '
        Me.txtUserName.Location = New System.Drawing.Point(110, 157)
        Me.txtUserName.Name = "txtUserName"
        Me.txtUserName.Size = New System.Drawing.Size(218, 20)
        Me.txtUserName.TabIndex = 175
        '
        'label2
        '
        Me.label2.AutoSize = True
        Me.label2.Location = New System.Drawing.Point(32, 164)
        Me.label2.Name = "label2"
        Me.label2.Size = New System.Drawing.Size(57, 13)
        Me.label2.TabIndex = 174
        Me.label2.Text = "UserName"
        '
        'txtLastName
        '
        Me.txtLastName.Location = New System.Drawing.Point(110, 131)
        Me.txtLastName.Name = "txtLastName"
        Me.txtLastName.Size = New System.Drawing.Size(218, 20)
        Me.txtLastName.TabIndex = 173
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(32, 138)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(58, 13)
        Me.label1.TabIndex = 172
        Me.label1.Text = "Last Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(110, 105)
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(218, 20)
        Me.txtName.TabIndex = 171
        '
        'BtnUpdateUser
        '
        Me.BtnUpdateUser.Location = New System.Drawing.Point(235, 459)
        Me.BtnUpdateUser.Name = "BtnUpdateUser"
        Me.BtnUpdateUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnUpdateUser.TabIndex = 170
        Me.BtnUpdateUser.Text = "Update User"
        Me.BtnUpdateUser.UseVisualStyleBackColor = True
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(32, 112)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(57, 13)
        Me.lblObjectId.TabIndex = 168
        Me.lblObjectId.Text = "First Name"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(17, 11)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(78, 13)
        Me.lblTitle.TabIndex = 167
        Me.lblTitle.Text = "Update User"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(32, 79)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 169
        Me.lblParameters.Text = "Parameters"
        '
        'ctrUpdateUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numUserId)
        Me.Controls.Add(Me.btnGetUserId)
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
        Me.Controls.Add(Me.BtnUpdateUser)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrUpdateUser"
        Me.Size = New System.Drawing.Size(585, 531)
        CType(Me.numUserId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents numUserId As NumericUpDown
    Friend WithEvents btnGetUserId As Button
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
    Friend WithEvents BtnUpdateUser As Button
    Friend WithEvents lblObjectId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
