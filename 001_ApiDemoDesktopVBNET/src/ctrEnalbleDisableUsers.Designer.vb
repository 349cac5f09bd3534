<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrEnalbleDisableUsers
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
        Me.chEnable = New System.Windows.Forms.CheckBox()
        Me.txtUserIds = New System.Windows.Forms.TextBox()
        Me.BtnEnableDisableUser = New System.Windows.Forms.Button()
        Me.lblObId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chEnable
        '
        Me.chEnable.AutoSize = True
        Me.chEnable.Location = New System.Drawing.Point(125, 141)
        Me.chEnable.Name = "chEnable"
        Me.chEnable.Size = New System.Drawing.Size(59, 17)
        Me.chEnable.TabIndex = 191
        Me.chEnable.Text = "Enable"
        Me.chEnable.UseVisualStyleBackColor = True
        '
        'txtUserIds
        '
        Me.txtUserIds.Location = New System.Drawing.Point(125, 104)
        Me.txtUserIds.Name = "txtUserIds"
        Me.txtUserIds.Size = New System.Drawing.Size(218, 20)
        Me.txtUserIds.TabIndex = 190
        '
        'BtnEnableDisableUser
        '
        Me.BtnEnableDisableUser.Location = New System.Drawing.Point(241, 174)
        Me.BtnEnableDisableUser.Name = "BtnEnableDisableUser"
        Me.BtnEnableDisableUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnEnableDisableUser.TabIndex = 189
        Me.BtnEnableDisableUser.Text = "Save"
        Me.BtnEnableDisableUser.UseVisualStyleBackColor = True
        '
        'lblObId
        '
        Me.lblObId.AutoSize = True
        Me.lblObId.Location = New System.Drawing.Point(42, 104)
        Me.lblObId.Name = "lblObId"
        Me.lblObId.Size = New System.Drawing.Size(46, 13)
        Me.lblObId.TabIndex = 187
        Me.lblObId.Text = "User Ids"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(24, 34)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(130, 13)
        Me.lblTitle.TabIndex = 186
        Me.lblTitle.Text = "Enable/Disable Users"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(42, 71)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 188
        Me.lblParameters.Text = "Parameters"
        '
        'ctrEnalbleDisableUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chEnable)
        Me.Controls.Add(Me.txtUserIds)
        Me.Controls.Add(Me.BtnEnableDisableUser)
        Me.Controls.Add(Me.lblObId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrEnalbleDisableUsers"
        Me.Size = New System.Drawing.Size(585, 531)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents chEnable As CheckBox
    Private WithEvents txtUserIds As TextBox
    Friend WithEvents BtnEnableDisableUser As Button
    Friend WithEvents lblObId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
