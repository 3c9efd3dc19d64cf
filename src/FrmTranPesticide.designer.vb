<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmTranPesticide
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.TxtAccountName = New System.Windows.Forms.TextBox
        Me.BtnAccount = New System.Windows.Forms.Button
        Me.TxtAcID = New System.Windows.Forms.TextBox
        Me.DTPDate = New System.Windows.Forms.DateTimePicker
        Me.TxtTNo = New System.Windows.Forms.TextBox
        Me.LblAc = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblTNo = New System.Windows.Forms.Label
        Me.CmbOrderNo = New System.Windows.Forms.ComboBox
        Me.LblOrderNo = New System.Windows.Forms.Label
        Me.CmbDCNo = New System.Windows.Forms.ComboBox
        Me.LblDCNo = New System.Windows.Forms.Label
        Me.CmbGodown = New System.Windows.Forms.ComboBox
        Me.LblGodown = New System.Windows.Forms.Label
        Me.PanelSaleAnalysis = New System.Windows.Forms.Panel
        Me.LblSRate = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.Label15 = New System.Windows.Forms.Label
        Me.LblPRate = New System.Windows.Forms.Label
        Me.LblProfitPer = New System.Windows.Forms.Label
        Me.Label16 = New System.Windows.Forms.Label
        Me.LblCrStock = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.TxtPurcRate = New System.Windows.Forms.TextBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.TxtSysBatchNo = New System.Windows.Forms.TextBox
        Me.LblSysBatchNo = New System.Windows.Forms.Label
        Me.TxtUNO = New System.Windows.Forms.TextBox
        Me.LblUno = New System.Windows.Forms.Label
        Me.TxtMRP = New System.Windows.Forms.TextBox
        Me.LblMRP = New System.Windows.Forms.Label
        Me.TxtExpDate = New System.Windows.Forms.MaskedTextBox
        Me.TxtAmount = New System.Windows.Forms.TextBox
        Me.LblExpDate = New System.Windows.Forms.Label
        Me.LblBatchNo = New System.Windows.Forms.Label
        Me.LblAmount = New System.Windows.Forms.Label
        Me.TxtModel = New System.Windows.Forms.TextBox
        Me.TxtItemSize = New System.Windows.Forms.TextBox
        Me.TxtColour = New System.Windows.Forms.TextBox
        Me.TxtPackingSize = New System.Windows.Forms.TextBox
        Me.TxtCompany = New System.Windows.Forms.TextBox
        Me.LblItemID = New System.Windows.Forms.Label
        Me.LblItemCode = New System.Windows.Forms.Label
        Me.LblBrandName = New System.Windows.Forms.Label
        Me.LblItemName = New System.Windows.Forms.Label
        Me.LblItemDesc = New System.Windows.Forms.Label
        Me.LblItemType = New System.Windows.Forms.Label
        Me.LblCompany = New System.Windows.Forms.Label
        Me.LblPackingSize = New System.Windows.Forms.Label
        Me.LblColour = New System.Windows.Forms.Label
        Me.LblItemSize = New System.Windows.Forms.Label
        Me.LblModelNo = New System.Windows.Forms.Label
        Me.TxtItemCode = New System.Windows.Forms.TextBox
        Me.TxtItemName = New System.Windows.Forms.TextBox
        Me.TxtBrandName = New System.Windows.Forms.TextBox
        Me.TxtITemID = New System.Windows.Forms.TextBox
        Me.TxtItemDesc = New System.Windows.Forms.TextBox
        Me.TxtItemType = New System.Windows.Forms.TextBox
        Me.LblQty = New System.Windows.Forms.Label
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.LblUnit = New System.Windows.Forms.Label
        Me.TxtUnit = New System.Windows.Forms.TextBox
        Me.LblRate = New System.Windows.Forms.Label
        Me.TxtRate = New System.Windows.Forms.TextBox
        Me.LblFreeQty = New System.Windows.Forms.Label
        Me.TxtFreeQty = New System.Windows.Forms.TextBox
        Me.LblDisPer = New System.Windows.Forms.Label
        Me.TxtDisPer = New System.Windows.Forms.TextBox
        Me.LblDiscount = New System.Windows.Forms.Label
        Me.TxtDiscount = New System.Windows.Forms.TextBox
        Me.LblVatPer = New System.Windows.Forms.Label
        Me.TxtVATPer = New System.Windows.Forms.TextBox
        Me.LblVAT = New System.Windows.Forms.Label
        Me.TxtVAT = New System.Windows.Forms.TextBox
        Me.LblExpPer = New System.Windows.Forms.Label
        Me.TxtExpPer = New System.Windows.Forms.TextBox
        Me.LblExp = New System.Windows.Forms.Label
        Me.TxtExp = New System.Windows.Forms.TextBox
        Me.LblTotal = New System.Windows.Forms.Label
        Me.TxtTotal = New System.Windows.Forms.TextBox
        Me.TxtBatchNo = New System.Windows.Forms.TextBox
        Me.lbl30 = New System.Windows.Forms.Label
        Me.txtMRK = New System.Windows.Forms.TextBox
        Me.lblPest = New System.Windows.Forms.Label
        Me.txtPest = New System.Windows.Forms.TextBox
        Me.txtcrop = New System.Windows.Forms.TextBox
        Me.lblcrop = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.BtnAdd = New System.Windows.Forms.Button
        Me.TxtRwNo = New System.Windows.Forms.TextBox
        Me.BtnTaxAdd = New System.Windows.Forms.Button
        Me.BtnDisAdd = New System.Windows.Forms.Button
        Me.DGVDis = New System.Windows.Forms.DataGridView
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label19 = New System.Windows.Forms.Label
        Me.Label21 = New System.Windows.Forms.Label
        Me.Label22 = New System.Windows.Forms.Label
        Me.Label23 = New System.Windows.Forms.Label
        Me.TxtTotalAmount = New System.Windows.Forms.TextBox
        Me.LblTotalAmount = New System.Windows.Forms.Label
        Me.DGVTax = New System.Windows.Forms.DataGridView
        Me.TxtNetAmount = New System.Windows.Forms.TextBox
        Me.Label25 = New System.Windows.Forms.Label
        Me.TxtRoundOf = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtGrossAmount = New System.Windows.Forms.TextBox
        Me.TxtTermsCondition = New System.Windows.Forms.TextBox
        Me.BtnSave1 = New System.Windows.Forms.Button
        Me.TxtAmtInText = New System.Windows.Forms.TextBox
        Me.LblTerms = New System.Windows.Forms.Label
        Me.PanelTaxes = New System.Windows.Forms.Panel
        Me.Label29 = New System.Windows.Forms.Label
        Me.txttaxAmt = New System.Windows.Forms.TextBox
        Me.BtnTaxClose = New System.Windows.Forms.Button
        Me.TxtRowNo = New System.Windows.Forms.TextBox
        Me.Label20 = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.CmbTax = New System.Windows.Forms.ComboBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.CmbOn = New System.Windows.Forms.ComboBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.TxtPer = New System.Windows.Forms.TextBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtAmt = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.CmbPM = New System.Windows.Forms.ComboBox
        Me.LblTransactionType = New System.Windows.Forms.Label
        Me.TxtUniqTNO = New System.Windows.Forms.TextBox
        Me.PanelStock = New System.Windows.Forms.Panel
        Me.DGVStock = New System.Windows.Forms.DataGridView
        Me.Label18 = New System.Windows.Forms.Label
        Me.PanelGross = New System.Windows.Forms.Panel
        Me.Label28 = New System.Windows.Forms.Label
        Me.ChkManualRoundOff = New System.Windows.Forms.CheckBox
        Me.TxtOrderDate = New System.Windows.Forms.MaskedTextBox
        Me.TxtDCDate = New System.Windows.Forms.MaskedTextBox
        Me.TxtCash = New System.Windows.Forms.TextBox
        Me.LblCash = New System.Windows.Forms.Label
        Me.DGVAc = New System.Windows.Forms.DataGridView
        Me.CmbSalesMan = New System.Windows.Forms.ComboBox
        Me.LblSalesMan = New System.Windows.Forms.Label
        Me.LnkAnotherDetails = New System.Windows.Forms.LinkLabel
        Me.PanelOtherDetail = New System.Windows.Forms.Panel
        Me.LblAddAreaTip = New System.Windows.Forms.Label
        Me.BtnReturn = New System.Windows.Forms.Button
        Me.Label26 = New System.Windows.Forms.Label
        Me.TxtDispatchBy = New System.Windows.Forms.TextBox
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.TxtDisDocNo = New System.Windows.Forms.TextBox
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.CmbArea = New System.Windows.Forms.ComboBox
        Me.TxtPartyAddress = New System.Windows.Forms.TextBox
        Me.Label24 = New System.Windows.Forms.Label
        Me.TxtRemark = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.LblAcBal = New System.Windows.Forms.Label
        Me.LblAddTip = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.Label27 = New System.Windows.Forms.Label
        Me.ChkBarcode = New System.Windows.Forms.CheckBox
        Me.CmbItemType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.TxtRefNo = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.LblQTip = New System.Windows.Forms.Label
        Me.TxtPartyName = New System.Windows.Forms.TextBox
        Me.TxtPartyCode = New System.Windows.Forms.TextBox
        Me.Label13 = New System.Windows.Forms.Label
        Me.ChkInclusiveGST = New System.Windows.Forms.CheckBox
        Me.LastBill = New System.Windows.Forms.Button
        Me.PanelLastBill = New System.Windows.Forms.Panel
        Me.dg1 = New System.Windows.Forms.DataGridView
        Me.Button1 = New System.Windows.Forms.Button
        Me.cmbPaytype = New System.Windows.Forms.ComboBox
        Me.lblPaytype = New System.Windows.Forms.Label
        Me.CmbCashBank = New System.Windows.Forms.ComboBox
        Me.LblCashBank = New System.Windows.Forms.Label
        Me.PanelSaleAnalysis.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVDis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelTaxes.SuspendLayout()
        Me.PanelStock.SuspendLayout()
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelGross.SuspendLayout()
        CType(Me.DGVAc, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelOtherDetail.SuspendLayout()
        Me.PanelLastBill.SuspendLayout()
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtAccountName
        '
        Me.TxtAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountName.Location = New System.Drawing.Point(207, 50)
        Me.TxtAccountName.Name = "TxtAccountName"
        Me.TxtAccountName.ReadOnly = True
        Me.TxtAccountName.Size = New System.Drawing.Size(248, 20)
        Me.TxtAccountName.TabIndex = 74
        Me.TxtAccountName.TabStop = False
        Me.TxtAccountName.Tag = ""
        '
        'BtnAccount
        '
        Me.BtnAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAccount.Location = New System.Drawing.Point(160, 50)
        Me.BtnAccount.Name = "BtnAccount"
        Me.BtnAccount.Size = New System.Drawing.Size(41, 20)
        Me.BtnAccount.TabIndex = 2
        Me.BtnAccount.Text = "---"
        Me.BtnAccount.UseVisualStyleBackColor = True
        '
        'TxtAcID
        '
        Me.TxtAcID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcID.Location = New System.Drawing.Point(84, 50)
        Me.TxtAcID.Name = "TxtAcID"
        Me.TxtAcID.ReadOnly = True
        Me.TxtAcID.Size = New System.Drawing.Size(70, 20)
        Me.TxtAcID.TabIndex = 73
        Me.TxtAcID.TabStop = False
        Me.TxtAcID.Tag = ""
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(414, 24)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate.TabIndex = 1
        Me.DTPDate.Value = New Date(2013, 5, 14, 0, 0, 0, 0)
        '
        'TxtTNo
        '
        Me.TxtTNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTNo.Location = New System.Drawing.Point(84, 26)
        Me.TxtTNo.Name = "TxtTNo"
        Me.TxtTNo.ReadOnly = True
        Me.TxtTNo.Size = New System.Drawing.Size(70, 20)
        Me.TxtTNo.TabIndex = 0
        Me.TxtTNo.TabStop = False
        Me.TxtTNo.Tag = ""
        '
        'LblAc
        '
        Me.LblAc.AutoSize = True
        Me.LblAc.Location = New System.Drawing.Point(11, 52)
        Me.LblAc.Name = "LblAc"
        Me.LblAc.Size = New System.Drawing.Size(47, 13)
        Me.LblAc.TabIndex = 71
        Me.LblAc.Text = "Account"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(378, 28)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(30, 13)
        Me.Label2.TabIndex = 69
        Me.Label2.Text = "Date"
        '
        'LblTNo
        '
        Me.LblTNo.AutoSize = True
        Me.LblTNo.Location = New System.Drawing.Point(11, 28)
        Me.LblTNo.Name = "LblTNo"
        Me.LblTNo.Size = New System.Drawing.Size(31, 13)
        Me.LblTNo.TabIndex = 67
        Me.LblTNo.Text = "T.No"
        '
        'CmbOrderNo
        '
        Me.CmbOrderNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOrderNo.FormattingEnabled = True
        Me.CmbOrderNo.Location = New System.Drawing.Point(601, 25)
        Me.CmbOrderNo.Name = "CmbOrderNo"
        Me.CmbOrderNo.Size = New System.Drawing.Size(183, 21)
        Me.CmbOrderNo.TabIndex = 5
        '
        'LblOrderNo
        '
        Me.LblOrderNo.AutoSize = True
        Me.LblOrderNo.Location = New System.Drawing.Point(535, 28)
        Me.LblOrderNo.Name = "LblOrderNo"
        Me.LblOrderNo.Size = New System.Drawing.Size(50, 13)
        Me.LblOrderNo.TabIndex = 108
        Me.LblOrderNo.Text = "Order No"
        '
        'CmbDCNo
        '
        Me.CmbDCNo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDCNo.FormattingEnabled = True
        Me.CmbDCNo.Location = New System.Drawing.Point(601, 49)
        Me.CmbDCNo.Name = "CmbDCNo"
        Me.CmbDCNo.Size = New System.Drawing.Size(183, 21)
        Me.CmbDCNo.TabIndex = 7
        '
        'LblDCNo
        '
        Me.LblDCNo.AutoSize = True
        Me.LblDCNo.Location = New System.Drawing.Point(535, 52)
        Me.LblDCNo.Name = "LblDCNo"
        Me.LblDCNo.Size = New System.Drawing.Size(48, 13)
        Me.LblDCNo.TabIndex = 110
        Me.LblDCNo.Text = "D. C. No"
        '
        'CmbGodown
        '
        Me.CmbGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGodown.FormattingEnabled = True
        Me.CmbGodown.Location = New System.Drawing.Point(601, 73)
        Me.CmbGodown.Name = "CmbGodown"
        Me.CmbGodown.Size = New System.Drawing.Size(126, 21)
        Me.CmbGodown.TabIndex = 9
        Me.CmbGodown.Tag = ""
        '
        'LblGodown
        '
        Me.LblGodown.AutoSize = True
        Me.LblGodown.Location = New System.Drawing.Point(535, 78)
        Me.LblGodown.Name = "LblGodown"
        Me.LblGodown.Size = New System.Drawing.Size(47, 13)
        Me.LblGodown.TabIndex = 148
        Me.LblGodown.Text = "Godown"
        Me.LblGodown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelSaleAnalysis
        '
        Me.PanelSaleAnalysis.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelSaleAnalysis.Controls.Add(Me.LblSRate)
        Me.PanelSaleAnalysis.Controls.Add(Me.Label14)
        Me.PanelSaleAnalysis.Controls.Add(Me.Label15)
        Me.PanelSaleAnalysis.Controls.Add(Me.LblPRate)
        Me.PanelSaleAnalysis.Controls.Add(Me.LblProfitPer)
        Me.PanelSaleAnalysis.Controls.Add(Me.Label16)
        Me.PanelSaleAnalysis.Controls.Add(Me.LblCrStock)
        Me.PanelSaleAnalysis.Controls.Add(Me.Label17)
        Me.PanelSaleAnalysis.Location = New System.Drawing.Point(790, 2)
        Me.PanelSaleAnalysis.Name = "PanelSaleAnalysis"
        Me.PanelSaleAnalysis.Size = New System.Drawing.Size(186, 94)
        Me.PanelSaleAnalysis.TabIndex = 155
        Me.PanelSaleAnalysis.Visible = False
        '
        'LblSRate
        '
        Me.LblSRate.AutoSize = True
        Me.LblSRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblSRate.Location = New System.Drawing.Point(117, 70)
        Me.LblSRate.Name = "LblSRate"
        Me.LblSRate.Size = New System.Drawing.Size(14, 13)
        Me.LblSRate.TabIndex = 39
        Me.LblSRate.Text = "0"
        Me.LblSRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label14.Location = New System.Drawing.Point(3, 70)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(54, 13)
        Me.Label14.TabIndex = 38
        Me.Label14.Text = "Sale Rate"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label15.Location = New System.Drawing.Point(3, 47)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(95, 13)
        Me.Label15.TabIndex = 0
        Me.Label15.Text = "On Purchase Rate"
        Me.Label15.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPRate
        '
        Me.LblPRate.AutoSize = True
        Me.LblPRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblPRate.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblPRate.Location = New System.Drawing.Point(117, 47)
        Me.LblPRate.Name = "LblPRate"
        Me.LblPRate.Size = New System.Drawing.Size(14, 13)
        Me.LblPRate.TabIndex = 36
        Me.LblPRate.Text = "0"
        Me.LblPRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblProfitPer
        '
        Me.LblProfitPer.AutoSize = True
        Me.LblProfitPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblProfitPer.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.LblProfitPer.Location = New System.Drawing.Point(117, 25)
        Me.LblProfitPer.Name = "LblProfitPer"
        Me.LblProfitPer.Size = New System.Drawing.Size(14, 13)
        Me.LblProfitPer.TabIndex = 34
        Me.LblProfitPer.Text = "0"
        Me.LblProfitPer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label16.Location = New System.Drawing.Point(3, 25)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(42, 13)
        Me.Label16.TabIndex = 33
        Me.Label16.Text = "Profit %"
        Me.Label16.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCrStock
        '
        Me.LblCrStock.AutoSize = True
        Me.LblCrStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrStock.ForeColor = System.Drawing.Color.Red
        Me.LblCrStock.Location = New System.Drawing.Point(117, 4)
        Me.LblCrStock.Name = "LblCrStock"
        Me.LblCrStock.Size = New System.Drawing.Size(14, 13)
        Me.LblCrStock.TabIndex = 32
        Me.LblCrStock.Text = "0"
        Me.LblCrStock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(3, 2)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 31
        Me.Label17.Text = "Current Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPurcRate
        '
        Me.TxtPurcRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPurcRate.Location = New System.Drawing.Point(550, -1)
        Me.TxtPurcRate.Name = "TxtPurcRate"
        Me.TxtPurcRate.ReadOnly = True
        Me.TxtPurcRate.Size = New System.Drawing.Size(45, 20)
        Me.TxtPurcRate.TabIndex = 154
        Me.TxtPurcRate.TabStop = False
        Me.TxtPurcRate.Tag = ""
        Me.TxtPurcRate.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 105)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(898, 72)
        Me.Panel1.TabIndex = 3
        Me.Panel1.TabStop = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 31
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 100.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtSysBatchNo, 30, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblSysBatchNo, 30, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtUNO, 29, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblUno, 29, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtMRP, 19, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblMRP, 19, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtExpDate, 15, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtAmount, 20, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblExpDate, 15, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblBatchNo, 14, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblAmount, 20, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtModel, 13, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemSize, 12, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtColour, 9, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPackingSize, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtCompany, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemID, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemCode, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblBrandName, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemName, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemDesc, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemType, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblCompany, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblPackingSize, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblColour, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemSize, 12, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblModelNo, 13, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemCode, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemName, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtBrandName, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtITemID, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemDesc, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemType, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblQty, 16, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtQty, 16, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblUnit, 17, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtUnit, 17, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblRate, 18, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtRate, 18, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblFreeQty, 21, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtFreeQty, 21, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblDisPer, 22, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtDisPer, 22, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblDiscount, 23, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtDiscount, 23, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblVatPer, 24, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtVATPer, 24, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblVAT, 25, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtVAT, 25, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblExpPer, 26, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtExpPer, 26, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblExp, 27, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtExp, 27, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblTotal, 28, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtTotal, 28, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtBatchNo, 14, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lbl30, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtMRK, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblPest, 10, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.txtPest, 10, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.txtcrop, 11, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.lblcrop, 11, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(2591, 49)
        Me.TableLayoutPanel2.TabIndex = 0
        Me.TableLayoutPanel2.TabStop = True
        '
        'TxtSysBatchNo
        '
        Me.TxtSysBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSysBatchNo.Location = New System.Drawing.Point(2711, 26)
        Me.TxtSysBatchNo.Name = "TxtSysBatchNo"
        Me.TxtSysBatchNo.ReadOnly = True
        Me.TxtSysBatchNo.Size = New System.Drawing.Size(70, 20)
        Me.TxtSysBatchNo.TabIndex = 85
        Me.TxtSysBatchNo.TabStop = False
        Me.TxtSysBatchNo.Tag = ""
        Me.TxtSysBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblSysBatchNo
        '
        Me.LblSysBatchNo.Location = New System.Drawing.Point(2711, 0)
        Me.LblSysBatchNo.Name = "LblSysBatchNo"
        Me.LblSysBatchNo.Size = New System.Drawing.Size(70, 20)
        Me.LblSysBatchNo.TabIndex = 85
        Me.LblSysBatchNo.Text = "SysBatchNo"
        Me.LblSysBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUNO
        '
        Me.TxtUNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUNO.Location = New System.Drawing.Point(2655, 26)
        Me.TxtUNO.Name = "TxtUNO"
        Me.TxtUNO.ReadOnly = True
        Me.TxtUNO.Size = New System.Drawing.Size(50, 20)
        Me.TxtUNO.TabIndex = 84
        Me.TxtUNO.TabStop = False
        Me.TxtUNO.Tag = ""
        Me.TxtUNO.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblUno
        '
        Me.LblUno.Location = New System.Drawing.Point(2655, 0)
        Me.LblUno.Name = "LblUno"
        Me.LblUno.Size = New System.Drawing.Size(50, 20)
        Me.LblUno.TabIndex = 84
        Me.LblUno.Text = "UNO"
        Me.LblUno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtMRP
        '
        Me.TxtMRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMRP.Location = New System.Drawing.Point(1985, 26)
        Me.TxtMRP.MaxLength = 10
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.Size = New System.Drawing.Size(70, 20)
        Me.TxtMRP.TabIndex = 17
        Me.TxtMRP.Tag = ""
        Me.TxtMRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblMRP
        '
        Me.LblMRP.Location = New System.Drawing.Point(1985, 0)
        Me.LblMRP.Name = "LblMRP"
        Me.LblMRP.Size = New System.Drawing.Size(70, 20)
        Me.LblMRP.TabIndex = 109
        Me.LblMRP.Text = "MRP"
        Me.LblMRP.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtExpDate
        '
        Me.TxtExpDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpDate.Location = New System.Drawing.Point(1671, 26)
        Me.TxtExpDate.Mask = "00/00/0000"
        Me.TxtExpDate.Name = "TxtExpDate"
        Me.TxtExpDate.Size = New System.Drawing.Size(100, 20)
        Me.TxtExpDate.TabIndex = 13
        Me.TxtExpDate.ValidatingType = GetType(Date)
        '
        'TxtAmount
        '
        Me.TxtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount.Location = New System.Drawing.Point(2061, 26)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.ReadOnly = True
        Me.TxtAmount.Size = New System.Drawing.Size(70, 20)
        Me.TxtAmount.TabIndex = 84
        Me.TxtAmount.TabStop = False
        Me.TxtAmount.Tag = ""
        '
        'LblExpDate
        '
        Me.LblExpDate.Location = New System.Drawing.Point(1671, 0)
        Me.LblExpDate.Name = "LblExpDate"
        Me.LblExpDate.Size = New System.Drawing.Size(94, 20)
        Me.LblExpDate.TabIndex = 109
        Me.LblExpDate.Text = "Exp. Date"
        Me.LblExpDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBatchNo
        '
        Me.LblBatchNo.Location = New System.Drawing.Point(1565, 0)
        Me.LblBatchNo.Name = "LblBatchNo"
        Me.LblBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.LblBatchNo.TabIndex = 107
        Me.LblBatchNo.Text = "Batch No"
        Me.LblBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblAmount
        '
        Me.LblAmount.Location = New System.Drawing.Point(2061, 0)
        Me.LblAmount.Name = "LblAmount"
        Me.LblAmount.Size = New System.Drawing.Size(70, 20)
        Me.LblAmount.TabIndex = 84
        Me.LblAmount.Text = "Amount"
        Me.LblAmount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtModel
        '
        Me.TxtModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtModel.Location = New System.Drawing.Point(1459, 26)
        Me.TxtModel.Name = "TxtModel"
        Me.TxtModel.ReadOnly = True
        Me.TxtModel.Size = New System.Drawing.Size(100, 20)
        Me.TxtModel.TabIndex = 11
        Me.TxtModel.TabStop = False
        Me.TxtModel.Tag = ""
        '
        'TxtItemSize
        '
        Me.TxtItemSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemSize.Location = New System.Drawing.Point(1353, 26)
        Me.TxtItemSize.Name = "TxtItemSize"
        Me.TxtItemSize.Size = New System.Drawing.Size(100, 20)
        Me.TxtItemSize.TabIndex = 10
        Me.TxtItemSize.TabStop = False
        Me.TxtItemSize.Tag = ""
        '
        'TxtColour
        '
        Me.TxtColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtColour.Location = New System.Drawing.Point(1047, 26)
        Me.TxtColour.Name = "TxtColour"
        Me.TxtColour.ReadOnly = True
        Me.TxtColour.Size = New System.Drawing.Size(100, 20)
        Me.TxtColour.TabIndex = 9
        Me.TxtColour.TabStop = False
        Me.TxtColour.Tag = ""
        '
        'TxtPackingSize
        '
        Me.TxtPackingSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPackingSize.Location = New System.Drawing.Point(941, 26)
        Me.TxtPackingSize.Name = "TxtPackingSize"
        Me.TxtPackingSize.ReadOnly = True
        Me.TxtPackingSize.Size = New System.Drawing.Size(100, 20)
        Me.TxtPackingSize.TabIndex = 8
        Me.TxtPackingSize.TabStop = False
        Me.TxtPackingSize.Tag = ""
        '
        'TxtCompany
        '
        Me.TxtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCompany.Location = New System.Drawing.Point(835, 26)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.ReadOnly = True
        Me.TxtCompany.Size = New System.Drawing.Size(100, 20)
        Me.TxtCompany.TabIndex = 7
        Me.TxtCompany.TabStop = False
        Me.TxtCompany.Tag = ""
        '
        'LblItemID
        '
        Me.LblItemID.Location = New System.Drawing.Point(3, 0)
        Me.LblItemID.Name = "LblItemID"
        Me.LblItemID.Size = New System.Drawing.Size(70, 20)
        Me.LblItemID.TabIndex = 25
        Me.LblItemID.Text = "Item ID"
        Me.LblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemCode
        '
        Me.LblItemCode.Location = New System.Drawing.Point(79, 0)
        Me.LblItemCode.Name = "LblItemCode"
        Me.LblItemCode.Size = New System.Drawing.Size(70, 20)
        Me.LblItemCode.TabIndex = 26
        Me.LblItemCode.Text = "Item Code"
        Me.LblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBrandName
        '
        Me.LblBrandName.Location = New System.Drawing.Point(155, 0)
        Me.LblBrandName.Name = "LblBrandName"
        Me.LblBrandName.Size = New System.Drawing.Size(150, 20)
        Me.LblBrandName.TabIndex = 27
        Me.LblBrandName.Text = "Brand Name"
        Me.LblBrandName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemName
        '
        Me.LblItemName.Location = New System.Drawing.Point(311, 0)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(150, 20)
        Me.LblItemName.TabIndex = 28
        Me.LblItemName.Text = "Item Name"
        Me.LblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemDesc
        '
        Me.LblItemDesc.Location = New System.Drawing.Point(467, 0)
        Me.LblItemDesc.Name = "LblItemDesc"
        Me.LblItemDesc.Size = New System.Drawing.Size(150, 20)
        Me.LblItemDesc.TabIndex = 29
        Me.LblItemDesc.Text = "Item Description"
        Me.LblItemDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemType
        '
        Me.LblItemType.Location = New System.Drawing.Point(623, 0)
        Me.LblItemType.Name = "LblItemType"
        Me.LblItemType.Size = New System.Drawing.Size(100, 20)
        Me.LblItemType.TabIndex = 30
        Me.LblItemType.Text = "Item Type"
        Me.LblItemType.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblCompany
        '
        Me.LblCompany.Location = New System.Drawing.Point(835, 0)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(100, 20)
        Me.LblCompany.TabIndex = 31
        Me.LblCompany.Text = "Company"
        Me.LblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPackingSize
        '
        Me.LblPackingSize.Location = New System.Drawing.Point(941, 0)
        Me.LblPackingSize.Name = "LblPackingSize"
        Me.LblPackingSize.Size = New System.Drawing.Size(100, 20)
        Me.LblPackingSize.TabIndex = 0
        Me.LblPackingSize.Text = "Packing Size"
        Me.LblPackingSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColour
        '
        Me.LblColour.Location = New System.Drawing.Point(1047, 0)
        Me.LblColour.Name = "LblColour"
        Me.LblColour.Size = New System.Drawing.Size(100, 20)
        Me.LblColour.TabIndex = 33
        Me.LblColour.Text = "Colour"
        Me.LblColour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemSize
        '
        Me.LblItemSize.Location = New System.Drawing.Point(1353, 0)
        Me.LblItemSize.Name = "LblItemSize"
        Me.LblItemSize.Size = New System.Drawing.Size(100, 20)
        Me.LblItemSize.TabIndex = 34
        Me.LblItemSize.Text = "Item Size"
        Me.LblItemSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblModelNo
        '
        Me.LblModelNo.Location = New System.Drawing.Point(1459, 0)
        Me.LblModelNo.Name = "LblModelNo"
        Me.LblModelNo.Size = New System.Drawing.Size(100, 20)
        Me.LblModelNo.TabIndex = 35
        Me.LblModelNo.Text = "Model No"
        Me.LblModelNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.Location = New System.Drawing.Point(79, 26)
        Me.TxtItemCode.Name = "TxtItemCode"
        Me.TxtItemCode.ReadOnly = True
        Me.TxtItemCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtItemCode.TabIndex = 1
        Me.TxtItemCode.TabStop = False
        Me.TxtItemCode.Tag = ""
        '
        'TxtItemName
        '
        Me.TxtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName.Location = New System.Drawing.Point(311, 26)
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.ReadOnly = True
        Me.TxtItemName.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemName.TabIndex = 3
        Me.TxtItemName.TabStop = False
        Me.TxtItemName.Tag = "ID"
        '
        'TxtBrandName
        '
        Me.TxtBrandName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBrandName.Location = New System.Drawing.Point(155, 26)
        Me.TxtBrandName.Name = "TxtBrandName"
        Me.TxtBrandName.ReadOnly = True
        Me.TxtBrandName.Size = New System.Drawing.Size(150, 20)
        Me.TxtBrandName.TabIndex = 2
        Me.TxtBrandName.TabStop = False
        Me.TxtBrandName.Tag = ""
        '
        'TxtITemID
        '
        Me.TxtITemID.BackColor = System.Drawing.Color.White
        Me.TxtITemID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtITemID.Location = New System.Drawing.Point(3, 26)
        Me.TxtITemID.Name = "TxtITemID"
        Me.TxtITemID.ReadOnly = True
        Me.TxtITemID.Size = New System.Drawing.Size(70, 20)
        Me.TxtITemID.TabIndex = 0
        Me.TxtITemID.Tag = ""
        '
        'TxtItemDesc
        '
        Me.TxtItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDesc.Location = New System.Drawing.Point(467, 26)
        Me.TxtItemDesc.Name = "TxtItemDesc"
        Me.TxtItemDesc.ReadOnly = True
        Me.TxtItemDesc.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemDesc.TabIndex = 4
        Me.TxtItemDesc.TabStop = False
        Me.TxtItemDesc.Tag = ""
        '
        'TxtItemType
        '
        Me.TxtItemType.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemType.Location = New System.Drawing.Point(623, 26)
        Me.TxtItemType.Name = "TxtItemType"
        Me.TxtItemType.ReadOnly = True
        Me.TxtItemType.Size = New System.Drawing.Size(100, 20)
        Me.TxtItemType.TabIndex = 5
        Me.TxtItemType.TabStop = False
        Me.TxtItemType.Tag = ""
        '
        'LblQty
        '
        Me.LblQty.Location = New System.Drawing.Point(1777, 0)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(50, 20)
        Me.LblQty.TabIndex = 36
        Me.LblQty.Text = "Qty"
        Me.LblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Location = New System.Drawing.Point(1777, 26)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(50, 20)
        Me.TxtQty.TabIndex = 14
        Me.TxtQty.Tag = ""
        Me.TxtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblUnit
        '
        Me.LblUnit.Location = New System.Drawing.Point(1833, 0)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(70, 20)
        Me.LblUnit.TabIndex = 37
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUnit
        '
        Me.TxtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnit.Location = New System.Drawing.Point(1833, 26)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.ReadOnly = True
        Me.TxtUnit.Size = New System.Drawing.Size(70, 20)
        Me.TxtUnit.TabIndex = 15
        Me.TxtUnit.TabStop = False
        Me.TxtUnit.Tag = ""
        '
        'LblRate
        '
        Me.LblRate.Location = New System.Drawing.Point(1909, 0)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(70, 20)
        Me.LblRate.TabIndex = 38
        Me.LblRate.Text = "Rate"
        Me.LblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(1909, 26)
        Me.TxtRate.MaxLength = 10
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(70, 20)
        Me.TxtRate.TabIndex = 16
        Me.TxtRate.Tag = ""
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblFreeQty
        '
        Me.LblFreeQty.Location = New System.Drawing.Point(2137, 0)
        Me.LblFreeQty.Name = "LblFreeQty"
        Me.LblFreeQty.Size = New System.Drawing.Size(50, 20)
        Me.LblFreeQty.TabIndex = 39
        Me.LblFreeQty.Text = "Free Qty"
        Me.LblFreeQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtFreeQty
        '
        Me.TxtFreeQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFreeQty.Location = New System.Drawing.Point(2137, 26)
        Me.TxtFreeQty.Name = "TxtFreeQty"
        Me.TxtFreeQty.Size = New System.Drawing.Size(50, 20)
        Me.TxtFreeQty.TabIndex = 19
        Me.TxtFreeQty.Tag = ""
        Me.TxtFreeQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDisPer
        '
        Me.LblDisPer.Location = New System.Drawing.Point(2193, 0)
        Me.LblDisPer.Name = "LblDisPer"
        Me.LblDisPer.Size = New System.Drawing.Size(70, 20)
        Me.LblDisPer.TabIndex = 40
        Me.LblDisPer.Text = "Dis %"
        Me.LblDisPer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtDisPer
        '
        Me.TxtDisPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDisPer.Location = New System.Drawing.Point(2193, 26)
        Me.TxtDisPer.Name = "TxtDisPer"
        Me.TxtDisPer.Size = New System.Drawing.Size(70, 20)
        Me.TxtDisPer.TabIndex = 20
        Me.TxtDisPer.Tag = ""
        Me.TxtDisPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDiscount
        '
        Me.LblDiscount.Location = New System.Drawing.Point(2269, 0)
        Me.LblDiscount.Name = "LblDiscount"
        Me.LblDiscount.Size = New System.Drawing.Size(50, 20)
        Me.LblDiscount.TabIndex = 41
        Me.LblDiscount.Text = "Discount"
        Me.LblDiscount.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtDiscount
        '
        Me.TxtDiscount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscount.Location = New System.Drawing.Point(2269, 26)
        Me.TxtDiscount.Name = "TxtDiscount"
        Me.TxtDiscount.Size = New System.Drawing.Size(50, 20)
        Me.TxtDiscount.TabIndex = 21
        Me.TxtDiscount.Tag = ""
        Me.TxtDiscount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblVatPer
        '
        Me.LblVatPer.Location = New System.Drawing.Point(2325, 0)
        Me.LblVatPer.Name = "LblVatPer"
        Me.LblVatPer.Size = New System.Drawing.Size(50, 20)
        Me.LblVatPer.TabIndex = 42
        Me.LblVatPer.Text = "VAT %"
        Me.LblVatPer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtVATPer
        '
        Me.TxtVATPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVATPer.Location = New System.Drawing.Point(2325, 26)
        Me.TxtVATPer.Name = "TxtVATPer"
        Me.TxtVATPer.Size = New System.Drawing.Size(50, 20)
        Me.TxtVATPer.TabIndex = 22
        Me.TxtVATPer.Tag = ""
        Me.TxtVATPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblVAT
        '
        Me.LblVAT.Location = New System.Drawing.Point(2381, 0)
        Me.LblVAT.Name = "LblVAT"
        Me.LblVAT.Size = New System.Drawing.Size(50, 20)
        Me.LblVAT.TabIndex = 43
        Me.LblVAT.Text = "VAT"
        Me.LblVAT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtVAT
        '
        Me.TxtVAT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVAT.Location = New System.Drawing.Point(2381, 26)
        Me.TxtVAT.Name = "TxtVAT"
        Me.TxtVAT.Size = New System.Drawing.Size(50, 20)
        Me.TxtVAT.TabIndex = 23
        Me.TxtVAT.Tag = ""
        Me.TxtVAT.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblExpPer
        '
        Me.LblExpPer.Location = New System.Drawing.Point(2437, 0)
        Me.LblExpPer.Name = "LblExpPer"
        Me.LblExpPer.Size = New System.Drawing.Size(50, 20)
        Me.LblExpPer.TabIndex = 44
        Me.LblExpPer.Text = "Exp %"
        Me.LblExpPer.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtExpPer
        '
        Me.TxtExpPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpPer.Location = New System.Drawing.Point(2437, 26)
        Me.TxtExpPer.Name = "TxtExpPer"
        Me.TxtExpPer.Size = New System.Drawing.Size(50, 20)
        Me.TxtExpPer.TabIndex = 24
        Me.TxtExpPer.Tag = ""
        Me.TxtExpPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblExp
        '
        Me.LblExp.Location = New System.Drawing.Point(2493, 0)
        Me.LblExp.Name = "LblExp"
        Me.LblExp.Size = New System.Drawing.Size(50, 20)
        Me.LblExp.TabIndex = 45
        Me.LblExp.Text = "Exp."
        Me.LblExp.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtExp
        '
        Me.TxtExp.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExp.Location = New System.Drawing.Point(2493, 26)
        Me.TxtExp.Name = "TxtExp"
        Me.TxtExp.Size = New System.Drawing.Size(50, 20)
        Me.TxtExp.TabIndex = 25
        Me.TxtExp.Tag = ""
        Me.TxtExp.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTotal
        '
        Me.LblTotal.Location = New System.Drawing.Point(2549, 0)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(100, 20)
        Me.LblTotal.TabIndex = 46
        Me.LblTotal.Text = "Total"
        Me.LblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtTotal
        '
        Me.TxtTotal.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotal.Location = New System.Drawing.Point(2549, 26)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotal.TabIndex = 26
        Me.TxtTotal.Tag = ""
        Me.TxtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBatchNo.Location = New System.Drawing.Point(1565, 26)
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtBatchNo.TabIndex = 12
        Me.TxtBatchNo.Tag = ""
        Me.TxtBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lbl30
        '
        Me.lbl30.Location = New System.Drawing.Point(729, 0)
        Me.lbl30.Name = "lbl30"
        Me.lbl30.Size = New System.Drawing.Size(100, 20)
        Me.lbl30.TabIndex = 110
        Me.lbl30.Text = "MRK BY"
        Me.lbl30.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtMRK
        '
        Me.txtMRK.BackColor = System.Drawing.SystemColors.Control
        Me.txtMRK.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtMRK.Location = New System.Drawing.Point(729, 26)
        Me.txtMRK.Name = "txtMRK"
        Me.txtMRK.ReadOnly = True
        Me.txtMRK.Size = New System.Drawing.Size(100, 20)
        Me.txtMRK.TabIndex = 6
        '
        'lblPest
        '
        Me.lblPest.Location = New System.Drawing.Point(1153, 0)
        Me.lblPest.Name = "lblPest"
        Me.lblPest.Size = New System.Drawing.Size(94, 23)
        Me.lblPest.TabIndex = 112
        Me.lblPest.Text = "Pest"
        Me.lblPest.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txtPest
        '
        Me.txtPest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtPest.Location = New System.Drawing.Point(1153, 26)
        Me.txtPest.Name = "txtPest"
        Me.txtPest.Size = New System.Drawing.Size(94, 20)
        Me.txtPest.TabIndex = 113
        '
        'txtcrop
        '
        Me.txtcrop.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtcrop.Location = New System.Drawing.Point(1253, 26)
        Me.txtcrop.Name = "txtcrop"
        Me.txtcrop.Size = New System.Drawing.Size(94, 20)
        Me.txtcrop.TabIndex = 114
        '
        'lblcrop
        '
        Me.lblcrop.Location = New System.Drawing.Point(1253, 0)
        Me.lblcrop.Name = "lblcrop"
        Me.lblcrop.Size = New System.Drawing.Size(94, 23)
        Me.lblcrop.TabIndex = 115
        Me.lblcrop.Text = "Crop"
        Me.lblcrop.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(12, 183)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(964, 150)
        Me.DGV1.TabIndex = 158
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Location = New System.Drawing.Point(915, 105)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(61, 72)
        Me.BtnAdd.TabIndex = 12
        Me.BtnAdd.Text = "ADD"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtRwNo
        '
        Me.TxtRwNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRwNo.Location = New System.Drawing.Point(601, -1)
        Me.TxtRwNo.Name = "TxtRwNo"
        Me.TxtRwNo.ReadOnly = True
        Me.TxtRwNo.Size = New System.Drawing.Size(49, 20)
        Me.TxtRwNo.TabIndex = 159
        Me.TxtRwNo.TabStop = False
        Me.TxtRwNo.Tag = ""
        Me.TxtRwNo.Visible = False
        '
        'BtnTaxAdd
        '
        Me.BtnTaxAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnTaxAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTaxAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTaxAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnTaxAdd.Location = New System.Drawing.Point(10, 128)
        Me.BtnTaxAdd.Name = "BtnTaxAdd"
        Me.BtnTaxAdd.Size = New System.Drawing.Size(36, 20)
        Me.BtnTaxAdd.TabIndex = 1
        Me.BtnTaxAdd.Text = "ADD"
        Me.BtnTaxAdd.UseVisualStyleBackColor = False
        '
        'BtnDisAdd
        '
        Me.BtnDisAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDisAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDisAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDisAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnDisAdd.Location = New System.Drawing.Point(10, 24)
        Me.BtnDisAdd.Name = "BtnDisAdd"
        Me.BtnDisAdd.Size = New System.Drawing.Size(36, 20)
        Me.BtnDisAdd.TabIndex = 0
        Me.BtnDisAdd.Text = "ADD"
        Me.BtnDisAdd.UseVisualStyleBackColor = False
        '
        'DGVDis
        '
        Me.DGVDis.AllowUserToAddRows = False
        Me.DGVDis.AllowUserToDeleteRows = False
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVDis.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle5
        Me.DGVDis.BackgroundColor = System.Drawing.Color.White
        Me.DGVDis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDis.ColumnHeadersVisible = False
        Me.DGVDis.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVDis.Location = New System.Drawing.Point(52, 48)
        Me.DGVDis.MultiSelect = False
        Me.DGVDis.Name = "DGVDis"
        Me.DGVDis.ReadOnly = True
        Me.DGVDis.RowHeadersVisible = False
        Me.DGVDis.Size = New System.Drawing.Size(396, 48)
        Me.DGVDis.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(52, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(111, 20)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "Particular"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(166, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(43, 20)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "On"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(313, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 20)
        Me.Label21.TabIndex = 182
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(349, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 20)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "Amount"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(215, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 20)
        Me.Label23.TabIndex = 184
        Me.Label23.Text = "+ / -"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalAmount.Location = New System.Drawing.Point(327, 0)
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.ReadOnly = True
        Me.TxtTotalAmount.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalAmount.TabIndex = 178
        Me.TxtTotalAmount.TabStop = False
        Me.TxtTotalAmount.Tag = ""
        Me.TxtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTotalAmount
        '
        Me.LblTotalAmount.AutoSize = True
        Me.LblTotalAmount.Location = New System.Drawing.Point(251, 2)
        Me.LblTotalAmount.Name = "LblTotalAmount"
        Me.LblTotalAmount.Size = New System.Drawing.Size(70, 13)
        Me.LblTotalAmount.TabIndex = 179
        Me.LblTotalAmount.Text = "Total Amount"
        Me.LblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGVTax
        '
        Me.DGVTax.AllowUserToAddRows = False
        Me.DGVTax.AllowUserToDeleteRows = False
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVTax.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle6
        Me.DGVTax.BackgroundColor = System.Drawing.Color.White
        Me.DGVTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTax.ColumnHeadersVisible = False
        Me.DGVTax.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVTax.Location = New System.Drawing.Point(52, 128)
        Me.DGVTax.MultiSelect = False
        Me.DGVTax.Name = "DGVTax"
        Me.DGVTax.ReadOnly = True
        Me.DGVTax.RowHeadersVisible = False
        Me.DGVTax.Size = New System.Drawing.Size(396, 50)
        Me.DGVTax.TabIndex = 14
        '
        'TxtNetAmount
        '
        Me.TxtNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNetAmount.Location = New System.Drawing.Point(328, 102)
        Me.TxtNetAmount.Name = "TxtNetAmount"
        Me.TxtNetAmount.ReadOnly = True
        Me.TxtNetAmount.Size = New System.Drawing.Size(100, 20)
        Me.TxtNetAmount.TabIndex = 175
        Me.TxtNetAmount.TabStop = False
        Me.TxtNetAmount.Tag = ""
        Me.TxtNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(259, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 176
        Me.Label25.Text = "Net Amount"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtRoundOf
        '
        Me.TxtRoundOf.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRoundOf.Location = New System.Drawing.Point(325, 184)
        Me.TxtRoundOf.Name = "TxtRoundOf"
        Me.TxtRoundOf.Size = New System.Drawing.Size(100, 20)
        Me.TxtRoundOf.TabIndex = 173
        Me.TxtRoundOf.TabStop = False
        Me.TxtRoundOf.Tag = ""
        Me.TxtRoundOf.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(259, 186)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(56, 13)
        Me.Label12.TabIndex = 174
        Me.Label12.Text = "Round Off"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(246, 209)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(73, 13)
        Me.Label5.TabIndex = 172
        Me.Label5.Text = "Gross Amount"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtGrossAmount
        '
        Me.TxtGrossAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtGrossAmount.Location = New System.Drawing.Point(325, 207)
        Me.TxtGrossAmount.Name = "TxtGrossAmount"
        Me.TxtGrossAmount.ReadOnly = True
        Me.TxtGrossAmount.Size = New System.Drawing.Size(100, 20)
        Me.TxtGrossAmount.TabIndex = 171
        Me.TxtGrossAmount.TabStop = False
        Me.TxtGrossAmount.Tag = ""
        Me.TxtGrossAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtTermsCondition
        '
        Me.TxtTermsCondition.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTermsCondition.Location = New System.Drawing.Point(128, 351)
        Me.TxtTermsCondition.Multiline = True
        Me.TxtTermsCondition.Name = "TxtTermsCondition"
        Me.TxtTermsCondition.Size = New System.Drawing.Size(382, 53)
        Me.TxtTermsCondition.TabIndex = 14
        Me.TxtTermsCondition.Tag = ""
        Me.TxtTermsCondition.Visible = False
        '
        'BtnSave1
        '
        Me.BtnSave1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave1.Location = New System.Drawing.Point(393, 511)
        Me.BtnSave1.Name = "BtnSave1"
        Me.BtnSave1.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave1.TabIndex = 17
        Me.BtnSave1.Text = "SAVE"
        Me.BtnSave1.UseVisualStyleBackColor = True
        '
        'TxtAmtInText
        '
        Me.TxtAmtInText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmtInText.Location = New System.Drawing.Point(328, 456)
        Me.TxtAmtInText.Name = "TxtAmtInText"
        Me.TxtAmtInText.ReadOnly = True
        Me.TxtAmtInText.Size = New System.Drawing.Size(176, 20)
        Me.TxtAmtInText.TabIndex = 189
        Me.TxtAmtInText.TabStop = False
        Me.TxtAmtInText.Tag = ""
        Me.TxtAmtInText.Visible = False
        '
        'LblTerms
        '
        Me.LblTerms.AutoSize = True
        Me.LblTerms.Location = New System.Drawing.Point(11, 354)
        Me.LblTerms.Name = "LblTerms"
        Me.LblTerms.Size = New System.Drawing.Size(97, 13)
        Me.LblTerms.TabIndex = 190
        Me.LblTerms.Text = "Terms && Conditions"
        Me.LblTerms.Visible = False
        '
        'PanelTaxes
        '
        Me.PanelTaxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTaxes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTaxes.Controls.Add(Me.Label29)
        Me.PanelTaxes.Controls.Add(Me.txttaxAmt)
        Me.PanelTaxes.Controls.Add(Me.BtnTaxClose)
        Me.PanelTaxes.Controls.Add(Me.TxtRowNo)
        Me.PanelTaxes.Controls.Add(Me.Label20)
        Me.PanelTaxes.Controls.Add(Me.Label6)
        Me.PanelTaxes.Controls.Add(Me.CmbTax)
        Me.PanelTaxes.Controls.Add(Me.Label7)
        Me.PanelTaxes.Controls.Add(Me.CmbOn)
        Me.PanelTaxes.Controls.Add(Me.Label8)
        Me.PanelTaxes.Controls.Add(Me.TxtPer)
        Me.PanelTaxes.Controls.Add(Me.Label9)
        Me.PanelTaxes.Controls.Add(Me.TxtAmt)
        Me.PanelTaxes.Controls.Add(Me.Label10)
        Me.PanelTaxes.Controls.Add(Me.CmbPM)
        Me.PanelTaxes.Location = New System.Drawing.Point(12, 339)
        Me.PanelTaxes.Name = "PanelTaxes"
        Me.PanelTaxes.Size = New System.Drawing.Size(510, 87)
        Me.PanelTaxes.TabIndex = 13
        Me.PanelTaxes.Visible = False
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(298, 29)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(45, 13)
        Me.Label29.TabIndex = 79
        Me.Label29.Text = "Taxable"
        Me.Label29.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'txttaxAmt
        '
        Me.txttaxAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txttaxAmt.Location = New System.Drawing.Point(279, 47)
        Me.txttaxAmt.Name = "txttaxAmt"
        Me.txttaxAmt.Size = New System.Drawing.Size(75, 20)
        Me.txttaxAmt.TabIndex = 3
        Me.txttaxAmt.Tag = ""
        Me.txttaxAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'BtnTaxClose
        '
        Me.BtnTaxClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BtnTaxClose.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTaxClose.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTaxClose.ForeColor = System.Drawing.Color.Black
        Me.BtnTaxClose.Location = New System.Drawing.Point(473, -1)
        Me.BtnTaxClose.Name = "BtnTaxClose"
        Me.BtnTaxClose.Size = New System.Drawing.Size(36, 20)
        Me.BtnTaxClose.TabIndex = 63
        Me.BtnTaxClose.Text = "X"
        Me.BtnTaxClose.UseVisualStyleBackColor = False
        '
        'TxtRowNo
        '
        Me.TxtRowNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRowNo.Location = New System.Drawing.Point(6, 1)
        Me.TxtRowNo.Name = "TxtRowNo"
        Me.TxtRowNo.Size = New System.Drawing.Size(63, 20)
        Me.TxtRowNo.TabIndex = 62
        Me.TxtRowNo.Tag = ""
        Me.TxtRowNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRowNo.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(-4, -1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(513, 20)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Add Taxces / Discounts / Wages ect...."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(1, 30)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Particular"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTax
        '
        Me.CmbTax.FormattingEnabled = True
        Me.CmbTax.Location = New System.Drawing.Point(6, 46)
        Me.CmbTax.Name = "CmbTax"
        Me.CmbTax.Size = New System.Drawing.Size(124, 21)
        Me.CmbTax.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(135, 30)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "On"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbOn
        '
        Me.CmbOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOn.FormattingEnabled = True
        Me.CmbOn.Items.AddRange(New Object() {"Gross Amount", "Net Amount"})
        Me.CmbOn.Location = New System.Drawing.Point(135, 46)
        Me.CmbOn.Name = "CmbOn"
        Me.CmbOn.Size = New System.Drawing.Size(97, 21)
        Me.CmbOn.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(364, 31)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(37, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "GST%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPer
        '
        Me.TxtPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPer.Location = New System.Drawing.Point(359, 47)
        Me.TxtPer.Name = "TxtPer"
        Me.TxtPer.Size = New System.Drawing.Size(46, 20)
        Me.TxtPer.TabIndex = 4
        Me.TxtPer.Tag = ""
        Me.TxtPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(430, 29)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAmt
        '
        Me.TxtAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmt.Location = New System.Drawing.Point(411, 47)
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.Size = New System.Drawing.Size(88, 20)
        Me.TxtAmt.TabIndex = 11
        Me.TxtAmt.Tag = ""
        Me.TxtAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(236, 31)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "+ / -"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPM
        '
        Me.CmbPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPM.FormattingEnabled = True
        Me.CmbPM.Items.AddRange(New Object() {"+", "-"})
        Me.CmbPM.Location = New System.Drawing.Point(237, 46)
        Me.CmbPM.Name = "CmbPM"
        Me.CmbPM.Size = New System.Drawing.Size(37, 21)
        Me.CmbPM.TabIndex = 2
        '
        'LblTransactionType
        '
        Me.LblTransactionType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTransactionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTransactionType.ForeColor = System.Drawing.Color.Maroon
        Me.LblTransactionType.Location = New System.Drawing.Point(10, 2)
        Me.LblTransactionType.Name = "LblTransactionType"
        Me.LblTransactionType.Size = New System.Drawing.Size(966, 20)
        Me.LblTransactionType.TabIndex = 192
        Me.LblTransactionType.Tag = "TR"
        Me.LblTransactionType.Text = "Transaction Type"
        Me.LblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtUniqTNO
        '
        Me.TxtUniqTNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUniqTNO.Location = New System.Drawing.Point(465, -1)
        Me.TxtUniqTNO.Name = "TxtUniqTNO"
        Me.TxtUniqTNO.ReadOnly = True
        Me.TxtUniqTNO.Size = New System.Drawing.Size(70, 20)
        Me.TxtUniqTNO.TabIndex = 193
        Me.TxtUniqTNO.TabStop = False
        Me.TxtUniqTNO.Tag = ""
        Me.TxtUniqTNO.Visible = False
        '
        'PanelStock
        '
        Me.PanelStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelStock.Controls.Add(Me.DGVStock)
        Me.PanelStock.Controls.Add(Me.Label18)
        Me.PanelStock.Location = New System.Drawing.Point(128, 176)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(727, 232)
        Me.PanelStock.TabIndex = 11
        Me.PanelStock.Visible = False
        '
        'DGVStock
        '
        Me.DGVStock.AllowUserToAddRows = False
        Me.DGVStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVStock.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVStock.BackgroundColor = System.Drawing.Color.White
        Me.DGVStock.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVStock.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVStock.Location = New System.Drawing.Point(16, 31)
        Me.DGVStock.MultiSelect = False
        Me.DGVStock.Name = "DGVStock"
        Me.DGVStock.ReadOnly = True
        Me.DGVStock.RowHeadersVisible = False
        Me.DGVStock.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVStock.Size = New System.Drawing.Size(695, 180)
        Me.DGVStock.StandardTab = True
        Me.DGVStock.TabIndex = 0
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label18.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label18.ForeColor = System.Drawing.Color.White
        Me.Label18.Location = New System.Drawing.Point(-4, 0)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(730, 20)
        Me.Label18.TabIndex = 26
        Me.Label18.Text = "STOCK DETAILS"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelGross
        '
        Me.PanelGross.Controls.Add(Me.Label28)
        Me.PanelGross.Controls.Add(Me.ChkManualRoundOff)
        Me.PanelGross.Controls.Add(Me.BtnTaxAdd)
        Me.PanelGross.Controls.Add(Me.BtnDisAdd)
        Me.PanelGross.Controls.Add(Me.DGVDis)
        Me.PanelGross.Controls.Add(Me.Label4)
        Me.PanelGross.Controls.Add(Me.Label19)
        Me.PanelGross.Controls.Add(Me.Label21)
        Me.PanelGross.Controls.Add(Me.Label22)
        Me.PanelGross.Controls.Add(Me.Label23)
        Me.PanelGross.Controls.Add(Me.TxtTotalAmount)
        Me.PanelGross.Controls.Add(Me.LblTotalAmount)
        Me.PanelGross.Controls.Add(Me.DGVTax)
        Me.PanelGross.Controls.Add(Me.TxtNetAmount)
        Me.PanelGross.Controls.Add(Me.Label25)
        Me.PanelGross.Controls.Add(Me.TxtRoundOf)
        Me.PanelGross.Controls.Add(Me.Label12)
        Me.PanelGross.Controls.Add(Me.Label5)
        Me.PanelGross.Controls.Add(Me.TxtGrossAmount)
        Me.PanelGross.Location = New System.Drawing.Point(528, 339)
        Me.PanelGross.Name = "PanelGross"
        Me.PanelGross.Size = New System.Drawing.Size(454, 232)
        Me.PanelGross.TabIndex = 12
        '
        'Label28
        '
        Me.Label28.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label28.Location = New System.Drawing.Point(249, 24)
        Me.Label28.Name = "Label28"
        Me.Label28.Size = New System.Drawing.Size(61, 20)
        Me.Label28.TabIndex = 187
        Me.Label28.Text = "Taxable"
        Me.Label28.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkManualRoundOff
        '
        Me.ChkManualRoundOff.AutoSize = True
        Me.ChkManualRoundOff.Location = New System.Drawing.Point(152, 185)
        Me.ChkManualRoundOff.Name = "ChkManualRoundOff"
        Me.ChkManualRoundOff.Size = New System.Drawing.Size(101, 17)
        Me.ChkManualRoundOff.TabIndex = 186
        Me.ChkManualRoundOff.Text = "Change Manual"
        Me.ChkManualRoundOff.UseVisualStyleBackColor = True
        '
        'TxtOrderDate
        '
        Me.TxtOrderDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOrderDate.Location = New System.Drawing.Point(790, 24)
        Me.TxtOrderDate.Mask = "00/00/0000"
        Me.TxtOrderDate.Name = "TxtOrderDate"
        Me.TxtOrderDate.Size = New System.Drawing.Size(100, 20)
        Me.TxtOrderDate.TabIndex = 6
        Me.TxtOrderDate.ValidatingType = GetType(Date)
        '
        'TxtDCDate
        '
        Me.TxtDCDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDCDate.Location = New System.Drawing.Point(790, 49)
        Me.TxtDCDate.Mask = "00/00/0000"
        Me.TxtDCDate.Name = "TxtDCDate"
        Me.TxtDCDate.Size = New System.Drawing.Size(100, 20)
        Me.TxtDCDate.TabIndex = 8
        Me.TxtDCDate.ValidatingType = GetType(Date)
        '
        'TxtCash
        '
        Me.TxtCash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCash.Location = New System.Drawing.Point(413, 483)
        Me.TxtCash.Name = "TxtCash"
        Me.TxtCash.Size = New System.Drawing.Size(100, 20)
        Me.TxtCash.TabIndex = 16
        Me.TxtCash.Tag = ""
        Me.TxtCash.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCash
        '
        Me.LblCash.AutoSize = True
        Me.LblCash.Location = New System.Drawing.Point(317, 485)
        Me.LblCash.Name = "LblCash"
        Me.LblCash.Size = New System.Drawing.Size(80, 13)
        Me.LblCash.TabIndex = 198
        Me.LblCash.Text = "Cash Received"
        Me.LblCash.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGVAc
        '
        Me.DGVAc.AllowUserToAddRows = False
        Me.DGVAc.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVAc.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVAc.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVAc.BackgroundColor = System.Drawing.Color.White
        Me.DGVAc.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVAc.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVAc.Location = New System.Drawing.Point(417, 339)
        Me.DGVAc.MultiSelect = False
        Me.DGVAc.Name = "DGVAc"
        Me.DGVAc.ReadOnly = True
        Me.DGVAc.RowHeadersVisible = False
        Me.DGVAc.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGVAc.Size = New System.Drawing.Size(106, 28)
        Me.DGVAc.StandardTab = True
        Me.DGVAc.TabIndex = 199
        Me.DGVAc.Visible = False
        '
        'CmbSalesMan
        '
        Me.CmbSalesMan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSalesMan.FormattingEnabled = True
        Me.CmbSalesMan.Location = New System.Drawing.Point(128, 410)
        Me.CmbSalesMan.Name = "CmbSalesMan"
        Me.CmbSalesMan.Size = New System.Drawing.Size(118, 21)
        Me.CmbSalesMan.TabIndex = 15
        Me.CmbSalesMan.Tag = ""
        '
        'LblSalesMan
        '
        Me.LblSalesMan.AutoSize = True
        Me.LblSalesMan.Location = New System.Drawing.Point(11, 413)
        Me.LblSalesMan.Name = "LblSalesMan"
        Me.LblSalesMan.Size = New System.Drawing.Size(57, 13)
        Me.LblSalesMan.TabIndex = 201
        Me.LblSalesMan.Text = "Sales Man"
        Me.LblSalesMan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LnkAnotherDetails
        '
        Me.LnkAnotherDetails.AutoSize = True
        Me.LnkAnotherDetails.Location = New System.Drawing.Point(14, 474)
        Me.LnkAnotherDetails.Name = "LnkAnotherDetails"
        Me.LnkAnotherDetails.Size = New System.Drawing.Size(101, 13)
        Me.LnkAnotherDetails.TabIndex = 19
        Me.LnkAnotherDetails.TabStop = True
        Me.LnkAnotherDetails.Text = "Add Another Details"
        '
        'PanelOtherDetail
        '
        Me.PanelOtherDetail.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelOtherDetail.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelOtherDetail.Controls.Add(Me.LblAddAreaTip)
        Me.PanelOtherDetail.Controls.Add(Me.BtnReturn)
        Me.PanelOtherDetail.Controls.Add(Me.Label26)
        Me.PanelOtherDetail.Controls.Add(Me.TxtDispatchBy)
        Me.PanelOtherDetail.Controls.Add(Me.Lbl9)
        Me.PanelOtherDetail.Controls.Add(Me.TxtDisDocNo)
        Me.PanelOtherDetail.Controls.Add(Me.Lbl3)
        Me.PanelOtherDetail.Controls.Add(Me.CmbArea)
        Me.PanelOtherDetail.Controls.Add(Me.TxtPartyAddress)
        Me.PanelOtherDetail.Controls.Add(Me.Label24)
        Me.PanelOtherDetail.Controls.Add(Me.TxtRemark)
        Me.PanelOtherDetail.Controls.Add(Me.Label3)
        Me.PanelOtherDetail.Location = New System.Drawing.Point(10, 210)
        Me.PanelOtherDetail.Name = "PanelOtherDetail"
        Me.PanelOtherDetail.Size = New System.Drawing.Size(965, 333)
        Me.PanelOtherDetail.TabIndex = 202
        Me.PanelOtherDetail.Visible = False
        '
        'LblAddAreaTip
        '
        Me.LblAddAreaTip.AutoSize = True
        Me.LblAddAreaTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddAreaTip.ForeColor = System.Drawing.Color.Red
        Me.LblAddAreaTip.Location = New System.Drawing.Point(523, 89)
        Me.LblAddAreaTip.Name = "LblAddAreaTip"
        Me.LblAddAreaTip.Size = New System.Drawing.Size(249, 20)
        Me.LblAddAreaTip.TabIndex = 155
        Me.LblAddAreaTip.Text = "Press Ctrl+A to Add New Area"
        Me.LblAddAreaTip.Visible = False
        '
        'BtnReturn
        '
        Me.BtnReturn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnReturn.Location = New System.Drawing.Point(309, 251)
        Me.BtnReturn.Name = "BtnReturn"
        Me.BtnReturn.Size = New System.Drawing.Size(121, 27)
        Me.BtnReturn.TabIndex = 5
        Me.BtnReturn.Text = "OK && Return"
        Me.BtnReturn.UseVisualStyleBackColor = True
        '
        'Label26
        '
        Me.Label26.Location = New System.Drawing.Point(153, 139)
        Me.Label26.Name = "Label26"
        Me.Label26.Size = New System.Drawing.Size(150, 20)
        Me.Label26.TabIndex = 154
        Me.Label26.Text = "Dispatch By"
        Me.Label26.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDispatchBy
        '
        Me.TxtDispatchBy.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDispatchBy.Location = New System.Drawing.Point(309, 141)
        Me.TxtDispatchBy.MaxLength = 7
        Me.TxtDispatchBy.Name = "TxtDispatchBy"
        Me.TxtDispatchBy.Size = New System.Drawing.Size(417, 20)
        Me.TxtDispatchBy.TabIndex = 3
        Me.TxtDispatchBy.Tag = ""
        '
        'Lbl9
        '
        Me.Lbl9.Location = New System.Drawing.Point(153, 113)
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(150, 20)
        Me.Lbl9.TabIndex = 152
        Me.Lbl9.Text = "Dispatch Document No"
        Me.Lbl9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDisDocNo
        '
        Me.TxtDisDocNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDisDocNo.Location = New System.Drawing.Point(309, 115)
        Me.TxtDisDocNo.MaxLength = 7
        Me.TxtDisDocNo.Name = "TxtDisDocNo"
        Me.TxtDisDocNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtDisDocNo.TabIndex = 2
        Me.TxtDisDocNo.Tag = ""
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(153, 87)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(150, 20)
        Me.Lbl3.TabIndex = 150
        Me.Lbl3.Text = "Area"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbArea
        '
        Me.CmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbArea.FormattingEnabled = True
        Me.CmbArea.Location = New System.Drawing.Point(309, 88)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.Size = New System.Drawing.Size(200, 21)
        Me.CmbArea.TabIndex = 1
        Me.CmbArea.Tag = ""
        '
        'TxtPartyAddress
        '
        Me.TxtPartyAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPartyAddress.Location = New System.Drawing.Point(309, 29)
        Me.TxtPartyAddress.MaxLength = 200
        Me.TxtPartyAddress.Multiline = True
        Me.TxtPartyAddress.Name = "TxtPartyAddress"
        Me.TxtPartyAddress.Size = New System.Drawing.Size(417, 53)
        Me.TxtPartyAddress.TabIndex = 0
        Me.TxtPartyAddress.Tag = ""
        '
        'Label24
        '
        Me.Label24.Location = New System.Drawing.Point(153, 28)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(150, 20)
        Me.Label24.TabIndex = 148
        Me.Label24.Text = "Party Address"
        Me.Label24.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRemark
        '
        Me.TxtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRemark.Location = New System.Drawing.Point(309, 174)
        Me.TxtRemark.MaxLength = 200
        Me.TxtRemark.Multiline = True
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(417, 53)
        Me.TxtRemark.TabIndex = 4
        Me.TxtRemark.Tag = ""
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(153, 173)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(150, 20)
        Me.Label3.TabIndex = 146
        Me.Label3.Text = "Remark"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblAcBal
        '
        Me.LblAcBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAcBal.ForeColor = System.Drawing.Color.Red
        Me.LblAcBal.Location = New System.Drawing.Point(420, 73)
        Me.LblAcBal.Name = "LblAcBal"
        Me.LblAcBal.Size = New System.Drawing.Size(103, 13)
        Me.LblAcBal.TabIndex = 203
        Me.LblAcBal.Tag = ""
        Me.LblAcBal.Text = "0"
        Me.LblAcBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblAddTip
        '
        Me.LblAddTip.AutoSize = True
        Me.LblAddTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAddTip.ForeColor = System.Drawing.Color.Red
        Me.LblAddTip.Location = New System.Drawing.Point(5, 497)
        Me.LblAddTip.Name = "LblAddTip"
        Me.LblAddTip.Size = New System.Drawing.Size(249, 20)
        Me.LblAddTip.TabIndex = 204
        Me.LblAddTip.Tag = "Tip Text"
        Me.LblAddTip.Text = "Press Ctrl+A to Add New Area"
        Me.LblAddTip.Visible = False
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(269, 511)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(121, 27)
        Me.BtnPrint.TabIndex = 18
        Me.BtnPrint.Text = "PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        Me.BtnPrint.Visible = False
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(-3, 551)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(526, 27)
        Me.Label27.TabIndex = 205
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = "Ctrl+F -Register,               F2-Edit Item,              Delete Key- Del" & _
            "ete Item"
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ChkBarcode
        '
        Me.ChkBarcode.AutoSize = True
        Me.ChkBarcode.Location = New System.Drawing.Point(894, 50)
        Me.ChkBarcode.Name = "ChkBarcode"
        Me.ChkBarcode.Size = New System.Drawing.Size(88, 17)
        Me.ChkBarcode.TabIndex = 206
        Me.ChkBarcode.Text = "Use Barcode"
        Me.ChkBarcode.UseVisualStyleBackColor = True
        Me.ChkBarcode.Visible = False
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(790, 75)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(118, 21)
        Me.CmbItemType.TabIndex = 10
        Me.CmbItemType.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(733, 78)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 208
        Me.Label1.Text = "Item Type"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRefNo
        '
        Me.TxtRefNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRefNo.Location = New System.Drawing.Point(248, 25)
        Me.TxtRefNo.Name = "TxtRefNo"
        Me.TxtRefNo.Size = New System.Drawing.Size(103, 20)
        Me.TxtRefNo.TabIndex = 0
        Me.TxtRefNo.Tag = ""
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(187, 27)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(44, 13)
        Me.Label11.TabIndex = 210
        Me.Label11.Text = "Ref. No"
        '
        'LblQTip
        '
        Me.LblQTip.BackColor = System.Drawing.Color.LightSteelBlue
        Me.LblQTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblQTip.ForeColor = System.Drawing.Color.Navy
        Me.LblQTip.Location = New System.Drawing.Point(-4, 523)
        Me.LblQTip.Name = "LblQTip"
        Me.LblQTip.Size = New System.Drawing.Size(267, 27)
        Me.LblQTip.TabIndex = 211
        Me.LblQTip.Tag = "Tip Text"
        Me.LblQTip.Text = "Ctrl+Q -Create Invoice from Quotation"
        Me.LblQTip.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtPartyName
        '
        Me.TxtPartyName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPartyName.Location = New System.Drawing.Point(166, 76)
        Me.TxtPartyName.MaxLength = 100
        Me.TxtPartyName.Name = "TxtPartyName"
        Me.TxtPartyName.Size = New System.Drawing.Size(253, 20)
        Me.TxtPartyName.TabIndex = 45
        Me.TxtPartyName.Tag = ""
        '
        'TxtPartyCode
        '
        Me.TxtPartyCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPartyCode.Location = New System.Drawing.Point(84, 76)
        Me.TxtPartyCode.MaxLength = 20
        Me.TxtPartyCode.Name = "TxtPartyCode"
        Me.TxtPartyCode.Size = New System.Drawing.Size(76, 20)
        Me.TxtPartyCode.TabIndex = 44
        Me.TxtPartyCode.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(10, 79)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(31, 13)
        Me.Label13.TabIndex = 217
        Me.Label13.Text = "Party"
        '
        'ChkInclusiveGST
        '
        Me.ChkInclusiveGST.AutoSize = True
        Me.ChkInclusiveGST.Location = New System.Drawing.Point(433, 88)
        Me.ChkInclusiveGST.Name = "ChkInclusiveGST"
        Me.ChkInclusiveGST.Size = New System.Drawing.Size(93, 17)
        Me.ChkInclusiveGST.TabIndex = 218
        Me.ChkInclusiveGST.Text = "Inclusive GST"
        Me.ChkInclusiveGST.UseVisualStyleBackColor = True
        '
        'LastBill
        '
        Me.LastBill.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LastBill.Location = New System.Drawing.Point(461, 50)
        Me.LastBill.Name = "LastBill"
        Me.LastBill.Size = New System.Drawing.Size(68, 22)
        Me.LastBill.TabIndex = 219
        Me.LastBill.Text = "Last Bill"
        Me.LastBill.UseVisualStyleBackColor = True
        '
        'PanelLastBill
        '
        Me.PanelLastBill.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelLastBill.Controls.Add(Me.dg1)
        Me.PanelLastBill.Controls.Add(Me.Button1)
        Me.PanelLastBill.Location = New System.Drawing.Point(15, 275)
        Me.PanelLastBill.Name = "PanelLastBill"
        Me.PanelLastBill.Size = New System.Drawing.Size(956, 175)
        Me.PanelLastBill.TabIndex = 156
        Me.PanelLastBill.Visible = False
        '
        'dg1
        '
        Me.dg1.AllowUserToAddRows = False
        Me.dg1.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.dg1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.dg1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dg1.BackgroundColor = System.Drawing.Color.White
        Me.dg1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dg1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.dg1.Location = New System.Drawing.Point(3, 5)
        Me.dg1.Name = "dg1"
        Me.dg1.ReadOnly = True
        Me.dg1.RowHeadersVisible = False
        Me.dg1.Size = New System.Drawing.Size(948, 134)
        Me.dg1.TabIndex = 221
        '
        'Button1
        '
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Location = New System.Drawing.Point(417, 148)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(68, 22)
        Me.Button1.TabIndex = 220
        Me.Button1.Text = "Close"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'cmbPaytype
        '
        Me.cmbPaytype.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPaytype.FormattingEnabled = True
        Me.cmbPaytype.Items.AddRange(New Object() {"CASH", "CREDIT"})
        Me.cmbPaytype.Location = New System.Drawing.Point(120, 446)
        Me.cmbPaytype.Name = "cmbPaytype"
        Me.cmbPaytype.Size = New System.Drawing.Size(97, 21)
        Me.cmbPaytype.TabIndex = 226
        '
        'lblPaytype
        '
        Me.lblPaytype.Location = New System.Drawing.Point(20, 450)
        Me.lblPaytype.Name = "lblPaytype"
        Me.lblPaytype.Size = New System.Drawing.Size(110, 13)
        Me.lblPaytype.TabIndex = 227
        Me.lblPaytype.Text = "Transactin Type"
        Me.lblPaytype.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbCashBank
        '
        Me.CmbCashBank.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCashBank.FormattingEnabled = True
        Me.CmbCashBank.Items.AddRange(New Object() {"CASH", "BANK"})
        Me.CmbCashBank.Location = New System.Drawing.Point(370, 446)
        Me.CmbCashBank.Name = "CmbCashBank"
        Me.CmbCashBank.Size = New System.Drawing.Size(140, 21)
        Me.CmbCashBank.TabIndex = 224
        '
        'LblCashBank
        '
        Me.LblCashBank.Location = New System.Drawing.Point(280, 450)
        Me.LblCashBank.Name = "LblCashBank"
        Me.LblCashBank.Size = New System.Drawing.Size(90, 13)
        Me.LblCashBank.TabIndex = 225
        Me.LblCashBank.Text = "Payment Mode"
        Me.LblCashBank.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmTranPesticide
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(984, 577)
        Me.Controls.Add(Me.cmbPaytype)
        Me.Controls.Add(Me.lblPaytype)
        Me.Controls.Add(Me.CmbCashBank)
        Me.Controls.Add(Me.LblCashBank)
        Me.Controls.Add(Me.PanelTaxes)
        Me.Controls.Add(Me.PanelGross)
        Me.Controls.Add(Me.LastBill)
        Me.Controls.Add(Me.ChkInclusiveGST)
        Me.Controls.Add(Me.TxtPartyName)
        Me.Controls.Add(Me.TxtPartyCode)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.TxtUniqTNO)
        Me.Controls.Add(Me.TxtRwNo)
        Me.Controls.Add(Me.TxtPurcRate)
        Me.Controls.Add(Me.LblQTip)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.LnkAnotherDetails)
        Me.Controls.Add(Me.TxtCash)
        Me.Controls.Add(Me.LblCash)
        Me.Controls.Add(Me.PanelStock)
        Me.Controls.Add(Me.PanelSaleAnalysis)
        Me.Controls.Add(Me.LblTransactionType)
        Me.Controls.Add(Me.TxtTermsCondition)
        Me.Controls.Add(Me.BtnSave1)
        Me.Controls.Add(Me.LblTerms)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.CmbGodown)
        Me.Controls.Add(Me.LblGodown)
        Me.Controls.Add(Me.CmbDCNo)
        Me.Controls.Add(Me.LblDCNo)
        Me.Controls.Add(Me.CmbOrderNo)
        Me.Controls.Add(Me.LblOrderNo)
        Me.Controls.Add(Me.TxtAccountName)
        Me.Controls.Add(Me.BtnAccount)
        Me.Controls.Add(Me.TxtAcID)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtTNo)
        Me.Controls.Add(Me.LblAc)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.LblTNo)
        Me.Controls.Add(Me.TxtOrderDate)
        Me.Controls.Add(Me.TxtDCDate)
        Me.Controls.Add(Me.DGVAc)
        Me.Controls.Add(Me.LblSalesMan)
        Me.Controls.Add(Me.CmbSalesMan)
        Me.Controls.Add(Me.LblAcBal)
        Me.Controls.Add(Me.LblAddTip)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.ChkBarcode)
        Me.Controls.Add(Me.CmbItemType)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtRefNo)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.PanelLastBill)
        Me.Controls.Add(Me.PanelOtherDetail)
        Me.Controls.Add(Me.TxtAmtInText)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmTranPesticide"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction..."
        Me.PanelSaleAnalysis.ResumeLayout(False)
        Me.PanelSaleAnalysis.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVDis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelTaxes.ResumeLayout(False)
        Me.PanelTaxes.PerformLayout()
        Me.PanelStock.ResumeLayout(False)
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelGross.ResumeLayout(False)
        Me.PanelGross.PerformLayout()
        CType(Me.DGVAc, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelOtherDetail.ResumeLayout(False)
        Me.PanelOtherDetail.PerformLayout()
        Me.PanelLastBill.ResumeLayout(False)
        CType(Me.dg1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents lbl30 As System.Windows.Forms.Label
    Friend WithEvents lblPest As System.Windows.Forms.Label
    Friend WithEvents lblcrop As System.Windows.Forms.Label
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents BtnTaxClose As System.Windows.Forms.Button
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents ChkManualRoundOff As System.Windows.Forms.CheckBox
    Friend WithEvents LblAddAreaTip As System.Windows.Forms.Label
    Friend WithEvents BtnReturn As System.Windows.Forms.Button
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents TxtDispatchBy As System.Windows.Forms.TextBox
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents TxtDisDocNo As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents LblAcBal As System.Windows.Forms.Label
    Friend WithEvents LblAddTip As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents LblQTip As System.Windows.Forms.Label
    Friend WithEvents TxtPartyCode As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents LastBill As System.Windows.Forms.Button
    Friend WithEvents PanelLastBill As System.Windows.Forms.Panel
    Friend WithEvents dg1 As System.Windows.Forms.DataGridView
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents cmbPaytype As System.Windows.Forms.ComboBox
    Friend WithEvents lblPaytype As System.Windows.Forms.Label
    Friend WithEvents CmbCashBank As System.Windows.Forms.ComboBox
    Friend WithEvents LblCashBank As System.Windows.Forms.Label
End Class
