<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmUnitConvert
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.CmbGodown = New System.Windows.Forms.ComboBox
        Me.LblGodown = New System.Windows.Forms.Label
        Me.DTPDate = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblCrStock = New System.Windows.Forms.Label
        Me.Label17 = New System.Windows.Forms.Label
        Me.PanelStock = New System.Windows.Forms.Panel
        Me.DGVStock = New System.Windows.Forms.DataGridView
        Me.Label5 = New System.Windows.Forms.Label
        Me.TxtSysBatchNo = New System.Windows.Forms.TextBox
        Me.LblItemID = New System.Windows.Forms.Label
        Me.LblItemCode = New System.Windows.Forms.Label
        Me.LblItemName = New System.Windows.Forms.Label
        Me.LblItemDesc = New System.Windows.Forms.Label
        Me.TxtItemCode = New System.Windows.Forms.TextBox
        Me.TxtItemName = New System.Windows.Forms.TextBox
        Me.TxtITemID = New System.Windows.Forms.TextBox
        Me.TxtItemDesc = New System.Windows.Forms.TextBox
        Me.LblQty = New System.Windows.Forms.Label
        Me.TxtQty = New System.Windows.Forms.TextBox
        Me.LblUnit = New System.Windows.Forms.Label
        Me.TxtUnit = New System.Windows.Forms.TextBox
        Me.BtnSave = New System.Windows.Forms.Button
        Me.GBFrom = New System.Windows.Forms.GroupBox
        Me.TxtExpDate = New System.Windows.Forms.MaskedTextBox
        Me.LblExpDate = New System.Windows.Forms.Label
        Me.LblBatchNo = New System.Windows.Forms.Label
        Me.TxtBatchNo = New System.Windows.Forms.TextBox
        Me.LblRate = New System.Windows.Forms.Label
        Me.TxtRate = New System.Windows.Forms.TextBox
        Me.LblToBy1 = New System.Windows.Forms.Label
        Me.LblSysBatchNo = New System.Windows.Forms.Label
        Me.GBTo = New System.Windows.Forms.GroupBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.TxtItemIDTo = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.TxtQtyTo = New System.Windows.Forms.TextBox
        Me.TxtUnitTo = New System.Windows.Forms.TextBox
        Me.Label7 = New System.Windows.Forms.Label
        Me.TxtItemCodeTo = New System.Windows.Forms.TextBox
        Me.TxtItemNameTo = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.TxtItemDescTo = New System.Windows.Forms.TextBox
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.PanelStock.SuspendLayout()
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBFrom.SuspendLayout()
        Me.GBTo.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbGodown
        '
        Me.CmbGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGodown.FormattingEnabled = True
        Me.CmbGodown.Location = New System.Drawing.Point(127, 38)
        Me.CmbGodown.Name = "CmbGodown"
        Me.CmbGodown.Size = New System.Drawing.Size(118, 21)
        Me.CmbGodown.TabIndex = 1
        Me.CmbGodown.Tag = ""
        '
        'LblGodown
        '
        Me.LblGodown.AutoSize = True
        Me.LblGodown.Location = New System.Drawing.Point(23, 41)
        Me.LblGodown.Name = "LblGodown"
        Me.LblGodown.Size = New System.Drawing.Size(73, 13)
        Me.LblGodown.TabIndex = 158
        Me.LblGodown.Text = "From Godown"
        Me.LblGodown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(127, 12)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate.TabIndex = 0
        Me.DTPDate.Value = New Date(2013, 5, 15, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(23, 18)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 156
        Me.Label2.Text = "Transfer Date"
        '
        'LblCrStock
        '
        Me.LblCrStock.AutoSize = True
        Me.LblCrStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrStock.ForeColor = System.Drawing.Color.Red
        Me.LblCrStock.Location = New System.Drawing.Point(617, 76)
        Me.LblCrStock.Name = "LblCrStock"
        Me.LblCrStock.Size = New System.Drawing.Size(14, 13)
        Me.LblCrStock.TabIndex = 178
        Me.LblCrStock.Text = "0"
        Me.LblCrStock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(503, 74)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 177
        Me.Label17.Text = "Current Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'PanelStock
        '
        Me.PanelStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelStock.Controls.Add(Me.DGVStock)
        Me.PanelStock.Controls.Add(Me.Label5)
        Me.PanelStock.Location = New System.Drawing.Point(14, 76)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(727, 236)
        Me.PanelStock.TabIndex = 175
        Me.PanelStock.Visible = False
        '
        'DGVStock
        '
        Me.DGVStock.AllowUserToAddRows = False
        Me.DGVStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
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
        Me.DGVStock.TabIndex = 123
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.ForeColor = System.Drawing.Color.White
        Me.Label5.Location = New System.Drawing.Point(-4, 0)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(730, 20)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "STOCK DETAILS"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtSysBatchNo
        '
        Me.TxtSysBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSysBatchNo.Location = New System.Drawing.Point(613, 44)
        Me.TxtSysBatchNo.Name = "TxtSysBatchNo"
        Me.TxtSysBatchNo.ReadOnly = True
        Me.TxtSysBatchNo.Size = New System.Drawing.Size(70, 20)
        Me.TxtSysBatchNo.TabIndex = 85
        Me.TxtSysBatchNo.TabStop = False
        Me.TxtSysBatchNo.Tag = ""
        Me.TxtSysBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtSysBatchNo.Visible = False
        '
        'LblItemID
        '
        Me.LblItemID.Location = New System.Drawing.Point(17, 21)
        Me.LblItemID.Name = "LblItemID"
        Me.LblItemID.Size = New System.Drawing.Size(70, 20)
        Me.LblItemID.TabIndex = 25
        Me.LblItemID.Text = "Item ID"
        Me.LblItemID.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemCode
        '
        Me.LblItemCode.Location = New System.Drawing.Point(93, 21)
        Me.LblItemCode.Name = "LblItemCode"
        Me.LblItemCode.Size = New System.Drawing.Size(70, 20)
        Me.LblItemCode.TabIndex = 26
        Me.LblItemCode.Text = "Item Code"
        Me.LblItemCode.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemName
        '
        Me.LblItemName.Location = New System.Drawing.Point(169, 21)
        Me.LblItemName.Name = "LblItemName"
        Me.LblItemName.Size = New System.Drawing.Size(150, 20)
        Me.LblItemName.TabIndex = 28
        Me.LblItemName.Text = "Item Name"
        Me.LblItemName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemDesc
        '
        Me.LblItemDesc.Location = New System.Drawing.Point(325, 21)
        Me.LblItemDesc.Name = "LblItemDesc"
        Me.LblItemDesc.Size = New System.Drawing.Size(150, 20)
        Me.LblItemDesc.TabIndex = 29
        Me.LblItemDesc.Text = "Item Description"
        Me.LblItemDesc.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.Location = New System.Drawing.Point(93, 44)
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
        Me.TxtItemName.Location = New System.Drawing.Point(169, 44)
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.ReadOnly = True
        Me.TxtItemName.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemName.TabIndex = 3
        Me.TxtItemName.TabStop = False
        Me.TxtItemName.Tag = "ID"
        '
        'TxtITemID
        '
        Me.TxtITemID.BackColor = System.Drawing.Color.White
        Me.TxtITemID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtITemID.Location = New System.Drawing.Point(17, 44)
        Me.TxtITemID.Name = "TxtITemID"
        Me.TxtITemID.ReadOnly = True
        Me.TxtITemID.Size = New System.Drawing.Size(70, 20)
        Me.TxtITemID.TabIndex = 0
        Me.TxtITemID.Tag = ""
        '
        'TxtItemDesc
        '
        Me.TxtItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDesc.Location = New System.Drawing.Point(325, 44)
        Me.TxtItemDesc.Name = "TxtItemDesc"
        Me.TxtItemDesc.ReadOnly = True
        Me.TxtItemDesc.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemDesc.TabIndex = 4
        Me.TxtItemDesc.TabStop = False
        Me.TxtItemDesc.Tag = ""
        '
        'LblQty
        '
        Me.LblQty.Location = New System.Drawing.Point(481, 21)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(50, 20)
        Me.LblQty.TabIndex = 36
        Me.LblQty.Text = "Qty"
        Me.LblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Location = New System.Drawing.Point(481, 44)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(50, 20)
        Me.TxtQty.TabIndex = 1
        Me.TxtQty.Tag = ""
        Me.TxtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblUnit
        '
        Me.LblUnit.Location = New System.Drawing.Point(537, 21)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(70, 20)
        Me.LblUnit.TabIndex = 37
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUnit
        '
        Me.TxtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnit.Location = New System.Drawing.Point(537, 44)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.ReadOnly = True
        Me.TxtUnit.Size = New System.Drawing.Size(70, 20)
        Me.TxtUnit.TabIndex = 11
        Me.TxtUnit.TabStop = False
        Me.TxtUnit.Tag = ""
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(515, 281)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 4
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'GBFrom
        '
        Me.GBFrom.Controls.Add(Me.TxtExpDate)
        Me.GBFrom.Controls.Add(Me.LblExpDate)
        Me.GBFrom.Controls.Add(Me.LblBatchNo)
        Me.GBFrom.Controls.Add(Me.TxtBatchNo)
        Me.GBFrom.Controls.Add(Me.LblRate)
        Me.GBFrom.Controls.Add(Me.TxtRate)
        Me.GBFrom.Controls.Add(Me.LblToBy1)
        Me.GBFrom.Controls.Add(Me.TxtITemID)
        Me.GBFrom.Controls.Add(Me.TxtSysBatchNo)
        Me.GBFrom.Controls.Add(Me.LblUnit)
        Me.GBFrom.Controls.Add(Me.LblSysBatchNo)
        Me.GBFrom.Controls.Add(Me.TxtQty)
        Me.GBFrom.Controls.Add(Me.TxtUnit)
        Me.GBFrom.Controls.Add(Me.LblQty)
        Me.GBFrom.Controls.Add(Me.TxtItemCode)
        Me.GBFrom.Controls.Add(Me.TxtItemName)
        Me.GBFrom.Controls.Add(Me.LblItemDesc)
        Me.GBFrom.Controls.Add(Me.LblItemName)
        Me.GBFrom.Controls.Add(Me.TxtItemDesc)
        Me.GBFrom.Controls.Add(Me.LblItemCode)
        Me.GBFrom.Controls.Add(Me.LblItemID)
        Me.GBFrom.Location = New System.Drawing.Point(22, 90)
        Me.GBFrom.Name = "GBFrom"
        Me.GBFrom.Size = New System.Drawing.Size(614, 82)
        Me.GBFrom.TabIndex = 2
        Me.GBFrom.TabStop = False
        '
        'TxtExpDate
        '
        Me.TxtExpDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpDate.Location = New System.Drawing.Point(871, 44)
        Me.TxtExpDate.Mask = "00/00/0000"
        Me.TxtExpDate.Name = "TxtExpDate"
        Me.TxtExpDate.Size = New System.Drawing.Size(100, 20)
        Me.TxtExpDate.TabIndex = 224
        Me.TxtExpDate.ValidatingType = GetType(Date)
        '
        'LblExpDate
        '
        Me.LblExpDate.Location = New System.Drawing.Point(871, 21)
        Me.LblExpDate.Name = "LblExpDate"
        Me.LblExpDate.Size = New System.Drawing.Size(94, 20)
        Me.LblExpDate.TabIndex = 226
        Me.LblExpDate.Text = "Exp. Date"
        Me.LblExpDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBatchNo
        '
        Me.LblBatchNo.Location = New System.Drawing.Point(765, 21)
        Me.LblBatchNo.Name = "LblBatchNo"
        Me.LblBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.LblBatchNo.TabIndex = 225
        Me.LblBatchNo.Text = "Batch No"
        Me.LblBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBatchNo.Location = New System.Drawing.Point(765, 44)
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtBatchNo.TabIndex = 223
        Me.TxtBatchNo.TabStop = False
        Me.TxtBatchNo.Tag = ""
        Me.TxtBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblRate
        '
        Me.LblRate.Location = New System.Drawing.Point(689, 21)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(70, 20)
        Me.LblRate.TabIndex = 222
        Me.LblRate.Text = "Rate"
        Me.LblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(689, 44)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.ReadOnly = True
        Me.TxtRate.Size = New System.Drawing.Size(70, 20)
        Me.TxtRate.TabIndex = 221
        Me.TxtRate.TabStop = False
        Me.TxtRate.Tag = ""
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblToBy1
        '
        Me.LblToBy1.AutoSize = True
        Me.LblToBy1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblToBy1.ForeColor = System.Drawing.Color.Red
        Me.LblToBy1.Location = New System.Drawing.Point(6, -2)
        Me.LblToBy1.Name = "LblToBy1"
        Me.LblToBy1.Size = New System.Drawing.Size(91, 20)
        Me.LblToBy1.TabIndex = 220
        Me.LblToBy1.Tag = "From Item"
        Me.LblToBy1.Text = "From Item"
        Me.LblToBy1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblSysBatchNo
        '
        Me.LblSysBatchNo.Location = New System.Drawing.Point(613, 21)
        Me.LblSysBatchNo.Name = "LblSysBatchNo"
        Me.LblSysBatchNo.Size = New System.Drawing.Size(70, 20)
        Me.LblSysBatchNo.TabIndex = 85
        Me.LblSysBatchNo.Text = "SysBatchNo"
        Me.LblSysBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.LblSysBatchNo.Visible = False
        '
        'GBTo
        '
        Me.GBTo.Controls.Add(Me.Label3)
        Me.GBTo.Controls.Add(Me.TxtItemIDTo)
        Me.GBTo.Controls.Add(Me.Label4)
        Me.GBTo.Controls.Add(Me.TxtQtyTo)
        Me.GBTo.Controls.Add(Me.TxtUnitTo)
        Me.GBTo.Controls.Add(Me.Label7)
        Me.GBTo.Controls.Add(Me.TxtItemCodeTo)
        Me.GBTo.Controls.Add(Me.TxtItemNameTo)
        Me.GBTo.Controls.Add(Me.Label8)
        Me.GBTo.Controls.Add(Me.Label9)
        Me.GBTo.Controls.Add(Me.TxtItemDescTo)
        Me.GBTo.Controls.Add(Me.Label10)
        Me.GBTo.Controls.Add(Me.Label11)
        Me.GBTo.Location = New System.Drawing.Point(22, 193)
        Me.GBTo.Name = "GBTo"
        Me.GBTo.Size = New System.Drawing.Size(614, 82)
        Me.GBTo.TabIndex = 3
        Me.GBTo.TabStop = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.ForeColor = System.Drawing.Color.Red
        Me.Label3.Location = New System.Drawing.Point(6, -2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(70, 20)
        Me.Label3.TabIndex = 220
        Me.Label3.Tag = "To Item"
        Me.Label3.Text = "To Item"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtItemIDTo
        '
        Me.TxtItemIDTo.BackColor = System.Drawing.Color.White
        Me.TxtItemIDTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemIDTo.Location = New System.Drawing.Point(17, 44)
        Me.TxtItemIDTo.Name = "TxtItemIDTo"
        Me.TxtItemIDTo.ReadOnly = True
        Me.TxtItemIDTo.Size = New System.Drawing.Size(70, 20)
        Me.TxtItemIDTo.TabIndex = 0
        Me.TxtItemIDTo.Tag = ""
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(537, 21)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(70, 20)
        Me.Label4.TabIndex = 37
        Me.Label4.Text = "Unit"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtQtyTo
        '
        Me.TxtQtyTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQtyTo.Location = New System.Drawing.Point(481, 44)
        Me.TxtQtyTo.Name = "TxtQtyTo"
        Me.TxtQtyTo.Size = New System.Drawing.Size(50, 20)
        Me.TxtQtyTo.TabIndex = 1
        Me.TxtQtyTo.Tag = ""
        Me.TxtQtyTo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtUnitTo
        '
        Me.TxtUnitTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnitTo.Location = New System.Drawing.Point(537, 44)
        Me.TxtUnitTo.Name = "TxtUnitTo"
        Me.TxtUnitTo.ReadOnly = True
        Me.TxtUnitTo.Size = New System.Drawing.Size(70, 20)
        Me.TxtUnitTo.TabIndex = 11
        Me.TxtUnitTo.TabStop = False
        Me.TxtUnitTo.Tag = ""
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(481, 21)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(50, 20)
        Me.Label7.TabIndex = 36
        Me.Label7.Text = "Qty"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItemCodeTo
        '
        Me.TxtItemCodeTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCodeTo.Location = New System.Drawing.Point(93, 44)
        Me.TxtItemCodeTo.Name = "TxtItemCodeTo"
        Me.TxtItemCodeTo.ReadOnly = True
        Me.TxtItemCodeTo.Size = New System.Drawing.Size(70, 20)
        Me.TxtItemCodeTo.TabIndex = 1
        Me.TxtItemCodeTo.TabStop = False
        Me.TxtItemCodeTo.Tag = ""
        '
        'TxtItemNameTo
        '
        Me.TxtItemNameTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemNameTo.Location = New System.Drawing.Point(169, 44)
        Me.TxtItemNameTo.Name = "TxtItemNameTo"
        Me.TxtItemNameTo.ReadOnly = True
        Me.TxtItemNameTo.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemNameTo.TabIndex = 3
        Me.TxtItemNameTo.TabStop = False
        Me.TxtItemNameTo.Tag = "ID"
        '
        'Label8
        '
        Me.Label8.Location = New System.Drawing.Point(325, 21)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(150, 20)
        Me.Label8.TabIndex = 29
        Me.Label8.Text = "Item Description"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label9
        '
        Me.Label9.Location = New System.Drawing.Point(169, 21)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(150, 20)
        Me.Label9.TabIndex = 28
        Me.Label9.Text = "Item Name"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItemDescTo
        '
        Me.TxtItemDescTo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDescTo.Location = New System.Drawing.Point(325, 44)
        Me.TxtItemDescTo.Name = "TxtItemDescTo"
        Me.TxtItemDescTo.ReadOnly = True
        Me.TxtItemDescTo.Size = New System.Drawing.Size(150, 20)
        Me.TxtItemDescTo.TabIndex = 4
        Me.TxtItemDescTo.TabStop = False
        Me.TxtItemDescTo.Tag = ""
        '
        'Label10
        '
        Me.Label10.Location = New System.Drawing.Point(93, 21)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(70, 20)
        Me.Label10.TabIndex = 26
        Me.Label10.Text = "Item Code"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(17, 21)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(70, 20)
        Me.Label11.TabIndex = 25
        Me.Label11.Text = "Item ID"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmUnitConvert
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(749, 328)
        Me.Controls.Add(Me.PanelStock)
        Me.Controls.Add(Me.GBTo)
        Me.Controls.Add(Me.GBFrom)
        Me.Controls.Add(Me.LblCrStock)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbGodown)
        Me.Controls.Add(Me.LblGodown)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmUnitConvert"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Unit Convert"
        Me.PanelStock.ResumeLayout(False)
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBFrom.ResumeLayout(False)
        Me.GBFrom.PerformLayout()
        Me.GBTo.ResumeLayout(False)
        Me.GBTo.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbGodown As System.Windows.Forms.ComboBox
    Friend WithEvents LblGodown As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblCrStock As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents DGVStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TxtSysBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents LblItemID As System.Windows.Forms.Label
    Friend WithEvents LblItemCode As System.Windows.Forms.Label
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents LblItemDesc As System.Windows.Forms.Label
    Friend WithEvents TxtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemName As System.Windows.Forms.TextBox
    Friend WithEvents TxtITemID As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents TxtUnit As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents GBFrom As System.Windows.Forms.GroupBox
    Friend WithEvents LblToBy1 As System.Windows.Forms.Label
    Friend WithEvents GBTo As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtItemIDTo As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TxtQtyTo As System.Windows.Forms.TextBox
    Friend WithEvents TxtUnitTo As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtItemCodeTo As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemNameTo As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtItemDescTo As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents LblSysBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtExpDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblExpDate As System.Windows.Forms.Label
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtBatchNo As System.Windows.Forms.TextBox
End Class
