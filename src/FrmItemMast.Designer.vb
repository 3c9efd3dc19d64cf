<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmItemMast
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
        Me.components = New System.ComponentModel.Container()
        Me.LblItemID = New System.Windows.Forms.Label()
        Me.TxtItemID = New System.Windows.Forms.TextBox()
        Me.LblItemCode = New System.Windows.Forms.Label()
        Me.TxtItemCode = New System.Windows.Forms.TextBox()
        Me.LblItemName = New System.Windows.Forms.Label()
        Me.TxtItemName = New System.Windows.Forms.TextBox()
        Me.LblItemDescription = New System.Windows.Forms.Label()
        Me.TxtItemDescription = New System.Windows.Forms.TextBox()
        Me.LblBrandName = New System.Windows.Forms.Label()
        Me.CmbBrandName = New System.Windows.Forms.ComboBox()
        Me.LblCompanyName = New System.Windows.Forms.Label()
        Me.CmbCompanyName = New System.Windows.Forms.ComboBox()
        Me.LblItemType = New System.Windows.Forms.Label()
        Me.CmbItemType = New System.Windows.Forms.ComboBox()
        Me.LblUnit = New System.Windows.Forms.Label()
        Me.CmbUnit = New System.Windows.Forms.ComboBox()
        Me.LblMRKBY = New System.Windows.Forms.Label()
        Me.TxtMRKBY = New System.Windows.Forms.TextBox()
        Me.LblPackingSize = New System.Windows.Forms.Label()
        Me.TxtPackingSize = New System.Windows.Forms.TextBox()
        Me.LblColour = New System.Windows.Forms.Label()
        Me.TxtColour = New System.Windows.Forms.TextBox()
        Me.LblItemSize = New System.Windows.Forms.Label()
        Me.TxtItemSize = New System.Windows.Forms.TextBox()
        Me.LblModelNo = New System.Windows.Forms.Label()
        Me.TxtModelNo = New System.Windows.Forms.TextBox()
        Me.LblMaintainStock = New System.Windows.Forms.Label()
        Me.CmbMaintainStock = New System.Windows.Forms.ComboBox()
        Me.LblExempted = New System.Windows.Forms.Label()
        Me.CmbExempted = New System.Windows.Forms.ComboBox()
        Me.LblReorderLevelStock = New System.Windows.Forms.Label()
        Me.TxtReorderLevelStock = New System.Windows.Forms.TextBox()
        Me.LblMRP = New System.Windows.Forms.Label()
        Me.TxtMRP = New System.Windows.Forms.TextBox()
        Me.LblCashSaleRate = New System.Windows.Forms.Label()
        Me.TxtCashSaleRate = New System.Windows.Forms.TextBox()
        Me.LblCreditSaleRate = New System.Windows.Forms.Label()
        Me.TxtCreditSaleRate = New System.Windows.Forms.TextBox()
        Me.LblWholeSaleRate = New System.Windows.Forms.Label()
        Me.TxtWholeSaleRate = New System.Windows.Forms.TextBox()
        Me.LblDiscinPer = New System.Windows.Forms.Label()
        Me.TxtDiscinPer = New System.Windows.Forms.TextBox()
        Me.LblVatinPer = New System.Windows.Forms.Label()
        Me.TxtVatinPer = New System.Windows.Forms.TextBox()
        Me.LblExpinPer = New System.Windows.Forms.Label()
        Me.TxtExpinPer = New System.Windows.Forms.TextBox()
        Me.LblIGSTPer = New System.Windows.Forms.Label()
        Me.TxtIGSTPer = New System.Windows.Forms.TextBox()
        Me.LblGodown = New System.Windows.Forms.Label()
        Me.CmbGodown = New System.Windows.Forms.ComboBox()
        Me.LblInWard = New System.Windows.Forms.Label()
        Me.TxtInWard = New System.Windows.Forms.TextBox()
        Me.LblRate = New System.Windows.Forms.Label()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.LblBatchNo = New System.Windows.Forms.Label()
        Me.TxtBatchNo = New System.Windows.Forms.TextBox()
        Me.LblExpiryDate = New System.Windows.Forms.Label()
        Me.TxtExpiryDate = New System.Windows.Forms.MaskedTextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblItemID
        '
        Me.LblItemID.Location = New System.Drawing.Point(12, 15)
        Me.LblItemID.Name = "LblItemID"
        Me.LblItemID.Size = New System.Drawing.Size(100, 20)
        Me.LblItemID.TabIndex = 0
        Me.LblItemID.Text = "Item ID"
        Me.LblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemID
        '
        Me.TxtItemID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtItemID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemID.Location = New System.Drawing.Point(118, 15)
        Me.TxtItemID.Name = "TxtItemID"
        Me.TxtItemID.ReadOnly = True
        Me.TxtItemID.Size = New System.Drawing.Size(80, 20)
        Me.TxtItemID.TabIndex = 1
        Me.TxtItemID.TabStop = False
        '
        'LblItemCode
        '
        Me.LblItemCode.Location = New System.Drawing.Point(12, 42)
        Me.LblItemCode.Name = "LblItemCode"
        Me.LblItemCode.Size = New System.Drawing.Size(100, 20)
        Me.LblItemCode.TabIndex = 2
        Me.LblItemCode.Text = "Item Code"
        Me.LblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.Location = New System.Drawing.Point(118, 42)
        Me.TxtItemCode.MaxLength = 50
        Me.TxtItemCode.Name = "TxtItemCode"
        Me.TxtItemCode.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemCode.TabIndex = 3
        '
        'LblItemName
        '
        Me.LblItemName.Location = New System.Drawing.Point(12, 69)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(100, 20)
        Me.LblItemName.TabIndex = 4
        Me.LblItemName.Text = "Item Name"
        Me.LblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemName
        '
        Me.TxtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName.Location = New System.Drawing.Point(118, 69)
        Me.TxtItemName.MaxLength = 100
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemName.TabIndex = 5
        Me.TxtItemName.Tag = "Item Name"
        '
        'LblItemDescription
        '
        Me.LblItemDescription.Location = New System.Drawing.Point(12, 96)
        Me.LblItemDescription.Name = "LblItemDescription"
        Me.LblItemDescription.Size = New System.Drawing.Size(100, 20)
        Me.LblItemDescription.TabIndex = 6
        Me.LblItemDescription.Text = "Description"
        Me.LblItemDescription.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemDescription
        '
        Me.TxtItemDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDescription.Location = New System.Drawing.Point(118, 96)
        Me.TxtItemDescription.MaxLength = 200
        Me.TxtItemDescription.Name = "TxtItemDescription"
        Me.TxtItemDescription.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemDescription.TabIndex = 7
        '
        'LblBrandName
        '
        Me.LblBrandName.Location = New System.Drawing.Point(12, 123)
        Me.LblBrandName.Name = "LblBrandName"
        Me.LblBrandName.Size = New System.Drawing.Size(100, 20)
        Me.LblBrandName.TabIndex = 8
        Me.LblBrandName.Text = "Brand Name"
        Me.LblBrandName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBrandName
        '
        Me.CmbBrandName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBrandName.FormattingEnabled = True
        Me.CmbBrandName.Location = New System.Drawing.Point(118, 123)
        Me.CmbBrandName.Name = "CmbBrandName"
        Me.CmbBrandName.Size = New System.Drawing.Size(150, 21)
        Me.CmbBrandName.TabIndex = 9
        '
        'LblCompanyName
        '
        Me.LblCompanyName.Location = New System.Drawing.Point(12, 150)
        Me.LblCompanyName.Name = "LblCompanyName"
        Me.LblCompanyName.Size = New System.Drawing.Size(100, 20)
        Me.LblCompanyName.TabIndex = 10
        Me.LblCompanyName.Text = "Company Name"
        Me.LblCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCompanyName
        '
        Me.CmbCompanyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompanyName.FormattingEnabled = True
        Me.CmbCompanyName.Location = New System.Drawing.Point(118, 150)
        Me.CmbCompanyName.Name = "CmbCompanyName"
        Me.CmbCompanyName.Size = New System.Drawing.Size(150, 21)
        Me.CmbCompanyName.TabIndex = 11
        '
        'LblItemType
        '
        Me.LblItemType.Location = New System.Drawing.Point(12, 177)
        Me.LblItemType.Name = "LblItemType"
        Me.LblItemType.Size = New System.Drawing.Size(100, 20)
        Me.LblItemType.TabIndex = 12
        Me.LblItemType.Text = "Item Type"
        Me.LblItemType.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(118, 177)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(150, 21)
        Me.CmbItemType.TabIndex = 13
        '
        'LblUnit
        '
        Me.LblUnit.Location = New System.Drawing.Point(12, 204)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(100, 20)
        Me.LblUnit.TabIndex = 14
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbUnit
        '
        Me.CmbUnit.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnit.FormattingEnabled = True
        Me.CmbUnit.Location = New System.Drawing.Point(118, 204)
        Me.CmbUnit.Name = "CmbUnit"
        Me.CmbUnit.Size = New System.Drawing.Size(150, 21)
        Me.CmbUnit.TabIndex = 15
        Me.CmbUnit.Tag = "Unit"
        '
        'LblMRKBY
        '
        Me.LblMRKBY.Location = New System.Drawing.Point(12, 231)
        Me.LblMRKBY.Name = "LblMRKBY"
        Me.LblMRKBY.Size = New System.Drawing.Size(100, 20)
        Me.LblMRKBY.TabIndex = 16
        Me.LblMRKBY.Text = "MRK BY"
        Me.LblMRKBY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LblMRKBY.Visible = False
        '
        'TxtMRKBY
        '
        Me.TxtMRKBY.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMRKBY.Location = New System.Drawing.Point(118, 231)
        Me.TxtMRKBY.MaxLength = 100
        Me.TxtMRKBY.Name = "TxtMRKBY"
        Me.TxtMRKBY.Size = New System.Drawing.Size(150, 20)
        Me.TxtMRKBY.TabIndex = 17
        Me.TxtMRKBY.Visible = False
        '
        'LblPackingSize
        '
        Me.LblPackingSize.Location = New System.Drawing.Point(280, 15)
        Me.LblPackingSize.Name = "LblPackingSize"
        Me.LblPackingSize.Size = New System.Drawing.Size(100, 20)
        Me.LblPackingSize.TabIndex = 18
        Me.LblPackingSize.Text = "Packing Size"
        Me.LblPackingSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPackingSize
        '
        Me.TxtPackingSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPackingSize.Location = New System.Drawing.Point(386, 15)
        Me.TxtPackingSize.MaxLength = 50
        Me.TxtPackingSize.Name = "TxtPackingSize"
        Me.TxtPackingSize.Size = New System.Drawing.Size(150, 20)
        Me.TxtPackingSize.TabIndex = 19
        '
        'LblColour
        '
        Me.LblColour.Location = New System.Drawing.Point(280, 42)
        Me.LblColour.Name = "LblColour"
        Me.LblColour.Size = New System.Drawing.Size(100, 20)
        Me.LblColour.TabIndex = 20
        Me.LblColour.Text = "Colour"
        Me.LblColour.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtColour
        '
        Me.TxtColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtColour.Location = New System.Drawing.Point(386, 42)
        Me.TxtColour.MaxLength = 50
        Me.TxtColour.Name = "TxtColour"
        Me.TxtColour.Size = New System.Drawing.Size(150, 20)
        Me.TxtColour.TabIndex = 21
        '
        'LblItemSize
        '
        Me.LblItemSize.Location = New System.Drawing.Point(280, 69)
        Me.LblItemSize.Name = "LblItemSize"
        Me.LblItemSize.Size = New System.Drawing.Size(100, 20)
        Me.LblItemSize.TabIndex = 22
        Me.LblItemSize.Text = "Item Size"
        Me.LblItemSize.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemSize
        '
        Me.TxtItemSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemSize.Location = New System.Drawing.Point(386, 69)
        Me.TxtItemSize.MaxLength = 50
        Me.TxtItemSize.Name = "TxtItemSize"
        Me.TxtItemSize.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemSize.TabIndex = 23
        '
        'LblModelNo
        '
        Me.LblModelNo.Location = New System.Drawing.Point(280, 96)
        Me.LblModelNo.Name = "LblModelNo"
        Me.LblModelNo.Size = New System.Drawing.Size(100, 20)
        Me.LblModelNo.TabIndex = 24
        Me.LblModelNo.Text = "HSN Code"
        Me.LblModelNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtModelNo
        '
        Me.TxtModelNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtModelNo.Location = New System.Drawing.Point(386, 96)
        Me.TxtModelNo.MaxLength = 50
        Me.TxtModelNo.Name = "TxtModelNo"
        Me.TxtModelNo.Size = New System.Drawing.Size(150, 20)
        Me.TxtModelNo.TabIndex = 25
        '
        'LblMaintainStock
        '
        Me.LblMaintainStock.Location = New System.Drawing.Point(280, 123)
        Me.LblMaintainStock.Name = "LblMaintainStock"
        Me.LblMaintainStock.Size = New System.Drawing.Size(100, 20)
        Me.LblMaintainStock.TabIndex = 26
        Me.LblMaintainStock.Text = "Maintain Stock"
        Me.LblMaintainStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbMaintainStock
        '
        Me.CmbMaintainStock.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbMaintainStock.FormattingEnabled = True
        Me.CmbMaintainStock.Items.AddRange(New Object() {"YES", "NO"})
        Me.CmbMaintainStock.Location = New System.Drawing.Point(386, 123)
        Me.CmbMaintainStock.Name = "CmbMaintainStock"
        Me.CmbMaintainStock.Size = New System.Drawing.Size(80, 21)
        Me.CmbMaintainStock.TabIndex = 27
        '
        'LblExempted
        '
        Me.LblExempted.Location = New System.Drawing.Point(280, 150)
        Me.LblExempted.Name = "LblExempted"
        Me.LblExempted.Size = New System.Drawing.Size(100, 20)
        Me.LblExempted.TabIndex = 28
        Me.LblExempted.Text = "Exempted"
        Me.LblExempted.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbExempted
        '
        Me.CmbExempted.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbExempted.FormattingEnabled = True
        Me.CmbExempted.Items.AddRange(New Object() {"YES", "NO"})
        Me.CmbExempted.Location = New System.Drawing.Point(386, 150)
        Me.CmbExempted.Name = "CmbExempted"
        Me.CmbExempted.Size = New System.Drawing.Size(80, 21)
        Me.CmbExempted.TabIndex = 29
        '
        'LblReorderLevelStock
        '
        Me.LblReorderLevelStock.Location = New System.Drawing.Point(280, 177)
        Me.LblReorderLevelStock.Name = "LblReorderLevelStock"
        Me.LblReorderLevelStock.Size = New System.Drawing.Size(100, 20)
        Me.LblReorderLevelStock.TabIndex = 30
        Me.LblReorderLevelStock.Text = "Reorder Level"
        Me.LblReorderLevelStock.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtReorderLevelStock
        '
        Me.TxtReorderLevelStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtReorderLevelStock.Location = New System.Drawing.Point(386, 177)
        Me.TxtReorderLevelStock.Name = "TxtReorderLevelStock"
        Me.TxtReorderLevelStock.Size = New System.Drawing.Size(80, 20)
        Me.TxtReorderLevelStock.TabIndex = 31
        Me.TxtReorderLevelStock.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblMRP
        '
        Me.LblMRP.Location = New System.Drawing.Point(548, 15)
        Me.LblMRP.Name = "LblMRP"
        Me.LblMRP.Size = New System.Drawing.Size(100, 20)
        Me.LblMRP.TabIndex = 32
        Me.LblMRP.Text = "MRP"
        Me.LblMRP.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMRP
        '
        Me.TxtMRP.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMRP.Location = New System.Drawing.Point(654, 15)
        Me.TxtMRP.Name = "TxtMRP"
        Me.TxtMRP.Size = New System.Drawing.Size(80, 20)
        Me.TxtMRP.TabIndex = 33
        Me.TxtMRP.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCashSaleRate
        '
        Me.LblCashSaleRate.Location = New System.Drawing.Point(548, 42)
        Me.LblCashSaleRate.Name = "LblCashSaleRate"
        Me.LblCashSaleRate.Size = New System.Drawing.Size(100, 20)
        Me.LblCashSaleRate.TabIndex = 34
        Me.LblCashSaleRate.Text = "Cash Sale Rate"
        Me.LblCashSaleRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashSaleRate
        '
        Me.TxtCashSaleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCashSaleRate.Location = New System.Drawing.Point(654, 42)
        Me.TxtCashSaleRate.Name = "TxtCashSaleRate"
        Me.TxtCashSaleRate.Size = New System.Drawing.Size(80, 20)
        Me.TxtCashSaleRate.TabIndex = 35
        Me.TxtCashSaleRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCreditSaleRate
        '
        Me.LblCreditSaleRate.Location = New System.Drawing.Point(548, 69)
        Me.LblCreditSaleRate.Name = "LblCreditSaleRate"
        Me.LblCreditSaleRate.Size = New System.Drawing.Size(100, 20)
        Me.LblCreditSaleRate.TabIndex = 36
        Me.LblCreditSaleRate.Text = "Credit Sale Rate"
        Me.LblCreditSaleRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCreditSaleRate
        '
        Me.TxtCreditSaleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditSaleRate.Location = New System.Drawing.Point(654, 69)
        Me.TxtCreditSaleRate.Name = "TxtCreditSaleRate"
        Me.TxtCreditSaleRate.Size = New System.Drawing.Size(80, 20)
        Me.TxtCreditSaleRate.TabIndex = 37
        Me.TxtCreditSaleRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblWholeSaleRate
        '
        Me.LblWholeSaleRate.Location = New System.Drawing.Point(548, 96)
        Me.LblWholeSaleRate.Name = "LblWholeSaleRate"
        Me.LblWholeSaleRate.Size = New System.Drawing.Size(100, 20)
        Me.LblWholeSaleRate.TabIndex = 38
        Me.LblWholeSaleRate.Text = "WholeSale Rate"
        Me.LblWholeSaleRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtWholeSaleRate
        '
        Me.TxtWholeSaleRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtWholeSaleRate.Location = New System.Drawing.Point(654, 96)
        Me.TxtWholeSaleRate.Name = "TxtWholeSaleRate"
        Me.TxtWholeSaleRate.Size = New System.Drawing.Size(80, 20)
        Me.TxtWholeSaleRate.TabIndex = 39
        Me.TxtWholeSaleRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDiscinPer
        '
        Me.LblDiscinPer.Location = New System.Drawing.Point(548, 123)
        Me.LblDiscinPer.Name = "LblDiscinPer"
        Me.LblDiscinPer.Size = New System.Drawing.Size(100, 20)
        Me.LblDiscinPer.TabIndex = 40
        Me.LblDiscinPer.Text = "Disc %"
        Me.LblDiscinPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDiscinPer
        '
        Me.TxtDiscinPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDiscinPer.Location = New System.Drawing.Point(654, 123)
        Me.TxtDiscinPer.Name = "TxtDiscinPer"
        Me.TxtDiscinPer.Size = New System.Drawing.Size(80, 20)
        Me.TxtDiscinPer.TabIndex = 41
        Me.TxtDiscinPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblVatinPer
        '
        Me.LblVatinPer.Location = New System.Drawing.Point(548, 150)
        Me.LblVatinPer.Name = "LblVatinPer"
        Me.LblVatinPer.Size = New System.Drawing.Size(100, 20)
        Me.LblVatinPer.TabIndex = 42
        Me.LblVatinPer.Text = "SGST %"
        Me.LblVatinPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVatinPer
        '
        Me.TxtVatinPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtVatinPer.Location = New System.Drawing.Point(654, 150)
        Me.TxtVatinPer.Name = "TxtVatinPer"
        Me.TxtVatinPer.Size = New System.Drawing.Size(80, 20)
        Me.TxtVatinPer.TabIndex = 43
        Me.TxtVatinPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblExpinPer
        '
        Me.LblExpinPer.Location = New System.Drawing.Point(548, 177)
        Me.LblExpinPer.Name = "LblExpinPer"
        Me.LblExpinPer.Size = New System.Drawing.Size(100, 20)
        Me.LblExpinPer.TabIndex = 44
        Me.LblExpinPer.Text = "CGST %"
        Me.LblExpinPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtExpinPer
        '
        Me.TxtExpinPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpinPer.Location = New System.Drawing.Point(654, 177)
        Me.TxtExpinPer.Name = "TxtExpinPer"
        Me.TxtExpinPer.Size = New System.Drawing.Size(80, 20)
        Me.TxtExpinPer.TabIndex = 45
        Me.TxtExpinPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblIGSTPer
        '
        Me.LblIGSTPer.Location = New System.Drawing.Point(548, 204)
        Me.LblIGSTPer.Name = "LblIGSTPer"
        Me.LblIGSTPer.Size = New System.Drawing.Size(100, 20)
        Me.LblIGSTPer.TabIndex = 46
        Me.LblIGSTPer.Text = "IGST %"
        Me.LblIGSTPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtIGSTPer
        '
        Me.TxtIGSTPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIGSTPer.Location = New System.Drawing.Point(654, 204)
        Me.TxtIGSTPer.Name = "TxtIGSTPer"
        Me.TxtIGSTPer.Size = New System.Drawing.Size(80, 20)
        Me.TxtIGSTPer.TabIndex = 47
        Me.TxtIGSTPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblGodown
        '
        Me.LblGodown.Location = New System.Drawing.Point(12, 258)
        Me.LblGodown.Name = "LblGodown"
        Me.LblGodown.Size = New System.Drawing.Size(100, 20)
        Me.LblGodown.TabIndex = 48
        Me.LblGodown.Text = "Godown"
        Me.LblGodown.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbGodown
        '
        Me.CmbGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGodown.FormattingEnabled = True
        Me.CmbGodown.Location = New System.Drawing.Point(118, 258)
        Me.CmbGodown.Name = "CmbGodown"
        Me.CmbGodown.Size = New System.Drawing.Size(150, 21)
        Me.CmbGodown.TabIndex = 49
        '
        'LblInWard
        '
        Me.LblInWard.Location = New System.Drawing.Point(280, 258)
        Me.LblInWard.Name = "LblInWard"
        Me.LblInWard.Size = New System.Drawing.Size(100, 20)
        Me.LblInWard.TabIndex = 50
        Me.LblInWard.Text = "Opening Stock"
        Me.LblInWard.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtInWard
        '
        Me.TxtInWard.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInWard.Location = New System.Drawing.Point(386, 258)
        Me.TxtInWard.Name = "TxtInWard"
        Me.TxtInWard.Size = New System.Drawing.Size(80, 20)
        Me.TxtInWard.TabIndex = 51
        Me.TxtInWard.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblRate
        '
        Me.LblRate.Location = New System.Drawing.Point(548, 258)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(100, 20)
        Me.LblRate.TabIndex = 52
        Me.LblRate.Text = "Rate"
        Me.LblRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(654, 258)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(80, 20)
        Me.TxtRate.TabIndex = 53
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblBatchNo
        '
        Me.LblBatchNo.Location = New System.Drawing.Point(12, 285)
        Me.LblBatchNo.Name = "LblBatchNo"
        Me.LblBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.LblBatchNo.TabIndex = 54
        Me.LblBatchNo.Text = "Batch No"
        Me.LblBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBatchNo.Location = New System.Drawing.Point(118, 285)
        Me.TxtBatchNo.MaxLength = 50
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(150, 20)
        Me.TxtBatchNo.TabIndex = 55
        '
        'LblExpiryDate
        '
        Me.LblExpiryDate.Location = New System.Drawing.Point(280, 285)
        Me.LblExpiryDate.Name = "LblExpiryDate"
        Me.LblExpiryDate.Size = New System.Drawing.Size(100, 20)
        Me.LblExpiryDate.TabIndex = 56
        Me.LblExpiryDate.Text = "Expiry Date"
        Me.LblExpiryDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtExpiryDate
        '
        Me.TxtExpiryDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpiryDate.Location = New System.Drawing.Point(386, 285)
        Me.TxtExpiryDate.Mask = "00/00/0000"
        Me.TxtExpiryDate.Name = "TxtExpiryDate"
        Me.TxtExpiryDate.Size = New System.Drawing.Size(80, 20)
        Me.TxtExpiryDate.TabIndex = 57
        Me.TxtExpiryDate.TextMaskFormat = System.Windows.Forms.MaskFormat.ExcludePromptAndLiterals
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(654, 285)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 58
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(0, 322)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(820, 260)
        Me.DGV1.TabIndex = 59
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 582)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(820, 31)
        Me.Label27.TabIndex = 60
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = " F2- Edit Record, Delete Key- For Delete Record "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmItemMast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(820, 613)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtExpiryDate)
        Me.Controls.Add(Me.LblExpiryDate)
        Me.Controls.Add(Me.TxtBatchNo)
        Me.Controls.Add(Me.LblBatchNo)
        Me.Controls.Add(Me.TxtRate)
        Me.Controls.Add(Me.LblRate)
        Me.Controls.Add(Me.TxtInWard)
        Me.Controls.Add(Me.LblInWard)
        Me.Controls.Add(Me.CmbGodown)
        Me.Controls.Add(Me.LblGodown)
        Me.Controls.Add(Me.TxtIGSTPer)
        Me.Controls.Add(Me.LblIGSTPer)
        Me.Controls.Add(Me.TxtExpinPer)
        Me.Controls.Add(Me.LblExpinPer)
        Me.Controls.Add(Me.TxtVatinPer)
        Me.Controls.Add(Me.LblVatinPer)
        Me.Controls.Add(Me.TxtDiscinPer)
        Me.Controls.Add(Me.LblDiscinPer)
        Me.Controls.Add(Me.TxtWholeSaleRate)
        Me.Controls.Add(Me.LblWholeSaleRate)
        Me.Controls.Add(Me.TxtCreditSaleRate)
        Me.Controls.Add(Me.LblCreditSaleRate)
        Me.Controls.Add(Me.TxtCashSaleRate)
        Me.Controls.Add(Me.LblCashSaleRate)
        Me.Controls.Add(Me.TxtMRP)
        Me.Controls.Add(Me.LblMRP)
        Me.Controls.Add(Me.TxtReorderLevelStock)
        Me.Controls.Add(Me.LblReorderLevelStock)
        Me.Controls.Add(Me.CmbExempted)
        Me.Controls.Add(Me.LblExempted)
        Me.Controls.Add(Me.CmbMaintainStock)
        Me.Controls.Add(Me.LblMaintainStock)
        Me.Controls.Add(Me.TxtModelNo)
        Me.Controls.Add(Me.LblModelNo)
        Me.Controls.Add(Me.TxtItemSize)
        Me.Controls.Add(Me.LblItemSize)
        Me.Controls.Add(Me.TxtColour)
        Me.Controls.Add(Me.LblColour)
        Me.Controls.Add(Me.TxtPackingSize)
        Me.Controls.Add(Me.LblPackingSize)
        Me.Controls.Add(Me.TxtMRKBY)
        Me.Controls.Add(Me.LblMRKBY)
        Me.Controls.Add(Me.CmbUnit)
        Me.Controls.Add(Me.LblUnit)
        Me.Controls.Add(Me.CmbItemType)
        Me.Controls.Add(Me.LblItemType)
        Me.Controls.Add(Me.CmbCompanyName)
        Me.Controls.Add(Me.LblCompanyName)
        Me.Controls.Add(Me.CmbBrandName)
        Me.Controls.Add(Me.LblBrandName)
        Me.Controls.Add(Me.TxtItemDescription)
        Me.Controls.Add(Me.LblItemDescription)
        Me.Controls.Add(Me.TxtItemName)
        Me.Controls.Add(Me.LblItemName)
        Me.Controls.Add(Me.TxtItemCode)
        Me.Controls.Add(Me.LblItemCode)
        Me.Controls.Add(Me.TxtItemID)
        Me.Controls.Add(Me.LblItemID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmItemMast"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Item Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblItemID As System.Windows.Forms.Label
    Friend WithEvents TxtItemID As System.Windows.Forms.TextBox
    Friend WithEvents LblItemCode As System.Windows.Forms.Label
    Friend WithEvents TxtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents TxtItemName As System.Windows.Forms.TextBox
    Friend WithEvents LblItemDescription As System.Windows.Forms.Label
    Friend WithEvents TxtItemDescription As System.Windows.Forms.TextBox
    Friend WithEvents LblBrandName As System.Windows.Forms.Label
    Friend WithEvents CmbBrandName As System.Windows.Forms.ComboBox
    Friend WithEvents LblCompanyName As System.Windows.Forms.Label
    Friend WithEvents CmbCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents LblItemType As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents CmbUnit As System.Windows.Forms.ComboBox
    Friend WithEvents LblMRKBY As System.Windows.Forms.Label
    Friend WithEvents TxtMRKBY As System.Windows.Forms.TextBox
    Friend WithEvents LblPackingSize As System.Windows.Forms.Label
    Friend WithEvents TxtPackingSize As System.Windows.Forms.TextBox
    Friend WithEvents LblColour As System.Windows.Forms.Label
    Friend WithEvents TxtColour As System.Windows.Forms.TextBox
    Friend WithEvents LblItemSize As System.Windows.Forms.Label
    Friend WithEvents TxtItemSize As System.Windows.Forms.TextBox
    Friend WithEvents LblModelNo As System.Windows.Forms.Label
    Friend WithEvents TxtModelNo As System.Windows.Forms.TextBox
    Friend WithEvents LblMaintainStock As System.Windows.Forms.Label
    Friend WithEvents CmbMaintainStock As System.Windows.Forms.ComboBox
    Friend WithEvents LblExempted As System.Windows.Forms.Label
    Friend WithEvents CmbExempted As System.Windows.Forms.ComboBox
    Friend WithEvents LblReorderLevelStock As System.Windows.Forms.Label
    Friend WithEvents TxtReorderLevelStock As System.Windows.Forms.TextBox
    Friend WithEvents LblMRP As System.Windows.Forms.Label
    Friend WithEvents TxtMRP As System.Windows.Forms.TextBox
    Friend WithEvents LblCashSaleRate As System.Windows.Forms.Label
    Friend WithEvents TxtCashSaleRate As System.Windows.Forms.TextBox
    Friend WithEvents LblCreditSaleRate As System.Windows.Forms.Label
    Friend WithEvents TxtCreditSaleRate As System.Windows.Forms.TextBox
    Friend WithEvents LblWholeSaleRate As System.Windows.Forms.Label
    Friend WithEvents TxtWholeSaleRate As System.Windows.Forms.TextBox
    Friend WithEvents LblDiscinPer As System.Windows.Forms.Label
    Friend WithEvents TxtDiscinPer As System.Windows.Forms.TextBox
    Friend WithEvents LblVatinPer As System.Windows.Forms.Label
    Friend WithEvents TxtVatinPer As System.Windows.Forms.TextBox
    Friend WithEvents LblExpinPer As System.Windows.Forms.Label
    Friend WithEvents TxtExpinPer As System.Windows.Forms.TextBox
    Friend WithEvents LblIGSTPer As System.Windows.Forms.Label
    Friend WithEvents TxtIGSTPer As System.Windows.Forms.TextBox
    Friend WithEvents LblGodown As System.Windows.Forms.Label
    Friend WithEvents CmbGodown As System.Windows.Forms.ComboBox
    Friend WithEvents LblInWard As System.Windows.Forms.Label
    Friend WithEvents TxtInWard As System.Windows.Forms.TextBox
    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents LblExpiryDate As System.Windows.Forms.Label
    Friend WithEvents TxtExpiryDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
