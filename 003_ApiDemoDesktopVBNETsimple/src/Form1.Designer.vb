<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Form1
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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
        Me.txtUsername = New System.Windows.Forms.TextBox()
        Me.lblUsername = New System.Windows.Forms.Label()
        Me.lblPassword = New System.Windows.Forms.Label()
        Me.BtnLogin = New System.Windows.Forms.Button()
        Me.btnGetObjects = New System.Windows.Forms.Button()
        Me.lblLoginInfo = New System.Windows.Forms.Label()
        Me.btnGetObjectRecords = New System.Windows.Forms.Button()
        Me.txtPassword = New System.Windows.Forms.TextBox()
        Me.lblLicence = New System.Windows.Forms.Label()
        Me.txtGetObjects = New System.Windows.Forms.RichTextBox()
        Me.txtGetObjectRecords = New System.Windows.Forms.RichTextBox()
        Me.numObjectID = New System.Windows.Forms.NumericUpDown()
        Me.lblObjectId = New System.Windows.Forms.Label()
        Me.numPageNumber = New System.Windows.Forms.NumericUpDown()
        Me.numItemsPerPage = New System.Windows.Forms.NumericUpDown()
        Me.lblItemsPerPage = New System.Windows.Forms.Label()
        Me.lblPageNumber = New System.Windows.Forms.Label()
        Me.lblObjectRecords3 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cboLicense = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.numObjectID, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'txtUsername
        '
        Me.txtUsername.Location = New System.Drawing.Point(32, 56)
        Me.txtUsername.Name = "txtUsername"
        Me.txtUsername.Size = New System.Drawing.Size(128, 20)
        Me.txtUsername.TabIndex = 0
        '
        'lblUsername
        '
        Me.lblUsername.AutoSize = True
        Me.lblUsername.Location = New System.Drawing.Point(29, 35)
        Me.lblUsername.Name = "lblUsername"
        Me.lblUsername.Size = New System.Drawing.Size(55, 13)
        Me.lblUsername.TabIndex = 1
        Me.lblUsername.Text = "Username"
        '
        'lblPassword
        '
        Me.lblPassword.AutoSize = True
        Me.lblPassword.Location = New System.Drawing.Point(163, 35)
        Me.lblPassword.Name = "lblPassword"
        Me.lblPassword.Size = New System.Drawing.Size(53, 13)
        Me.lblPassword.TabIndex = 3
        Me.lblPassword.Text = "Password"
        '
        'BtnLogin
        '
        Me.BtnLogin.Location = New System.Drawing.Point(477, 49)
        Me.BtnLogin.Name = "BtnLogin"
        Me.BtnLogin.Size = New System.Drawing.Size(117, 23)
        Me.BtnLogin.TabIndex = 3
        Me.BtnLogin.Text = "Login"
        Me.BtnLogin.UseVisualStyleBackColor = True
        '
        'btnGetObjects
        '
        Me.btnGetObjects.Enabled = False
        Me.btnGetObjects.Location = New System.Drawing.Point(477, 95)
        Me.btnGetObjects.Name = "btnGetObjects"
        Me.btnGetObjects.Size = New System.Drawing.Size(117, 23)
        Me.btnGetObjects.TabIndex = 4
        Me.btnGetObjects.Text = "Get objects"
        Me.btnGetObjects.UseVisualStyleBackColor = True
        '
        'lblLoginInfo
        '
        Me.lblLoginInfo.AutoSize = True
        Me.lblLoginInfo.Location = New System.Drawing.Point(29, 80)
        Me.lblLoginInfo.Name = "lblLoginInfo"
        Me.lblLoginInfo.Size = New System.Drawing.Size(128, 13)
        Me.lblLoginInfo.TabIndex = 6
        Me.lblLoginInfo.Text = "User is not authenticated."
        '
        'btnGetObjectRecords
        '
        Me.btnGetObjectRecords.Enabled = False
        Me.btnGetObjectRecords.Location = New System.Drawing.Point(477, 324)
        Me.btnGetObjectRecords.Name = "btnGetObjectRecords"
        Me.btnGetObjectRecords.Size = New System.Drawing.Size(117, 23)
        Me.btnGetObjectRecords.TabIndex = 9
        Me.btnGetObjectRecords.Text = "Get object records"
        Me.btnGetObjectRecords.UseVisualStyleBackColor = True
        '
        'txtPassword
        '
        Me.txtPassword.Location = New System.Drawing.Point(166, 56)
        Me.txtPassword.Name = "txtPassword"
        Me.txtPassword.Size = New System.Drawing.Size(119, 20)
        Me.txtPassword.TabIndex = 1
        Me.txtPassword.UseSystemPasswordChar = True
        '
        'lblLicence
        '
        Me.lblLicence.AutoSize = True
        Me.lblLicence.Location = New System.Drawing.Point(288, 35)
        Me.lblLicence.Name = "lblLicence"
        Me.lblLicence.Size = New System.Drawing.Size(45, 13)
        Me.lblLicence.TabIndex = 12
        Me.lblLicence.Text = "Licence"
        '
        'txtGetObjects
        '
        Me.txtGetObjects.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGetObjects.Location = New System.Drawing.Point(32, 124)
        Me.txtGetObjects.Name = "txtGetObjects"
        Me.txtGetObjects.Size = New System.Drawing.Size(562, 145)
        Me.txtGetObjects.TabIndex = 5
        Me.txtGetObjects.Text = ""
        Me.txtGetObjects.WordWrap = False
        '
        'txtGetObjectRecords
        '
        Me.txtGetObjectRecords.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtGetObjectRecords.Location = New System.Drawing.Point(31, 353)
        Me.txtGetObjectRecords.Name = "txtGetObjectRecords"
        Me.txtGetObjectRecords.Size = New System.Drawing.Size(562, 145)
        Me.txtGetObjectRecords.TabIndex = 10
        Me.txtGetObjectRecords.Text = ""
        Me.txtGetObjectRecords.WordWrap = False
        '
        'numObjectID
        '
        Me.numObjectID.Location = New System.Drawing.Point(31, 324)
        Me.numObjectID.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numObjectID.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numObjectID.Name = "numObjectID"
        Me.numObjectID.Size = New System.Drawing.Size(78, 20)
        Me.numObjectID.TabIndex = 6
        Me.numObjectID.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numObjectID.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblObjectId
        '
        Me.lblObjectId.AutoSize = True
        Me.lblObjectId.Location = New System.Drawing.Point(28, 302)
        Me.lblObjectId.Name = "lblObjectId"
        Me.lblObjectId.Size = New System.Drawing.Size(50, 13)
        Me.lblObjectId.TabIndex = 64
        Me.lblObjectId.Text = "Object Id"
        '
        'numPageNumber
        '
        Me.numPageNumber.Location = New System.Drawing.Point(132, 324)
        Me.numPageNumber.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numPageNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numPageNumber.Name = "numPageNumber"
        Me.numPageNumber.Size = New System.Drawing.Size(68, 20)
        Me.numPageNumber.TabIndex = 7
        Me.numPageNumber.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numPageNumber.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'numItemsPerPage
        '
        Me.numItemsPerPage.Location = New System.Drawing.Point(223, 324)
        Me.numItemsPerPage.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numItemsPerPage.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numItemsPerPage.Name = "numItemsPerPage"
        Me.numItemsPerPage.Size = New System.Drawing.Size(68, 20)
        Me.numItemsPerPage.TabIndex = 8
        Me.numItemsPerPage.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numItemsPerPage.Value = New Decimal(New Integer() {50, 0, 0, 0})
        '
        'lblItemsPerPage
        '
        Me.lblItemsPerPage.AutoSize = True
        Me.lblItemsPerPage.Location = New System.Drawing.Point(221, 302)
        Me.lblItemsPerPage.Name = "lblItemsPerPage"
        Me.lblItemsPerPage.Size = New System.Drawing.Size(77, 13)
        Me.lblItemsPerPage.TabIndex = 63
        Me.lblItemsPerPage.Text = "Items per page"
        '
        'lblPageNumber
        '
        Me.lblPageNumber.AutoSize = True
        Me.lblPageNumber.Location = New System.Drawing.Point(130, 302)
        Me.lblPageNumber.Name = "lblPageNumber"
        Me.lblPageNumber.Size = New System.Drawing.Size(72, 13)
        Me.lblPageNumber.TabIndex = 62
        Me.lblPageNumber.Text = "Page Number"
        '
        'lblObjectRecords3
        '
        Me.lblObjectRecords3.AutoSize = True
        Me.lblObjectRecords3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblObjectRecords3.Location = New System.Drawing.Point(15, 282)
        Me.lblObjectRecords3.Name = "lblObjectRecords3"
        Me.lblObjectRecords3.Size = New System.Drawing.Size(119, 13)
        Me.lblObjectRecords3.TabIndex = 61
        Me.lblObjectRecords3.Text = "Get Object Records"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(15, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(74, 13)
        Me.Label1.TabIndex = 65
        Me.Label1.Text = "Get Objects"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(15, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(38, 13)
        Me.Label2.TabIndex = 66
        Me.Label2.Text = "Login"
        '
        'cboLicense
        '
        Me.cboLicense.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboLicense.FormattingEnabled = True
        Me.cboLicense.Location = New System.Drawing.Point(291, 56)
        Me.cboLicense.Name = "cboLicense"
        Me.cboLicense.Size = New System.Drawing.Size(116, 21)
        Me.cboLicense.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Enabled = False
        Me.Label3.Location = New System.Drawing.Point(520, 275)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(74, 13)
        Me.Label3.TabIndex = 67
        Me.Label3.Text = "(JSON output)"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Enabled = False
        Me.Label4.Location = New System.Drawing.Point(519, 501)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(74, 13)
        Me.Label4.TabIndex = 68
        Me.Label4.Text = "(JSON output)"
        '
        'Form1
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(625, 532)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboLicense)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.numObjectID)
        Me.Controls.Add(Me.lblObjectId)
        Me.Controls.Add(Me.numPageNumber)
        Me.Controls.Add(Me.numItemsPerPage)
        Me.Controls.Add(Me.lblItemsPerPage)
        Me.Controls.Add(Me.lblPageNumber)
        Me.Controls.Add(Me.lblObjectRecords3)
        Me.Controls.Add(Me.txtGetObjectRecords)
        Me.Controls.Add(Me.txtGetObjects)
        Me.Controls.Add(Me.lblLicence)
        Me.Controls.Add(Me.txtPassword)
        Me.Controls.Add(Me.btnGetObjectRecords)
        Me.Controls.Add(Me.lblLoginInfo)
        Me.Controls.Add(Me.btnGetObjects)
        Me.Controls.Add(Me.BtnLogin)
        Me.Controls.Add(Me.lblPassword)
        Me.Controls.Add(Me.lblUsername)
        Me.Controls.Add(Me.txtUsername)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Form1"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Simple API example"
        CType(Me.numObjectID, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numPageNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numItemsPerPage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents txtUsername As TextBox
    Friend WithEvents lblUsername As Label
    Friend WithEvents lblPassword As Label
    Friend WithEvents BtnLogin As Button
    Friend WithEvents btnGetObjects As Button
    Friend WithEvents lblLoginInfo As Label
    Friend WithEvents btnGetObjectRecords As Button
    Friend WithEvents txtPassword As TextBox
    Friend WithEvents lblLicence As Label
    Friend WithEvents txtGetObjects As RichTextBox
    Friend WithEvents txtGetObjectRecords As RichTextBox
    Friend WithEvents numObjectID As NumericUpDown
    Friend WithEvents lblObjectId As Label
    Friend WithEvents numPageNumber As NumericUpDown
    Friend WithEvents numItemsPerPage As NumericUpDown
    Friend WithEvents lblItemsPerPage As Label
    Friend WithEvents lblPageNumber As Label
    Friend WithEvents lblObjectRecords3 As Label
    Friend WithEvents Label1 As Label
    Friend WithEvents Label2 As Label
    Friend WithEvents cboLicense As ComboBox
    Friend WithEvents Label3 As Label
    Friend WithEvents Label4 As Label
End Class
