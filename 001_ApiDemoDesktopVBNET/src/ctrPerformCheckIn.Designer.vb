<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class ctrPerformCheckIn
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla nell'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
    Me.numObjId = New System.Windows.Forms.NumericUpDown()
    Me.label2 = New System.Windows.Forms.Label()
    Me.numBomLevel = New System.Windows.Forms.NumericUpDown()
    Me.lblRecordId = New System.Windows.Forms.Label()
    Me.btnExecute = New System.Windows.Forms.Button()
    Me.lblDescription = New System.Windows.Forms.Label()
    Me.lblTitle = New System.Windows.Forms.Label()
    Me.lblParameters = New System.Windows.Forms.Label()
    Me.txtRecordGuid = New System.Windows.Forms.TextBox()
    Me.Label1 = New System.Windows.Forms.Label()
    CType(Me.numObjId, System.ComponentModel.ISupportInitialize).BeginInit()
    CType(Me.numBomLevel, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'numObjId
    '
    Me.numObjId.Location = New System.Drawing.Point(138, 104)
    Me.numObjId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
    Me.numObjId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.numObjId.Name = "numObjId"
    Me.numObjId.Size = New System.Drawing.Size(93, 20)
    Me.numObjId.TabIndex = 130
    Me.numObjId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.numObjId.Value = New Decimal(New Integer() {1, 0, 0, 0})
    '
    'label2
    '
    Me.label2.AutoSize = True
    Me.label2.Location = New System.Drawing.Point(50, 106)
    Me.label2.Name = "label2"
    Me.label2.Size = New System.Drawing.Size(50, 13)
    Me.label2.TabIndex = 131
    Me.label2.Text = "Object Id"
    '
    'numBomLevel
    '
    Me.numBomLevel.Location = New System.Drawing.Point(138, 156)
    Me.numBomLevel.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
    Me.numBomLevel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
    Me.numBomLevel.Name = "numBomLevel"
    Me.numBomLevel.Size = New System.Drawing.Size(93, 20)
    Me.numBomLevel.TabIndex = 122
    Me.numBomLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
    Me.numBomLevel.Value = New Decimal(New Integer() {2, 0, 0, 0})
    '
    'lblRecordId
    '
    Me.lblRecordId.AutoSize = True
    Me.lblRecordId.Location = New System.Drawing.Point(50, 158)
    Me.lblRecordId.Name = "lblRecordId"
    Me.lblRecordId.Size = New System.Drawing.Size(57, 13)
    Me.lblRecordId.TabIndex = 126
    Me.lblRecordId.Text = "Bom Level"
    '
    'btnExecute
    '
    Me.btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.btnExecute.Location = New System.Drawing.Point(266, 194)
    Me.btnExecute.Name = "btnExecute"
    Me.btnExecute.Size = New System.Drawing.Size(75, 23)
    Me.btnExecute.TabIndex = 123
    Me.btnExecute.Text = "Execute"
    Me.btnExecute.UseVisualStyleBackColor = True
    '
    'lblDescription
    '
    Me.lblDescription.AutoSize = True
    Me.lblDescription.Location = New System.Drawing.Point(28, 48)
    Me.lblDescription.Name = "lblDescription"
    Me.lblDescription.Size = New System.Drawing.Size(89, 13)
    Me.lblDescription.TabIndex = 125
    Me.lblDescription.Text = "Perform Check In"
    '
    'lblTitle
    '
    Me.lblTitle.AutoSize = True
    Me.lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblTitle.Location = New System.Drawing.Point(13, 13)
    Me.lblTitle.Name = "lblTitle"
    Me.lblTitle.Size = New System.Drawing.Size(84, 13)
    Me.lblTitle.TabIndex = 124
    Me.lblTitle.Text = "Property Card"
    '
    'lblParameters
    '
    Me.lblParameters.AutoSize = True
    Me.lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
    Me.lblParameters.Location = New System.Drawing.Point(10, 82)
    Me.lblParameters.Name = "lblParameters"
    Me.lblParameters.Size = New System.Drawing.Size(70, 13)
    Me.lblParameters.TabIndex = 127
    Me.lblParameters.Text = "Parameters"
    '
    'txtRecordGuid
    '
    Me.txtRecordGuid.Location = New System.Drawing.Point(138, 130)
    Me.txtRecordGuid.Name = "txtRecordGuid"
    Me.txtRecordGuid.Size = New System.Drawing.Size(215, 20)
    Me.txtRecordGuid.TabIndex = 133
    '
    'Label1
    '
    Me.Label1.AutoSize = True
    Me.Label1.Location = New System.Drawing.Point(50, 133)
    Me.Label1.Name = "Label1"
    Me.Label1.Size = New System.Drawing.Size(67, 13)
    Me.Label1.TabIndex = 132
    Me.Label1.Text = "Record Guid"
    '
    'ctrPerformCheckIn
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.Controls.Add(Me.txtRecordGuid)
    Me.Controls.Add(Me.Label1)
    Me.Controls.Add(Me.numObjId)
    Me.Controls.Add(Me.label2)
    Me.Controls.Add(Me.numBomLevel)
    Me.Controls.Add(Me.lblRecordId)
    Me.Controls.Add(Me.btnExecute)
    Me.Controls.Add(Me.lblDescription)
    Me.Controls.Add(Me.lblTitle)
    Me.Controls.Add(Me.lblParameters)
    Me.Name = "ctrPerformCheckIn"
    Me.Size = New System.Drawing.Size(372, 468)
    CType(Me.numObjId, System.ComponentModel.ISupportInitialize).EndInit()
    CType(Me.numBomLevel, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Friend WithEvents numObjId As NumericUpDown
  Friend WithEvents label2 As Label
  Friend WithEvents numBomLevel As NumericUpDown
  Friend WithEvents lblRecordId As Label
  Friend WithEvents btnExecute As Button
  Friend WithEvents lblDescription As Label
  Friend WithEvents lblTitle As Label
  Friend WithEvents lblParameters As Label
  Friend WithEvents txtRecordGuid As TextBox
  Friend WithEvents Label1 As Label
End Class
