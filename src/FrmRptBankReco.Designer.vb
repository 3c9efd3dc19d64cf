<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptBankReco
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.LblAnd = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.TxtAcName = New System.Windows.Forms.TextBox()
        Me.BtnAc = New System.Windows.Forms.Button()
        Me.TxtAcCode = New System.Windows.Forms.TextBox()
        Me.LblAc = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelClere = New System.Windows.Forms.Panel()
        Me.LblBounce = New System.Windows.Forms.Label()
        Me.TxtBounce = New System.Windows.Forms.TextBox()
        Me.RadBounce = New System.Windows.Forms.RadioButton()
        Me.RadClere = New System.Windows.Forms.RadioButton()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TxtDate = New System.Windows.Forms.TextBox()
        Me.BtnClereEntry = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.TxtManualNo = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtNarration = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtAmount1 = New System.Windows.Forms.TextBox()
        Me.TxtAcName1 = New System.Windows.Forms.TextBox()
        Me.TxtAcCode1 = New System.Windows.Forms.TextBox()
        Me.LblVouType = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtVouNo = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelClere.SuspendLayout()
        Me.SuspendLayout()
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(252, 7)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 98
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblAnd
        '
        Me.LblAnd.AutoSize = True
        Me.LblAnd.Location = New System.Drawing.Point(221, 11)
        Me.LblAnd.Name = "LblAnd"
        Me.LblAnd.Size = New System.Drawing.Size(25, 13)
        Me.LblAnd.TabIndex = 105
        Me.LblAnd.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(111, 7)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 97
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(16, 13)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(74, 13)
        Me.LblDate.TabIndex = 104
        Me.LblDate.Text = "Date between"
        '
        'TxtAcName
        '
        Me.TxtAcName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName.Location = New System.Drawing.Point(234, 33)
        Me.TxtAcName.Name = "TxtAcName"
        Me.TxtAcName.ReadOnly = True
        Me.TxtAcName.Size = New System.Drawing.Size(313, 20)
        Me.TxtAcName.TabIndex = 103
        Me.TxtAcName.TabStop = False
        Me.TxtAcName.Tag = ""
        '
        'BtnAc
        '
        Me.BtnAc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAc.Location = New System.Drawing.Point(187, 33)
        Me.BtnAc.Name = "BtnAc"
        Me.BtnAc.Size = New System.Drawing.Size(41, 20)
        Me.BtnAc.TabIndex = 99
        Me.BtnAc.Text = "---"
        Me.BtnAc.UseVisualStyleBackColor = True
        '
        'TxtAcCode
        '
        Me.TxtAcCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode.Location = New System.Drawing.Point(111, 33)
        Me.TxtAcCode.Name = "TxtAcCode"
        Me.TxtAcCode.ReadOnly = True
        Me.TxtAcCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtAcCode.TabIndex = 102
        Me.TxtAcCode.TabStop = False
        Me.TxtAcCode.Tag = ""
        '
        'LblAc
        '
        Me.LblAc.AutoSize = True
        Me.LblAc.Location = New System.Drawing.Point(16, 37)
        Me.LblAc.Name = "LblAc"
        Me.LblAc.Size = New System.Drawing.Size(47, 13)
        Me.LblAc.TabIndex = 101
        Me.LblAc.Text = "Account"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(-3, 72)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(851, 443)
        Me.DGV1.TabIndex = 100
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(585, 23)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(121, 27)
        Me.BtnShow.TabIndex = 106
        Me.BtnShow.Text = "&SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(712, 23)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(121, 27)
        Me.BtnPrint.TabIndex = 107
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(12, 522)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 13)
        Me.Label7.TabIndex = 200
        Me.Label7.Tag = "Tip"
        Me.Label7.Text = "Delete Key For Delete Transaction"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(683, 522)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 199
        Me.Label4.Tag = "Tip"
        Me.Label4.Text = "Ctrl+X For Export to Excel"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Maroon
        Me.Label1.Location = New System.Drawing.Point(356, 522)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(135, 13)
        Me.Label1.TabIndex = 201
        Me.Label1.Tag = "Tip"
        Me.Label1.Text = "Ctrl+L For Cleare Entry"
        '
        'PanelClere
        '
        Me.PanelClere.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelClere.Controls.Add(Me.LblBounce)
        Me.PanelClere.Controls.Add(Me.TxtBounce)
        Me.PanelClere.Controls.Add(Me.RadBounce)
        Me.PanelClere.Controls.Add(Me.RadClere)
        Me.PanelClere.Controls.Add(Me.Label13)
        Me.PanelClere.Controls.Add(Me.TxtDate)
        Me.PanelClere.Controls.Add(Me.BtnClereEntry)
        Me.PanelClere.Controls.Add(Me.Label12)
        Me.PanelClere.Controls.Add(Me.TxtAcName2)
        Me.PanelClere.Controls.Add(Me.TxtAcCode2)
        Me.PanelClere.Controls.Add(Me.TxtManualNo)
        Me.PanelClere.Controls.Add(Me.Label6)
        Me.PanelClere.Controls.Add(Me.Label9)
        Me.PanelClere.Controls.Add(Me.TxtNarration)
        Me.PanelClere.Controls.Add(Me.Label5)
        Me.PanelClere.Controls.Add(Me.Label3)
        Me.PanelClere.Controls.Add(Me.TxtAmount1)
        Me.PanelClere.Controls.Add(Me.TxtAcName1)
        Me.PanelClere.Controls.Add(Me.TxtAcCode1)
        Me.PanelClere.Controls.Add(Me.LblVouType)
        Me.PanelClere.Controls.Add(Me.Label8)
        Me.PanelClere.Controls.Add(Me.DTPDate)
        Me.PanelClere.Controls.Add(Me.TxtVouNo)
        Me.PanelClere.Controls.Add(Me.Label10)
        Me.PanelClere.Controls.Add(Me.Label11)
        Me.PanelClere.Controls.Add(Me.Label2)
        Me.PanelClere.Location = New System.Drawing.Point(111, 91)
        Me.PanelClere.Name = "PanelClere"
        Me.PanelClere.Size = New System.Drawing.Size(618, 328)
        Me.PanelClere.TabIndex = 202
        '
        'LblBounce
        '
        Me.LblBounce.Location = New System.Drawing.Point(3, 270)
        Me.LblBounce.Name = "LblBounce"
        Me.LblBounce.Size = New System.Drawing.Size(109, 13)
        Me.LblBounce.TabIndex = 264
        Me.LblBounce.Text = "Bounce Charges"
        Me.LblBounce.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblBounce.Visible = False
        '
        'TxtBounce
        '
        Me.TxtBounce.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBounce.Location = New System.Drawing.Point(129, 268)
        Me.TxtBounce.MaxLength = 8
        Me.TxtBounce.Name = "TxtBounce"
        Me.TxtBounce.Size = New System.Drawing.Size(84, 20)
        Me.TxtBounce.TabIndex = 3
        Me.TxtBounce.TabStop = False
        Me.TxtBounce.Tag = ""
        Me.TxtBounce.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtBounce.Visible = False
        '
        'RadBounce
        '
        Me.RadBounce.AutoSize = True
        Me.RadBounce.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadBounce.Location = New System.Drawing.Point(314, 233)
        Me.RadBounce.Name = "RadBounce"
        Me.RadBounce.Size = New System.Drawing.Size(151, 20)
        Me.RadBounce.TabIndex = 2
        Me.RadBounce.Text = "Chaque is Bounce"
        Me.RadBounce.UseVisualStyleBackColor = True
        '
        'RadClere
        '
        Me.RadClere.AutoSize = True
        Me.RadClere.Checked = True
        Me.RadClere.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadClere.Location = New System.Drawing.Point(161, 233)
        Me.RadClere.Name = "RadClere"
        Me.RadClere.Size = New System.Drawing.Size(136, 20)
        Me.RadClere.TabIndex = 1
        Me.RadClere.TabStop = True
        Me.RadClere.Text = "Chaque is Clere"
        Me.RadClere.UseVisualStyleBackColor = True
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(3, 203)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(113, 13)
        Me.Label13.TabIndex = 260
        Me.Label13.Text = "Chaque Clere Date"
        Me.Label13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDate
        '
        Me.TxtDate.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDate.Location = New System.Drawing.Point(453, 62)
        Me.TxtDate.Name = "TxtDate"
        Me.TxtDate.ReadOnly = True
        Me.TxtDate.Size = New System.Drawing.Size(97, 20)
        Me.TxtDate.TabIndex = 259
        Me.TxtDate.TabStop = False
        '
        'BtnClereEntry
        '
        Me.BtnClereEntry.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnClereEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnClereEntry.Location = New System.Drawing.Point(443, 283)
        Me.BtnClereEntry.Name = "BtnClereEntry"
        Me.BtnClereEntry.Size = New System.Drawing.Size(116, 23)
        Me.BtnClereEntry.TabIndex = 4
        Me.BtnClereEntry.Text = "SAVE"
        Me.BtnClereEntry.UseVisualStyleBackColor = True
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(22, 170)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(90, 13)
        Me.Label12.TabIndex = 257
        Me.Label12.Text = "Account"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(182, 166)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(368, 20)
        Me.TxtAcName2.TabIndex = 256
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'TxtAcCode2
        '
        Me.TxtAcCode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode2.Location = New System.Drawing.Point(129, 166)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 255
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'TxtManualNo
        '
        Me.TxtManualNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtManualNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtManualNo.Location = New System.Drawing.Point(298, 62)
        Me.TxtManualNo.Name = "TxtManualNo"
        Me.TxtManualNo.ReadOnly = True
        Me.TxtManualNo.Size = New System.Drawing.Size(87, 20)
        Me.TxtManualNo.TabIndex = 240
        Me.TxtManualNo.TabStop = False
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(206, 64)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(75, 13)
        Me.Label6.TabIndex = 254
        Me.Label6.Text = "Ref. No"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(22, 142)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(90, 13)
        Me.Label9.TabIndex = 253
        Me.Label9.Text = "Narration"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtNarration
        '
        Me.TxtNarration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNarration.Location = New System.Drawing.Point(129, 140)
        Me.TxtNarration.Name = "TxtNarration"
        Me.TxtNarration.ReadOnly = True
        Me.TxtNarration.Size = New System.Drawing.Size(421, 20)
        Me.TxtNarration.TabIndex = 243
        Me.TxtNarration.TabStop = False
        Me.TxtNarration.Tag = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(22, 116)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(90, 13)
        Me.Label5.TabIndex = 252
        Me.Label5.Text = "Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(22, 92)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(90, 13)
        Me.Label3.TabIndex = 251
        Me.Label3.Text = "Account"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAmount1
        '
        Me.TxtAmount1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount1.Location = New System.Drawing.Point(129, 114)
        Me.TxtAmount1.MaxLength = 8
        Me.TxtAmount1.Name = "TxtAmount1"
        Me.TxtAmount1.ReadOnly = True
        Me.TxtAmount1.Size = New System.Drawing.Size(84, 20)
        Me.TxtAmount1.TabIndex = 242
        Me.TxtAmount1.TabStop = False
        Me.TxtAmount1.Tag = ""
        Me.TxtAmount1.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Location = New System.Drawing.Point(182, 88)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(368, 20)
        Me.TxtAcName1.TabIndex = 250
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'TxtAcCode1
        '
        Me.TxtAcCode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode1.Location = New System.Drawing.Point(129, 88)
        Me.TxtAcCode1.Name = "TxtAcCode1"
        Me.TxtAcCode1.ReadOnly = True
        Me.TxtAcCode1.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode1.TabIndex = 249
        Me.TxtAcCode1.TabStop = False
        Me.TxtAcCode1.Tag = ""
        '
        'LblVouType
        '
        Me.LblVouType.AutoSize = True
        Me.LblVouType.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblVouType.ForeColor = System.Drawing.Color.Red
        Me.LblVouType.Location = New System.Drawing.Point(282, 25)
        Me.LblVouType.Name = "LblVouType"
        Me.LblVouType.Size = New System.Drawing.Size(92, 20)
        Me.LblVouType.TabIndex = 248
        Me.LblVouType.Tag = "Heading"
        Me.LblVouType.Text = "PAYMENT"
        Me.LblVouType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(186, 30)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(90, 13)
        Me.Label8.TabIndex = 247
        Me.Label8.Text = "Voucher Type"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(129, 197)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(97, 20)
        Me.DTPDate.TabIndex = 0
        Me.DTPDate.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'TxtVouNo
        '
        Me.TxtVouNo.BackColor = System.Drawing.SystemColors.Control
        Me.TxtVouNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVouNo.Location = New System.Drawing.Point(129, 62)
        Me.TxtVouNo.Name = "TxtVouNo"
        Me.TxtVouNo.ReadOnly = True
        Me.TxtVouNo.Size = New System.Drawing.Size(71, 20)
        Me.TxtVouNo.TabIndex = 246
        Me.TxtVouNo.TabStop = False
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(357, 62)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(90, 13)
        Me.Label10.TabIndex = 245
        Me.Label10.Text = "Date"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(22, 64)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(90, 13)
        Me.Label11.TabIndex = 244
        Me.Label11.Text = "Voucher No"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(-4, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(621, 20)
        Me.Label2.TabIndex = 102
        Me.Label2.Text = "Clere Cheque Entry"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmRptBankReco
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(848, 544)
        Me.Controls.Add(Me.PanelClere)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.DTPDate2)
        Me.Controls.Add(Me.LblAnd)
        Me.Controls.Add(Me.DTPDate1)
        Me.Controls.Add(Me.LblDate)
        Me.Controls.Add(Me.TxtAcName)
        Me.Controls.Add(Me.BtnAc)
        Me.Controls.Add(Me.TxtAcCode)
        Me.Controls.Add(Me.LblAc)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptBankReco"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bank Reconciliation Statement"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelClere.ResumeLayout(False)
        Me.PanelClere.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAnd As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents TxtAcName As System.Windows.Forms.TextBox
    Friend WithEvents BtnAc As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode As System.Windows.Forms.TextBox
    Friend WithEvents LblAc As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents PanelClere As System.Windows.Forms.Panel
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtManualNo As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtNarration As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtAmount1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcCode1 As System.Windows.Forms.TextBox
    Friend WithEvents LblVouType As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtVouNo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnClereEntry As System.Windows.Forms.Button
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TxtDate As System.Windows.Forms.TextBox
    Friend WithEvents RadBounce As System.Windows.Forms.RadioButton
    Friend WithEvents RadClere As System.Windows.Forms.RadioButton
    Friend WithEvents LblBounce As System.Windows.Forms.Label
    Friend WithEvents TxtBounce As System.Windows.Forms.TextBox
End Class
