<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmContraEntry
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
        Me.LblCashBank = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtVouNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtAmount1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtNarration = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.LblVouType = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TxtAcName1 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode1 = New System.Windows.Forms.Button()
        Me.TxtAcCode1 = New System.Windows.Forms.TextBox()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode2 = New System.Windows.Forms.Button()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.SuspendLayout()
        '
        'LblCashBank
        '
        Me.LblCashBank.Location = New System.Drawing.Point(27, 94)
        Me.LblCashBank.Name = "LblCashBank"
        Me.LblCashBank.Size = New System.Drawing.Size(117, 13)
        Me.LblCashBank.TabIndex = 217
        Me.LblCashBank.Text = "From Cash/Bank"
        Me.LblCashBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(367, 64)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 212
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtVouNo
        '
        Me.TxtVouNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVouNo.Location = New System.Drawing.Point(161, 65)
        Me.TxtVouNo.Name = "TxtVouNo"
        Me.TxtVouNo.ReadOnly = True
        Me.TxtVouNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtVouNo.TabIndex = 216
        Me.TxtVouNo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(271, 68)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 215
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(54, 67)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 214
        Me.Label2.Text = "Voucher No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(27, 121)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(117, 13)
        Me.Label1.TabIndex = 219
        Me.Label1.Text = "To Cash/Bank"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAmount1
        '
        Me.TxtAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount1.Location = New System.Drawing.Point(161, 145)
        Me.TxtAmount1.MaxLength = 8
        Me.TxtAmount1.Name = "TxtAmount1"
        Me.TxtAmount1.Size = New System.Drawing.Size(69, 20)
        Me.TxtAmount1.TabIndex = 220
        Me.TxtAmount1.Tag = ""
        Me.TxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(101, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 221
        Me.Label6.Text = "Amount"
        '
        'TxtNarration
        '
        Me.TxtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNarration.Location = New System.Drawing.Point(161, 171)
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.Size = New System.Drawing.Size(303, 20)
        Me.TxtNarration.TabIndex = 222
        Me.TxtNarration.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(94, 173)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 223
        Me.Label4.Text = "Narration"
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(359, 218)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 224
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'LblVouType
        '
        Me.LblVouType.AutoSize = True
        Me.LblVouType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVouType.ForeColor = System.Drawing.Color.Red
        Me.LblVouType.Location = New System.Drawing.Point(195, 9)
        Me.LblVouType.Name = "LblVouType"
        Me.LblVouType.Size = New System.Drawing.Size(81, 20)
        Me.LblVouType.TabIndex = 226
        Me.LblVouType.Tag = "Heading"
        Me.LblVouType.Text = "CONTRA"
        Me.LblVouType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(85, 14)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 225
        Me.Label5.Text = "Voucher Type"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Location = New System.Drawing.Point(251, 92)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(213, 20)
        Me.TxtAcName1.TabIndex = 230
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'BtnAcCode1
        '
        Me.BtnAcCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode1.Location = New System.Drawing.Point(214, 92)
        Me.BtnAcCode1.Name = "BtnAcCode1"
        Me.BtnAcCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode1.TabIndex = 227
        Me.BtnAcCode1.Text = "---"
        Me.BtnAcCode1.UseVisualStyleBackColor = True
        '
        'TxtAcCode1
        '
        Me.TxtAcCode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode1.Location = New System.Drawing.Point(161, 92)
        Me.TxtAcCode1.Name = "TxtAcCode1"
        Me.TxtAcCode1.ReadOnly = True
        Me.TxtAcCode1.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode1.TabIndex = 229
        Me.TxtAcCode1.TabStop = False
        Me.TxtAcCode1.Tag = ""
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(251, 119)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(213, 20)
        Me.TxtAcName2.TabIndex = 233
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'BtnAcCode2
        '
        Me.BtnAcCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode2.Location = New System.Drawing.Point(214, 119)
        Me.BtnAcCode2.Name = "BtnAcCode2"
        Me.BtnAcCode2.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode2.TabIndex = 231
        Me.BtnAcCode2.Text = "---"
        Me.BtnAcCode2.UseVisualStyleBackColor = True
        '
        'TxtAcCode2
        '
        Me.TxtAcCode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode2.Location = New System.Drawing.Point(161, 119)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 232
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'FrmContraEntry
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(509, 272)
        Me.Controls.Add(Me.TxtAcName2)
        Me.Controls.Add(Me.BtnAcCode2)
        Me.Controls.Add(Me.TxtAcCode2)
        Me.Controls.Add(Me.TxtAcName1)
        Me.Controls.Add(Me.BtnAcCode1)
        Me.Controls.Add(Me.TxtAcCode1)
        Me.Controls.Add(Me.LblVouType)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtNarration)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtAmount1)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.LblCashBank)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtVouNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmContraEntry"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Contra Entry"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblCashBank As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LblVouType As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
End Class
