<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmLedger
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
        Me.GBTo = New System.Windows.Forms.GroupBox()
        Me.DGVDr = New System.Windows.Forms.DataGridView()
        Me.BtnAdd1 = New System.Windows.Forms.Button()
        Me.LblAcBal1 = New System.Windows.Forms.Label()
        Me.LblToBy1 = New System.Windows.Forms.Label()
        Me.TxtAmount1 = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtDRTotal = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.TxtAcName1 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode1 = New System.Windows.Forms.Button()
        Me.TxtAcCode1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.GBBy = New System.Windows.Forms.GroupBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.DGVCr = New System.Windows.Forms.DataGridView()
        Me.BtnAdd2 = New System.Windows.Forms.Button()
        Me.LblAcBal2 = New System.Windows.Forms.Label()
        Me.LblToBy2 = New System.Windows.Forms.Label()
        Me.TxtAmount2 = New System.Windows.Forms.TextBox()
        Me.TxtCRTotal = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode2 = New System.Windows.Forms.Button()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtNarration = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.LblCashBank = New System.Windows.Forms.Label()
        Me.CmbCashBank = New System.Windows.Forms.ComboBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.LnkReminder = New System.Windows.Forms.LinkLabel()
        Me.BtnDelete = New System.Windows.Forms.Button()
        Me.TxtManualNo = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.GBTo.SuspendLayout()
        CType(Me.DGVDr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBBy.SuspendLayout()
        CType(Me.DGVCr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblVouType
        '
        Me.LblVouType.AutoSize = True
        Me.LblVouType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVouType.ForeColor = System.Drawing.Color.Red
        Me.LblVouType.Location = New System.Drawing.Point(311, 4)
        Me.LblVouType.Name = "LblVouType"
        Me.LblVouType.Size = New System.Drawing.Size(92, 20)
        Me.LblVouType.TabIndex = 126
        Me.LblVouType.Tag = "Heading"
        Me.LblVouType.Text = "PAYMENT"
        Me.LblVouType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(201, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 125
        Me.Label1.Text = "Voucher Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(468, 37)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 0
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtVouNo
        '
        Me.TxtVouNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVouNo.Location = New System.Drawing.Point(120, 37)
        Me.TxtVouNo.Name = "TxtVouNo"
        Me.TxtVouNo.ReadOnly = True
        Me.TxtVouNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtVouNo.TabIndex = 124
        Me.TxtVouNo.TabStop = False
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(372, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 123
        Me.Label3.Text = "Date"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(24, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(90, 13)
        Me.Label2.TabIndex = 122
        Me.Label2.Text = "Voucher No"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'GBTo
        '
        Me.GBTo.Controls.Add(Me.DGVDr)
        Me.GBTo.Controls.Add(Me.BtnAdd1)
        Me.GBTo.Controls.Add(Me.LblAcBal1)
        Me.GBTo.Controls.Add(Me.LblToBy1)
        Me.GBTo.Controls.Add(Me.TxtAmount1)
        Me.GBTo.Controls.Add(Me.Label6)
        Me.GBTo.Controls.Add(Me.TxtDRTotal)
        Me.GBTo.Controls.Add(Me.Label10)
        Me.GBTo.Controls.Add(Me.TxtAcName1)
        Me.GBTo.Controls.Add(Me.BtnAcCode1)
        Me.GBTo.Controls.Add(Me.TxtAcCode1)
        Me.GBTo.Controls.Add(Me.Label5)
        Me.GBTo.Location = New System.Drawing.Point(27, 93)
        Me.GBTo.Name = "GBTo"
        Me.GBTo.Size = New System.Drawing.Size(446, 347)
        Me.GBTo.TabIndex = 2
        Me.GBTo.TabStop = False
        '
        'DGVDr
        '
        Me.DGVDr.AllowUserToAddRows = False
        Me.DGVDr.AllowUserToDeleteRows = False
        Me.DGVDr.BackgroundColor = System.Drawing.Color.White
        Me.DGVDr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDr.Location = New System.Drawing.Point(15, 83)
        Me.DGVDr.Name = "DGVDr"
        Me.DGVDr.ReadOnly = True
        Me.DGVDr.Size = New System.Drawing.Size(410, 219)
        Me.DGVDr.TabIndex = 222
        '
        'BtnAdd1
        '
        Me.BtnAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd1.Location = New System.Drawing.Point(385, 17)
        Me.BtnAdd1.Name = "BtnAdd1"
        Me.BtnAdd1.Size = New System.Drawing.Size(40, 36)
        Me.BtnAdd1.TabIndex = 2
        Me.BtnAdd1.Text = "&Add"
        Me.BtnAdd1.UseVisualStyleBackColor = True
        '
        'LblAcBal1
        '
        Me.LblAcBal1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcBal1.ForeColor = System.Drawing.Color.Red
        Me.LblAcBal1.Location = New System.Drawing.Point(107, 56)
        Me.LblAcBal1.Name = "LblAcBal1"
        Me.LblAcBal1.Size = New System.Drawing.Size(194, 13)
        Me.LblAcBal1.TabIndex = 220
        Me.LblAcBal1.Tag = ""
        Me.LblAcBal1.Text = "0"
        Me.LblAcBal1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblToBy1
        '
        Me.LblToBy1.AutoSize = True
        Me.LblToBy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToBy1.ForeColor = System.Drawing.Color.Red
        Me.LblToBy1.Location = New System.Drawing.Point(10, -3)
        Me.LblToBy1.Name = "LblToBy1"
        Me.LblToBy1.Size = New System.Drawing.Size(29, 20)
        Me.LblToBy1.TabIndex = 219
        Me.LblToBy1.Tag = "To"
        Me.LblToBy1.Text = "To"
        Me.LblToBy1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAmount1
        '
        Me.TxtAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount1.Location = New System.Drawing.Point(307, 33)
        Me.TxtAmount1.MaxLength = 8
        Me.TxtAmount1.Name = "TxtAmount1"
        Me.TxtAmount1.Size = New System.Drawing.Size(69, 20)
        Me.TxtAmount1.TabIndex = 1
        Me.TxtAmount1.Tag = ""
        Me.TxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(304, 17)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(43, 13)
        Me.Label6.TabIndex = 218
        Me.Label6.Text = "Amount"
        '
        'TxtDRTotal
        '
        Me.TxtDRTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtDRTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDRTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDRTotal.ForeColor = System.Drawing.Color.Red
        Me.TxtDRTotal.Location = New System.Drawing.Point(307, 308)
        Me.TxtDRTotal.Name = "TxtDRTotal"
        Me.TxtDRTotal.ReadOnly = True
        Me.TxtDRTotal.Size = New System.Drawing.Size(69, 22)
        Me.TxtDRTotal.TabIndex = 130
        Me.TxtDRTotal.TabStop = False
        Me.TxtDRTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(211, 305)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 25)
        Me.Label10.TabIndex = 129
        Me.Label10.Tag = "Total"
        Me.Label10.Text = "Total"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Location = New System.Drawing.Point(105, 33)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(196, 20)
        Me.TxtAcName1.TabIndex = 217
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'BtnAcCode1
        '
        Me.BtnAcCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode1.Location = New System.Drawing.Point(68, 33)
        Me.BtnAcCode1.Name = "BtnAcCode1"
        Me.BtnAcCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode1.TabIndex = 0
        Me.BtnAcCode1.Text = "---"
        Me.BtnAcCode1.UseVisualStyleBackColor = True
        '
        'TxtAcCode1
        '
        Me.TxtAcCode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode1.Location = New System.Drawing.Point(15, 33)
        Me.TxtAcCode1.Name = "TxtAcCode1"
        Me.TxtAcCode1.ReadOnly = True
        Me.TxtAcCode1.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode1.TabIndex = 216
        Me.TxtAcCode1.TabStop = False
        Me.TxtAcCode1.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 17)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 215
        Me.Label5.Text = "Account"
        '
        'GBBy
        '
        Me.GBBy.Controls.Add(Me.Label11)
        Me.GBBy.Controls.Add(Me.DGVCr)
        Me.GBBy.Controls.Add(Me.BtnAdd2)
        Me.GBBy.Controls.Add(Me.LblAcBal2)
        Me.GBBy.Controls.Add(Me.LblToBy2)
        Me.GBBy.Controls.Add(Me.TxtAmount2)
        Me.GBBy.Controls.Add(Me.TxtCRTotal)
        Me.GBBy.Controls.Add(Me.Label8)
        Me.GBBy.Controls.Add(Me.TxtAcName2)
        Me.GBBy.Controls.Add(Me.BtnAcCode2)
        Me.GBBy.Controls.Add(Me.TxtAcCode2)
        Me.GBBy.Controls.Add(Me.Label9)
        Me.GBBy.Location = New System.Drawing.Point(479, 93)
        Me.GBBy.Name = "GBBy"
        Me.GBBy.Size = New System.Drawing.Size(446, 347)
        Me.GBBy.TabIndex = 3
        Me.GBBy.TabStop = False
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(211, 307)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 25)
        Me.Label11.TabIndex = 211
        Me.Label11.Tag = "Total"
        Me.Label11.Text = "Total"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DGVCr
        '
        Me.DGVCr.AllowUserToAddRows = False
        Me.DGVCr.AllowUserToDeleteRows = False
        Me.DGVCr.BackgroundColor = System.Drawing.Color.White
        Me.DGVCr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCr.Location = New System.Drawing.Point(15, 83)
        Me.DGVCr.Name = "DGVCr"
        Me.DGVCr.ReadOnly = True
        Me.DGVCr.Size = New System.Drawing.Size(410, 219)
        Me.DGVCr.TabIndex = 222
        '
        'BtnAdd2
        '
        Me.BtnAdd2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd2.Location = New System.Drawing.Point(385, 17)
        Me.BtnAdd2.Name = "BtnAdd2"
        Me.BtnAdd2.Size = New System.Drawing.Size(40, 36)
        Me.BtnAdd2.TabIndex = 2
        Me.BtnAdd2.Text = "&Add"
        Me.BtnAdd2.UseVisualStyleBackColor = True
        '
        'LblAcBal2
        '
        Me.LblAcBal2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcBal2.ForeColor = System.Drawing.Color.Red
        Me.LblAcBal2.Location = New System.Drawing.Point(107, 56)
        Me.LblAcBal2.Name = "LblAcBal2"
        Me.LblAcBal2.Size = New System.Drawing.Size(194, 13)
        Me.LblAcBal2.TabIndex = 220
        Me.LblAcBal2.Tag = ""
        Me.LblAcBal2.Text = "0"
        Me.LblAcBal2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblToBy2
        '
        Me.LblToBy2.AutoSize = True
        Me.LblToBy2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToBy2.ForeColor = System.Drawing.Color.Red
        Me.LblToBy2.Location = New System.Drawing.Point(10, -3)
        Me.LblToBy2.Name = "LblToBy2"
        Me.LblToBy2.Size = New System.Drawing.Size(29, 20)
        Me.LblToBy2.TabIndex = 219
        Me.LblToBy2.Tag = "By"
        Me.LblToBy2.Text = "By"
        Me.LblToBy2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAmount2
        '
        Me.TxtAmount2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount2.Location = New System.Drawing.Point(307, 33)
        Me.TxtAmount2.MaxLength = 8
        Me.TxtAmount2.Name = "TxtAmount2"
        Me.TxtAmount2.Size = New System.Drawing.Size(69, 20)
        Me.TxtAmount2.TabIndex = 1
        Me.TxtAmount2.Tag = ""
        Me.TxtAmount2.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtCRTotal
        '
        Me.TxtCRTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TxtCRTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCRTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCRTotal.ForeColor = System.Drawing.Color.Red
        Me.TxtCRTotal.Location = New System.Drawing.Point(307, 307)
        Me.TxtCRTotal.Name = "TxtCRTotal"
        Me.TxtCRTotal.ReadOnly = True
        Me.TxtCRTotal.Size = New System.Drawing.Size(69, 22)
        Me.TxtCRTotal.TabIndex = 131
        Me.TxtCRTotal.TabStop = False
        Me.TxtCRTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(304, 17)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 218
        Me.Label8.Text = "Amount"
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(105, 33)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(196, 20)
        Me.TxtAcName2.TabIndex = 217
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'BtnAcCode2
        '
        Me.BtnAcCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode2.Location = New System.Drawing.Point(68, 33)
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
        Me.TxtAcCode2.Location = New System.Drawing.Point(15, 33)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 216
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(12, 17)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(47, 13)
        Me.Label9.TabIndex = 215
        Me.Label9.Text = "Account"
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(-2, 505)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(646, 27)
        Me.Label27.TabIndex = 208
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = " F2-Edit Item,                          Delete Key- Delete Item                                     Ctrl+F for Register"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(750, 485)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtNarration
        '
        Me.TxtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNarration.Location = New System.Drawing.Point(122, 446)
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.Size = New System.Drawing.Size(733, 20)
        Me.TxtNarration.TabIndex = 4
        Me.TxtNarration.Tag = ""
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(38, 448)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(50, 13)
        Me.Label4.TabIndex = 210
        Me.Label4.Text = "Narration"
        '
        'LblCashBank
        '
        Me.LblCashBank.Location = New System.Drawing.Point(612, 43)
        Me.LblCashBank.Name = "LblCashBank"
        Me.LblCashBank.Size = New System.Drawing.Size(90, 13)
        Me.LblCashBank.TabIndex = 211
        Me.LblCashBank.Text = "Cash/Bank"
        Me.LblCashBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCashBank
        '
        Me.CmbCashBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCashBank.FormattingEnabled = True
        Me.CmbCashBank.Items.AddRange(New Object() {"CASH", "BANK"})
        Me.CmbCashBank.Location = New System.Drawing.Point(719, 40)
        Me.CmbCashBank.Name = "CmbCashBank"
        Me.CmbCashBank.Size = New System.Drawing.Size(158, 21)
        Me.CmbCashBank.TabIndex = 1
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(639, 485)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(105, 23)
        Me.BtnPrint.TabIndex = 7
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'LnkReminder
        '
        Me.LnkReminder.AutoSize = True
        Me.LnkReminder.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkReminder.Location = New System.Drawing.Point(43, 475)
        Me.LnkReminder.Name = "LnkReminder"
        Me.LnkReminder.Size = New System.Drawing.Size(123, 20)
        Me.LnkReminder.TabIndex = 5
        Me.LnkReminder.TabStop = True
        Me.LnkReminder.Tag = "Reminder"
        Me.LnkReminder.Text = "Add Reminder"
        '
        'BtnDelete
        '
        Me.BtnDelete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDelete.Location = New System.Drawing.Point(528, 485)
        Me.BtnDelete.Name = "BtnDelete"
        Me.BtnDelete.Size = New System.Drawing.Size(105, 23)
        Me.BtnDelete.TabIndex = 212
        Me.BtnDelete.Text = "&DELETE"
        Me.BtnDelete.UseVisualStyleBackColor = True
        Me.BtnDelete.Visible = False
        '
        'TxtManualNo
        '
        Me.TxtManualNo.BackColor = System.Drawing.Color.White
        Me.TxtManualNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtManualNo.Location = New System.Drawing.Point(315, 37)
        Me.TxtManualNo.Name = "TxtManualNo"
        Me.TxtManualNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtManualNo.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(219, 39)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 13)
        Me.Label7.TabIndex = 213
        Me.Label7.Text = "Manual No"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmLedger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(936, 529)
        Me.Controls.Add(Me.TxtManualNo)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.BtnDelete)
        Me.Controls.Add(Me.LnkReminder)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.CmbCashBank)
        Me.Controls.Add(Me.LblCashBank)
        Me.Controls.Add(Me.TxtNarration)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.GBBy)
        Me.Controls.Add(Me.GBTo)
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
        Me.Name = "FrmLedger"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger"
        Me.GBTo.ResumeLayout(False)
        Me.GBTo.PerformLayout()
        CType(Me.DGVDr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBBy.ResumeLayout(False)
        Me.GBBy.PerformLayout()
        CType(Me.DGVCr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblVouType As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents GBTo As System.Windows.Forms.GroupBox
    Friend WithEvents LblAcBal1 As System.Windows.Forms.Label
    Friend WithEvents LblToBy1 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnAdd1 As System.Windows.Forms.Button
    Friend WithEvents DGVDr As System.Windows.Forms.DataGridView
    Friend WithEvents GBBy As System.Windows.Forms.GroupBox
    Friend WithEvents DGVCr As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd2 As System.Windows.Forms.Button
    Friend WithEvents LblAcBal2 As System.Windows.Forms.Label
    Friend WithEvents LblToBy2 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount2 As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtCRTotal As System.Windows.Forms.TextBox
    Friend WithEvents TxtDRTotal As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblCashBank As System.Windows.Forms.Label
    Friend WithEvents CmbCashBank As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents LnkReminder As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnDelete As System.Windows.Forms.Button
    Friend WithEvents TxtManualNo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
End Class
