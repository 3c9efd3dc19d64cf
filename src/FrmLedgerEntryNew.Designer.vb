<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLedgerEntryNew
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
        Me.LblVouType = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtVouNo = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAmount1 = New System.Windows.Forms.TextBox()
        Me.TxtAcName1 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode1 = New System.Windows.Forms.Button()
        Me.TxtAcCode1 = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GBToBy = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode2 = New System.Windows.Forms.Button()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.TxtNarration = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.TxtManualNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.GBToBy.SuspendLayout()
        Me.SuspendLayout()
        '
        'LblVouType
        '
        Me.LblVouType.AutoSize = True
        Me.LblVouType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVouType.ForeColor = System.Drawing.Color.Red
        Me.LblVouType.Location = New System.Drawing.Point(284, 9)
        Me.LblVouType.Name = "LblVouType"
        Me.LblVouType.Size = New System.Drawing.Size(92, 20)
        Me.LblVouType.TabIndex = 218
        Me.LblVouType.Tag = "Heading"
        Me.LblVouType.Text = "DebitNote"
        Me.LblVouType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(188, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 217
        Me.Label1.Text = "Voucher Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(455, 42)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 1
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtVouNo
        '
        Me.TxtVouNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVouNo.Location = New System.Drawing.Point(131, 46)
        Me.TxtVouNo.Name = "TxtVouNo"
        Me.TxtVouNo.ReadOnly = True
        Me.TxtVouNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtVouNo.TabIndex = 216
        Me.TxtVouNo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(359, 46)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 215
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 48)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 214
        Me.Label2.Text = "Voucher No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAmount1
        '
        Me.TxtAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount1.Location = New System.Drawing.Point(131, 98)
        Me.TxtAmount1.MaxLength = 8
        Me.TxtAmount1.Name = "TxtAmount1"
        Me.TxtAmount1.Size = New System.Drawing.Size(84, 20)
        Me.TxtAmount1.TabIndex = 4
        Me.TxtAmount1.Tag = ""
        Me.TxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Location = New System.Drawing.Point(221, 72)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(331, 20)
        Me.TxtAcName1.TabIndex = 225
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'BtnAcCode1
        '
        Me.BtnAcCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode1.Location = New System.Drawing.Point(184, 72)
        Me.BtnAcCode1.Name = "BtnAcCode1"
        Me.BtnAcCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode1.TabIndex = 3
        Me.BtnAcCode1.Text = "---"
        Me.BtnAcCode1.UseVisualStyleBackColor = True
        '
        'TxtAcCode1
        '
        Me.TxtAcCode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode1.Location = New System.Drawing.Point(131, 72)
        Me.TxtAcCode1.Name = "TxtAcCode1"
        Me.TxtAcCode1.ReadOnly = True
        Me.TxtAcCode1.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode1.TabIndex = 224
        Me.TxtAcCode1.TabStop = False
        Me.TxtAcCode1.Tag = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 76)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(90, 13)
        Me.Label4.TabIndex = 228
        Me.Label4.Text = "Party Account"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(24, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 229
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBToBy
        '
        Me.GBToBy.Controls.Add(Me.Label7)
        Me.GBToBy.Controls.Add(Me.TxtAcName2)
        Me.GBToBy.Controls.Add(Me.BtnAcCode2)
        Me.GBToBy.Controls.Add(Me.TxtAcCode2)
        Me.GBToBy.Location = New System.Drawing.Point(12, 150)
        Me.GBToBy.Name = "GBToBy"
        Me.GBToBy.Size = New System.Drawing.Size(573, 66)
        Me.GBToBy.TabIndex = 6
        Me.GBToBy.TabStop = False
        Me.GBToBy.Text = "By"
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(12, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 235
        Me.Label7.Text = "Account"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(209, 19)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(331, 20)
        Me.TxtAcName2.TabIndex = 233
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'BtnAcCode2
        '
        Me.BtnAcCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode2.Location = New System.Drawing.Point(172, 19)
        Me.BtnAcCode2.Name = "BtnAcCode2"
        Me.BtnAcCode2.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode2.TabIndex = 0
        Me.BtnAcCode2.Text = "---"
        Me.BtnAcCode2.UseVisualStyleBackColor = True
        '
        'TxtAcCode2
        '
        Me.TxtAcCode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode2.Location = New System.Drawing.Point(119, 19)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 0
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'TxtNarration
        '
        Me.TxtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNarration.Location = New System.Drawing.Point(131, 124)
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.Size = New System.Drawing.Size(421, 20)
        Me.TxtNarration.TabIndex = 5
        Me.TxtNarration.Tag = ""
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(24, 126)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 233
        Me.Label9.Text = "Narration"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(480, 230)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 8
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'BtnDelete
        '
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Location = New System.Drawing.Point(258, 230)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(105, 23)
        Me.BtnDelete.TabIndex = 10
        Me.BtnDelete.Text = "&DELETE"
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Visible = False
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(369, 230)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(105, 23)
        Me.BtnPrint.TabIndex = 9
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(-4, 271)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(625, 27)
        Me.Label27.TabIndex = 238
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = " Ctrl+F for Register"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtManualNo
        '
        Me.TxtManualNo.BackColor = System.Drawing.Color.White
        Me.TxtManualNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtManualNo.Location = New System.Drawing.Point(300, 46)
        Me.TxtManualNo.Name = "TxtManualNo"
        Me.TxtManualNo.Size = New System.Drawing.Size(87, 20)
        Me.TxtManualNo.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(208, 48)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 239
        Me.Label6.Text = "Ref. No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmLedgerEntryNew
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(617, 298)
        Me.Controls.Add(Me.TxtManualNo)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.TxtNarration)
        Me.Controls.Add(Me.GBToBy)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtAmount1)
        Me.Controls.Add(Me.TxtAcName1)
        Me.Controls.Add(Me.BtnAcCode1)
        Me.Controls.Add(Me.TxtAcCode1)
        Me.Controls.Add(Me.LblVouType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtVouNo)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmLedgerEntryNew"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Debit / Credit Note"
        Me.GBToBy.ResumeLayout(False)
        Me.GBToBy.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblVouType As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents GBToBy As System.Windows.Forms.GroupBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents TxtManualNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
