<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrDeleteUsers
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
        Me.txtUserIds = New System.Windows.Forms.TextBox()
        Me.BtnDeleteUser = New System.Windows.Forms.Button()
        Me.lblObId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'txtUserIds
        '
        Me.txtUserIds.Location = New System.Drawing.Point(112, 86)
        Me.txtUserIds.Name = "txtUserIds"
        Me.txtUserIds.Size = New System.Drawing.Size(218, 20)
        Me.txtUserIds.TabIndex = 189
        '
        'BtnDeleteUser
        '
        Me.BtnDeleteUser.Location = New System.Drawing.Point(224, 135)
        Me.BtnDeleteUser.Name = "BtnDeleteUser"
        Me.BtnDeleteUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnDeleteUser.TabIndex = 188
        Me.BtnDeleteUser.Text = "Delete Users"
        Me.BtnDeleteUser.UseVisualStyleBackColor = True
        '
        'lblObId
        '
        Me.lblObId.AutoSize = True
        Me.lblObId.Location = New System.Drawing.Point(29, 86)
        Me.lblObId.Name = "lblObId"
        Me.lblObId.Size = New System.Drawing.Size(46, 13)
        Me.lblObId.TabIndex = 186
        Me.lblObId.Text = "User Ids"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(17, 17)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(80, 13)
        Me.lblTitle.TabIndex = 185
        Me.lblTitle.Text = "Delete Users"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(29, 53)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 187
        Me.lblParameters.Text = "Parameters"
        '
        'ctrDeleteUsers
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.txtUserIds)
        Me.Controls.Add(Me.BtnDeleteUser)
        Me.Controls.Add(Me.lblObId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrDeleteUsers"
        Me.Size = New System.Drawing.Size(585, 531)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents txtUserIds As TextBox
    Friend WithEvents BtnDeleteUser As Button
    Friend WithEvents lblObId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
