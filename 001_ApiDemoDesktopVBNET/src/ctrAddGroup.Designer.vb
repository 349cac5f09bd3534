<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrAddGroup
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
        Me.chEnable = New System.Windows.Forms.CheckBox()
        Me.txtGroupName = New System.Windows.Forms.TextBox()
        Me.BtnEnableDisableUser = New System.Windows.Forms.Button()
        Me.lblObId = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'chEnable
        '
        Me.chEnable.AutoSize = True
        Me.chEnable.Location = New System.Drawing.Point(117, 125)
        Me.chEnable.Name = "chEnable"
        Me.chEnable.Size = New System.Drawing.Size(59, 17)
        Me.chEnable.TabIndex = 197
        Me.chEnable.Text = "Enable"
        Me.chEnable.UseVisualStyleBackColor = True
        '
        'txtGroupName
        '
        Me.txtGroupName.Location = New System.Drawing.Point(117, 88)
        Me.txtGroupName.Name = "txtGroupName"
        Me.txtGroupName.Size = New System.Drawing.Size(218, 20)
        Me.txtGroupName.TabIndex = 196
        '
        'BtnEnableDisableUser
        '
        Me.BtnEnableDisableUser.Location = New System.Drawing.Point(233, 158)
        Me.BtnEnableDisableUser.Name = "BtnEnableDisableUser"
        Me.BtnEnableDisableUser.Size = New System.Drawing.Size(93, 23)
        Me.BtnEnableDisableUser.TabIndex = 195
        Me.BtnEnableDisableUser.Text = "Save"
        Me.BtnEnableDisableUser.UseVisualStyleBackColor = True
        '
        'lblObId
        '
        Me.lblObId.AutoSize = True
        Me.lblObId.Location = New System.Drawing.Point(34, 88)
        Me.lblObId.Name = "lblObId"
        Me.lblObId.Size = New System.Drawing.Size(67, 13)
        Me.lblObId.TabIndex = 193
        Me.lblObId.Text = "Group Name"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(16, 18)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(67, 13)
        Me.lblTitle.TabIndex = 192
        Me.lblTitle.Text = "Add Group"
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(34, 55)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 194
        Me.lblParameters.Text = "Parameters"
        '
        'ctrAddGroup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.chEnable)
        Me.Controls.Add(Me.txtGroupName)
        Me.Controls.Add(Me.BtnEnableDisableUser)
        Me.Controls.Add(Me.lblObId)
        Me.Controls.Add(Me.lblTitle)
        Me.Controls.Add(Me.lblParameters)
        Me.Name = "ctrAddGroup"
        Me.Size = New System.Drawing.Size(585, 531)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Private WithEvents chEnable As CheckBox
    Private WithEvents txtGroupName As TextBox
    Friend WithEvents BtnEnableDisableUser As Button
    Friend WithEvents lblObId As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents lblParameters As Label
End Class
