Imports System.ComponentModel

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ctrPerformCheckOut
    Inherits System.Windows.Forms.UserControl

    'UserControl esegue l'override del metodo Dispose per pulire l'elenco dei componenti.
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

    'Richiesto da Progettazione Windows Form
    Private components As System.ComponentModel.IContainer

    'NOTA: la procedura che segue è richiesta da Progettazione Windows Form
    'Può essere modificata in Progettazione Windows Form.  
    'Non modificarla mediante l'editor del codice.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        numObjId = New System.Windows.Forms.NumericUpDown()
        label2 = New System.Windows.Forms.Label()
        numBomLevel = New System.Windows.Forms.NumericUpDown()
        lblRecordId = New System.Windows.Forms.Label()
        btnExecute = New System.Windows.Forms.Button()
        lblDescription = New System.Windows.Forms.Label()
        lblTitle = New System.Windows.Forms.Label()
        lblParameters = New System.Windows.Forms.Label()
        txtRecordGuid = New System.Windows.Forms.TextBox()
        Label1 = New System.Windows.Forms.Label()
        CType(numObjId, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(numBomLevel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'numObjId
        '
        numObjId.Location = New System.Drawing.Point(128, 116)
        numObjId.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numObjId.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numObjId.Name = "numObjId"
        numObjId.Size = New System.Drawing.Size(93, 20)
        numObjId.TabIndex = 120
        numObjId.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        numObjId.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'label2
        '
        label2.AutoSize = True
        label2.Location = New System.Drawing.Point(40, 118)
        label2.Name = "label2"
        label2.Size = New System.Drawing.Size(50, 13)
        label2.TabIndex = 121
        label2.Text = "Object Id"
        '
        'numBomLevel
        '
        numBomLevel.Location = New System.Drawing.Point(128, 168)
        numBomLevel.Maximum = New Decimal(New Integer() {1000000, 0, 0, 0})
        numBomLevel.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        numBomLevel.Name = "numBomLevel"
        numBomLevel.Size = New System.Drawing.Size(93, 20)
        numBomLevel.TabIndex = 112
        numBomLevel.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        numBomLevel.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'lblRecordId
        '
        lblRecordId.AutoSize = True
        lblRecordId.Location = New System.Drawing.Point(40, 170)
        lblRecordId.Name = "lblRecordId"
        lblRecordId.Size = New System.Drawing.Size(57, 13)
        lblRecordId.TabIndex = 116
        lblRecordId.Text = "Bom Level"
        '
        'btnExecute
        '
        btnExecute.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        btnExecute.Location = New System.Drawing.Point(287, 210)
        btnExecute.Name = "btnExecute"
        btnExecute.Size = New System.Drawing.Size(75, 23)
        btnExecute.TabIndex = 113
        btnExecute.Text = "Execute"
        btnExecute.UseVisualStyleBackColor = True
        '
        'lblDescription
        '
        lblDescription.AutoSize = True
        lblDescription.Location = New System.Drawing.Point(18, 60)
        lblDescription.Name = "lblDescription"
        lblDescription.Size = New System.Drawing.Size(97, 13)
        lblDescription.TabIndex = 115
        lblDescription.Text = "Perform Check Out"
        '
        'lblTitle
        '
        lblTitle.AutoSize = True
        lblTitle.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblTitle.Location = New System.Drawing.Point(3, 25)
        lblTitle.Name = "lblTitle"
        lblTitle.Size = New System.Drawing.Size(84, 13)
        lblTitle.TabIndex = 114
        lblTitle.Text = "Property Card"
        '
        'lblParameters
        '
        lblParameters.AutoSize = True
        lblParameters.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        lblParameters.Location = New System.Drawing.Point(0, 94)
        lblParameters.Name = "lblParameters"
        lblParameters.Size = New System.Drawing.Size(70, 13)
        lblParameters.TabIndex = 117
        lblParameters.Text = "Parameters"
        '
        'txtRecordGuid
        '
        txtRecordGuid.Location = New System.Drawing.Point(128, 142)
        txtRecordGuid.Name = "txtRecordGuid"
        txtRecordGuid.Size = New System.Drawing.Size(215, 20)
        txtRecordGuid.TabIndex = 125
        '
        'Label1
        '
        Label1.AutoSize = True
        Label1.Location = New System.Drawing.Point(40, 145)
        Label1.Name = "Label1"
        Label1.Size = New System.Drawing.Size(67, 13)
        Label1.TabIndex = 124
        Label1.Text = "Record Guid"
        '
        'ctrPerformCheckOut
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(txtRecordGuid)
        Me.Controls.Add(Label1)
        Me.Controls.Add(numObjId)
        Me.Controls.Add(label2)
        Me.Controls.Add(numBomLevel)
        Me.Controls.Add(lblRecordId)
        Me.Controls.Add(btnExecute)
        Me.Controls.Add(lblDescription)
        Me.Controls.Add(lblTitle)
        Me.Controls.Add(lblParameters)
        Me.Name = "ctrPerformCheckOut"
        Me.Size = New System.Drawing.Size(424, 458)
        CType(numObjId, System.ComponentModel.ISupportInitialize).EndInit()
        CType(numBomLevel, System.ComponentModel.ISupportInitialize).EndInit()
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
