<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrFields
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
        Me.numConfigId = New System.Windows.Forms.NumericUpDown()
        Me.lblConfigId = New System.Windows.Forms.Label()
        Me.txtViewName = New System.Windows.Forms.TextBox()
        Me.lblViewName = New System.Windows.Forms.Label()
        Me.txtJSON = New System.Windows.Forms.RichTextBox()
        Me.btnExecute = New System.Windows.Forms.Button()
        Me.lblParameters = New System.Windows.Forms.Label()
        Me.lblDescription = New System.Windows.Forms.Label()
        Me.lblTitle = New System.Windows.Forms.Label()
        Me.numViewConfigId = New System.Windows.Forms.NumericUpDown()
        Me.lblViewConfigId = New System.Windows.Forms.Label()
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numViewConfigId, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numConfigId
        '
        Me.numConfigId.Location = New System.Drawing.Point(120, 94)
        Me.numConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numConfigId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.numConfigId.Name = "numConfigId"
        Me.numConfigId.Size = New System.Drawing.Size(101, 20)
        Me.numConfigId.TabIndex = 0
        Me.numConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.numConfigId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'lblConfigId
        '
        Me.lblConfigId.AutoSize = True
        Me.lblConfigId.Location = New System.Drawing.Point(27, 96)
        Me.lblConfigId.Name = "lblConfigId"
        Me.lblConfigId.Size = New System.Drawing.Size(49, 13)
        Me.lblConfigId.TabIndex = 63
        Me.lblConfigId.Text = "Config Id"
        '
        'txtViewName
        '
        Me.txtViewName.Location = New System.Drawing.Point(120, 120)
        Me.txtViewName.MaxLength = 200
        Me.txtViewName.Name = "txtViewName"
        Me.txtViewName.Size = New System.Drawing.Size(101, 20)
        Me.txtViewName.TabIndex = 1
        '
        'lblViewName
        '
        Me.lblViewName.AutoSize = True
        Me.lblViewName.Location = New System.Drawing.Point(27, 123)
        Me.lblViewName.Name = "lblViewName"
        Me.lblViewName.Size = New System.Drawing.Size(61, 13)
        Me.lblViewName.TabIndex = 60
        Me.lblViewName.Text = "View Name"
        '
        'txtJSON
        '
        Me.txtJSON.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.txtJSON.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.txtJSON.Location = New System.Drawing.Point(3, 185)
        Me.txtJSON.Name = "txtJSON"
        Me.txtJSON.ReadOnly = True
        Me.txtJSON.Size = New System.Drawing.Size(566, 290)
        Me.txtJSON.TabIndex = 4
        Me.txtJSON.Text = ""
        '
        'btnExecute
        '
        Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExecute.Location = New System.Drawing.Point(482, 147)
        Me.btnExecute.Name = "btnExecute"
        Me.btnExecute.Size = New System.Drawing.Size(75, 23)
        Me.btnExecute.TabIndex = 3
        Me.btnExecute.Text = "Execute"
        Me.btnExecute.UseVisualStyleBackColor = True
        '
        'lblParameters
        '
        Me.lblParameters.AutoSize = True
        Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblParameters.Location = New System.Drawing.Point(27, 73)
        Me.lblParameters.Name = "lblParameters"
        Me.lblParameters.Size = New System.Drawing.Size(70, 13)
        Me.lblParameters.TabIndex = 58
        Me.lblParameters.Text = "Parameters"
        '
        'lblDescription
        '
        Me.lblDescription.AutoSize = True
        Me.lblDescription.Location = New System.Drawing.Point(27, 32)
        Me.lblDescription.Name = "lblDescription"
        Me.lblDescription.Size = New System.Drawing.Size(144, 13)
        Me.lblDescription.TabIndex = 57
        Me.lblDescription.Text = "Get Fields for a specific BOM"
        '
        'lblTitle
        '
        Me.lblTitle.AutoSize = True
        Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTitle.Location = New System.Drawing.Point(27, 9)
        Me.lblTitle.Name = "lblTitle"
        Me.lblTitle.Size = New System.Drawing.Size(40, 13)
        Me.lblTitle.TabIndex = 56
        Me.lblTitle.Text = "Fields"
        '
        'numViewConfigId
        '
        Me.numViewConfigId.Location = New System.Drawing.Point(120, 150)
        Me.numViewConfigId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        Me.numViewConfigId.Name = "numViewConfigId"
        Me.numViewConfigId.Size = New System.Drawing.Size(101, 20)
        Me.numViewConfigId.TabIndex = 2
        Me.numViewConfigId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'lblViewConfigId
        '
        Me.lblViewConfigId.AutoSize = True
        Me.lblViewConfigId.Location = New System.Drawing.Point(27, 152)
        Me.lblViewConfigId.Name = "lblViewConfigId"
        Me.lblViewConfigId.Size = New System.Drawing.Size(75, 13)
        Me.lblViewConfigId.TabIndex = 65
        Me.lblViewConfigId.Text = "View Config Id"
        '
        'ctrFields
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.numViewConfigId)
        Me.Controls.Add(Me.lblViewConfigId)
        Me.Controls.Add(Me.numConfigId)
        Me.Controls.Add(Me.lblConfigId)
        Me.Controls.Add(Me.txtViewName)
        Me.Controls.Add(Me.lblViewName)
        Me.Controls.Add(Me.txtJSON)
        Me.Controls.Add(Me.btnExecute)
        Me.Controls.Add(Me.lblParameters)
        Me.Controls.Add(Me.lblDescription)
        Me.Controls.Add(Me.lblTitle)
        Me.Name = "ctrFields"
        Me.Size = New System.Drawing.Size(572, 478)
        CType(Me.numConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numViewConfigId, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents numConfigId As NumericUpDown
    Friend WithEvents lblConfigId As Label
    Friend WithEvents txtViewName As TextBox
    Public WithEvents lblViewName As Label
    Friend WithEvents txtJSON As RichTextBox
    Friend WithEvents btnExecute As Button
    Friend WithEvents lblParameters As Label
    Friend WithEvents lblDescription As Label
    Friend WithEvents lblTitle As Label
    Friend WithEvents numViewConfigId As NumericUpDown
    Friend WithEvents lblViewConfigId As Label
End Class
