<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmStockTransfer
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbFromGodown = New System.Windows.Forms.ComboBox()
        Me.LblGodown = New System.Windows.Forms.Label()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtEntryNo = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbToGodown = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtRemark = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.PanelStock = New System.Windows.Forms.Panel()
        Me.DGVStock = New System.Windows.Forms.DataGridView()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.TxtRwNo = New System.Windows.Forms.TextBox()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel()
        Me.TxtSysBatchNo = New System.Windows.Forms.TextBox()
        Me.LblSysBatchNo = New System.Windows.Forms.Label()
        Me.TxtUNO = New System.Windows.Forms.TextBox()
        Me.LblUno = New System.Windows.Forms.Label()
        Me.TxtExpDate = New System.Windows.Forms.MaskedTextBox()
        Me.LblExpDate = New System.Windows.Forms.Label()
        Me.LblBatchNo = New System.Windows.Forms.Label()
        Me.TxtModel = New System.Windows.Forms.TextBox()
        Me.TxtItemSize = New System.Windows.Forms.TextBox()
        Me.TxtColour = New System.Windows.Forms.TextBox()
        Me.TxtPackingSize = New System.Windows.Forms.TextBox()
        Me.TxtCompany = New System.Windows.Forms.TextBox()
        Me.LblItemID = New System.Windows.Forms.Label()
        Me.LblItemCode = New System.Windows.Forms.Label()
        Me.LblBrandName = New System.Windows.Forms.Label()
        Me.LblItemName = New System.Windows.Forms.Label()
        Me.LblItemDesc = New System.Windows.Forms.Label()
        Me.LblItemType = New System.Windows.Forms.Label()
        Me.LblCompany = New System.Windows.Forms.Label()
        Me.LblPackingSize = New System.Windows.Forms.Label()
        Me.LblColour = New System.Windows.Forms.Label()
        Me.LblItemSize = New System.Windows.Forms.Label()
        Me.LblModelNo = New System.Windows.Forms.Label()
        Me.TxtItemCode = New System.Windows.Forms.TextBox()
        Me.TxtItemName = New System.Windows.Forms.TextBox()
        Me.TxtBrandName = New System.Windows.Forms.TextBox()
        Me.TxtITemID = New System.Windows.Forms.TextBox()
        Me.TxtItemDesc = New System.Windows.Forms.TextBox()
        Me.TxtItemType = New System.Windows.Forms.TextBox()
        Me.LblQty = New System.Windows.Forms.Label()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.LblUnit = New System.Windows.Forms.Label()
        Me.TxtUnit = New System.Windows.Forms.TextBox()
        Me.LblRate = New System.Windows.Forms.Label()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.TxtBatchNo = New System.Windows.Forms.TextBox()
        Me.LblCrStock = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelStock.SuspendLayout()
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'CmbFromGodown
        '
        Me.CmbFromGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFromGodown.FormattingEnabled = True
        Me.CmbFromGodown.Location = New System.Drawing.Point(114, 38)
        Me.CmbFromGodown.Name = "CmbFromGodown"
        Me.CmbFromGodown.Size = New System.Drawing.Size(118, 21)
        Me.CmbFromGodown.TabIndex = 1
        Me.CmbFromGodown.Tag = ""
        '
        'LblGodown
        '
        Me.LblGodown.AutoSize = True
        Me.LblGodown.Location = New System.Drawing.Point(35, 41)
        Me.LblGodown.Name = "LblGodown"
        Me.LblGodown.Size = New System.Drawing.Size(73, 13)
        Me.LblGodown.TabIndex = 152
        Me.LblGodown.Text = "From Godown"
        Me.LblGodown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'DTPDate
        '
        Me.DTPDate.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate.Location = New System.Drawing.Point(406, 12)
        Me.DTPDate.Name = "DTPDate"
        Me.DTPDate.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate.TabIndex = 0
        Me.DTPDate.Value = New Date(2013, 5, 15, 0, 0, 0, 0)
        '
        'TxtEntryNo
        '
        Me.TxtEntryNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtEntryNo.Location = New System.Drawing.Point(114, 12)
        Me.TxtEntryNo.Name = "TxtEntryNo"
        Me.TxtEntryNo.ReadOnly = True
        Me.TxtEntryNo.Size = New System.Drawing.Size(70, 20)
        Me.TxtEntryNo.TabIndex = 151
        Me.TxtEntryNo.TabStop = False
        Me.TxtEntryNo.Tag = ""
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(35, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 13)
        Me.Label1.TabIndex = 149
        Me.Label1.Text = "Entry No"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(332, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(72, 13)
        Me.Label2.TabIndex = 150
        Me.Label2.Text = "Transfer Date"
        '
        'CmbToGodown
        '
        Me.CmbToGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbToGodown.FormattingEnabled = True
        Me.CmbToGodown.Location = New System.Drawing.Point(406, 38)
        Me.CmbToGodown.Name = "CmbToGodown"
        Me.CmbToGodown.Size = New System.Drawing.Size(118, 21)
        Me.CmbToGodown.TabIndex = 2
        Me.CmbToGodown.Tag = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(334, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(63, 13)
        Me.Label3.TabIndex = 154
        Me.Label3.Text = "To Godown"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRemark
        '
        Me.TxtRemark.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRemark.Location = New System.Drawing.Point(114, 65)
        Me.TxtRemark.Multiline = True
        Me.TxtRemark.Name = "TxtRemark"
        Me.TxtRemark.Size = New System.Drawing.Size(410, 53)
        Me.TxtRemark.TabIndex = 3
        Me.TxtRemark.Tag = ""
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(34, 67)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(44, 13)
        Me.Label13.TabIndex = 156
        Me.Label13.Text = "Remark"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(12, 218)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(964, 180)
        Me.DGV1.TabIndex = 159
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Location = New System.Drawing.Point(915, 135)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(61, 72)
        Me.BtnAdd.TabIndex = 5
        Me.BtnAdd.Text = "ADD"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'PanelStock
        '
        Me.PanelStock.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelStock.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelStock.Controls.Add(Me.DGVStock)
        Me.PanelStock.Controls.Add(Me.Label5)
        Me.PanelStock.Location = New System.Drawing.Point(154, 209)
        Me.PanelStock.Name = "PanelStock"
        Me.PanelStock.Size = New System.Drawing.Size(727, 224)
        Me.PanelStock.TabIndex = 163
        Me.PanelStock.Visible = False
        '
        'DGVStock
        '
        Me.DGVStock.AllowUserToAddRows = False
        Me.DGVStock.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVStock.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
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
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(855, 419)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 6
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'TxtRwNo
        '
        Me.TxtRwNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRwNo.Location = New System.Drawing.Point(606, 109)
        Me.TxtRwNo.Name = "TxtRwNo"
        Me.TxtRwNo.ReadOnly = True
        Me.TxtRwNo.Size = New System.Drawing.Size(70, 20)
        Me.TxtRwNo.TabIndex = 168
        Me.TxtRwNo.TabStop = False
        Me.TxtRwNo.Tag = ""
        Me.TxtRwNo.Visible = False
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TableLayoutPanel2)
        Me.Panel1.Location = New System.Drawing.Point(12, 135)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(898, 72)
        Me.Panel1.TabIndex = 4
        Me.Panel1.TabStop = True
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.ColumnCount = 19
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 113.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.Controls.Add(Me.TxtSysBatchNo, 17, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblSysBatchNo, 17, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtUNO, 16, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblUno, 16, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtExpDate, 12, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblExpDate, 12, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblBatchNo, 11, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtModel, 10, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemSize, 9, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtColour, 8, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtPackingSize, 7, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtCompany, 6, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemID, 0, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemCode, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblBrandName, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemName, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemDesc, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemType, 5, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblCompany, 6, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblPackingSize, 7, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblColour, 8, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblItemSize, 9, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.LblModelNo, 10, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemCode, 1, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemName, 3, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtBrandName, 2, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtITemID, 0, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemDesc, 4, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtItemType, 5, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblQty, 13, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtQty, 13, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblUnit, 14, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtUnit, 14, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.LblRate, 15, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtRate, 15, 1)
        Me.TableLayoutPanel2.Controls.Add(Me.TxtBatchNo, 11, 1)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(4, 3)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 2
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 22.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(1903, 49)
        Me.TableLayoutPanel2.TabIndex = 0
        Me.TableLayoutPanel2.TabStop = True
        '
        'TxtSysBatchNo
        '
        Me.TxtSysBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSysBatchNo.Location = New System.Drawing.Point(1735, 23)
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
        Me.LblSysBatchNo.Location = New System.Drawing.Point(1735, 0)
        Me.LblSysBatchNo.Name = "LblSysBatchNo"
        Me.LblSysBatchNo.Size = New System.Drawing.Size(70, 20)
        Me.LblSysBatchNo.TabIndex = 85
        Me.LblSysBatchNo.Text = "SysBatchNo"
        Me.LblSysBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUNO
        '
        Me.TxtUNO.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUNO.Location = New System.Drawing.Point(1679, 23)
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
        Me.LblUno.Location = New System.Drawing.Point(1679, 0)
        Me.LblUno.Name = "LblUno"
        Me.LblUno.Size = New System.Drawing.Size(50, 20)
        Me.LblUno.TabIndex = 84
        Me.LblUno.Text = "UNO"
        Me.LblUno.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtExpDate
        '
        Me.TxtExpDate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtExpDate.Location = New System.Drawing.Point(1365, 23)
        Me.TxtExpDate.Mask = "00/00/0000"
        Me.TxtExpDate.Name = "TxtExpDate"
        Me.TxtExpDate.Size = New System.Drawing.Size(100, 20)
        Me.TxtExpDate.TabIndex = 2
        Me.TxtExpDate.ValidatingType = GetType(Date)
        '
        'LblExpDate
        '
        Me.LblExpDate.Location = New System.Drawing.Point(1365, 0)
        Me.LblExpDate.Name = "LblExpDate"
        Me.LblExpDate.Size = New System.Drawing.Size(94, 20)
        Me.LblExpDate.TabIndex = 109
        Me.LblExpDate.Text = "Exp. Date"
        Me.LblExpDate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblBatchNo
        '
        Me.LblBatchNo.Location = New System.Drawing.Point(1259, 0)
        Me.LblBatchNo.Name = "LblBatchNo"
        Me.LblBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.LblBatchNo.TabIndex = 107
        Me.LblBatchNo.Text = "Batch No"
        Me.LblBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtModel
        '
        Me.TxtModel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtModel.Location = New System.Drawing.Point(1153, 23)
        Me.TxtModel.Name = "TxtModel"
        Me.TxtModel.ReadOnly = True
        Me.TxtModel.Size = New System.Drawing.Size(100, 20)
        Me.TxtModel.TabIndex = 9
        Me.TxtModel.TabStop = False
        Me.TxtModel.Tag = ""
        '
        'TxtItemSize
        '
        Me.TxtItemSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemSize.Location = New System.Drawing.Point(1047, 23)
        Me.TxtItemSize.Name = "TxtItemSize"
        Me.TxtItemSize.ReadOnly = True
        Me.TxtItemSize.Size = New System.Drawing.Size(100, 20)
        Me.TxtItemSize.TabIndex = 8
        Me.TxtItemSize.TabStop = False
        Me.TxtItemSize.Tag = ""
        '
        'TxtColour
        '
        Me.TxtColour.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtColour.Location = New System.Drawing.Point(941, 23)
        Me.TxtColour.Name = "TxtColour"
        Me.TxtColour.ReadOnly = True
        Me.TxtColour.Size = New System.Drawing.Size(100, 20)
        Me.TxtColour.TabIndex = 7
        Me.TxtColour.TabStop = False
        Me.TxtColour.Tag = ""
        '
        'TxtPackingSize
        '
        Me.TxtPackingSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPackingSize.Location = New System.Drawing.Point(835, 23)
        Me.TxtPackingSize.Name = "TxtPackingSize"
        Me.TxtPackingSize.ReadOnly = True
        Me.TxtPackingSize.Size = New System.Drawing.Size(100, 20)
        Me.TxtPackingSize.TabIndex = 6
        Me.TxtPackingSize.TabStop = False
        Me.TxtPackingSize.Tag = ""
        '
        'TxtCompany
        '
        Me.TxtCompany.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCompany.Location = New System.Drawing.Point(729, 23)
        Me.TxtCompany.Name = "TxtCompany"
        Me.TxtCompany.ReadOnly = True
        Me.TxtCompany.Size = New System.Drawing.Size(100, 20)
        Me.TxtCompany.TabIndex = 5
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
        Me.LblCompany.Location = New System.Drawing.Point(729, 0)
        Me.LblCompany.Name = "LblCompany"
        Me.LblCompany.Size = New System.Drawing.Size(100, 20)
        Me.LblCompany.TabIndex = 31
        Me.LblCompany.Text = "Company"
        Me.LblCompany.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblPackingSize
        '
        Me.LblPackingSize.Location = New System.Drawing.Point(835, 0)
        Me.LblPackingSize.Name = "LblPackingSize"
        Me.LblPackingSize.Size = New System.Drawing.Size(100, 20)
        Me.LblPackingSize.TabIndex = 32
        Me.LblPackingSize.Text = "Packing Size"
        Me.LblPackingSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblColour
        '
        Me.LblColour.Location = New System.Drawing.Point(941, 0)
        Me.LblColour.Name = "LblColour"
        Me.LblColour.Size = New System.Drawing.Size(100, 20)
        Me.LblColour.TabIndex = 33
        Me.LblColour.Text = "Colour"
        Me.LblColour.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblItemSize
        '
        Me.LblItemSize.Location = New System.Drawing.Point(1047, 0)
        Me.LblItemSize.Name = "LblItemSize"
        Me.LblItemSize.Size = New System.Drawing.Size(100, 20)
        Me.LblItemSize.TabIndex = 34
        Me.LblItemSize.Text = "Item Size"
        Me.LblItemSize.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblModelNo
        '
        Me.LblModelNo.Location = New System.Drawing.Point(1153, 0)
        Me.LblModelNo.Name = "LblModelNo"
        Me.LblModelNo.Size = New System.Drawing.Size(100, 20)
        Me.LblModelNo.TabIndex = 35
        Me.LblModelNo.Text = "Model No"
        Me.LblModelNo.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.Location = New System.Drawing.Point(79, 23)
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
        Me.TxtItemName.Location = New System.Drawing.Point(311, 23)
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
        Me.TxtBrandName.Location = New System.Drawing.Point(155, 23)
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
        Me.TxtITemID.Location = New System.Drawing.Point(3, 23)
        Me.TxtITemID.Name = "TxtITemID"
        Me.TxtITemID.ReadOnly = True
        Me.TxtITemID.Size = New System.Drawing.Size(70, 20)
        Me.TxtITemID.TabIndex = 0
        Me.TxtITemID.Tag = ""
        '
        'TxtItemDesc
        '
        Me.TxtItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDesc.Location = New System.Drawing.Point(467, 23)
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
        Me.TxtItemType.Location = New System.Drawing.Point(623, 23)
        Me.TxtItemType.Name = "TxtItemType"
        Me.TxtItemType.ReadOnly = True
        Me.TxtItemType.Size = New System.Drawing.Size(100, 20)
        Me.TxtItemType.TabIndex = 4
        Me.TxtItemType.TabStop = False
        Me.TxtItemType.Tag = ""
        '
        'LblQty
        '
        Me.LblQty.Location = New System.Drawing.Point(1471, 0)
        Me.LblQty.Name = "LblQty"
        Me.LblQty.Size = New System.Drawing.Size(50, 20)
        Me.LblQty.TabIndex = 36
        Me.LblQty.Text = "Qty"
        Me.LblQty.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Location = New System.Drawing.Point(1471, 23)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(50, 20)
        Me.TxtQty.TabIndex = 3
        Me.TxtQty.Tag = ""
        Me.TxtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblUnit
        '
        Me.LblUnit.Location = New System.Drawing.Point(1527, 0)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(70, 20)
        Me.LblUnit.TabIndex = 37
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUnit
        '
        Me.TxtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnit.Location = New System.Drawing.Point(1527, 23)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.ReadOnly = True
        Me.TxtUnit.Size = New System.Drawing.Size(70, 20)
        Me.TxtUnit.TabIndex = 11
        Me.TxtUnit.TabStop = False
        Me.TxtUnit.Tag = ""
        '
        'LblRate
        '
        Me.LblRate.Location = New System.Drawing.Point(1603, 0)
        Me.LblRate.Name = "LblRate"
        Me.LblRate.Size = New System.Drawing.Size(70, 20)
        Me.LblRate.TabIndex = 38
        Me.LblRate.Text = "Rate"
        Me.LblRate.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(1603, 23)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.ReadOnly = True
        Me.TxtRate.Size = New System.Drawing.Size(70, 20)
        Me.TxtRate.TabIndex = 4
        Me.TxtRate.TabStop = False
        Me.TxtRate.Tag = ""
        Me.TxtRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtBatchNo.Location = New System.Drawing.Point(1259, 23)
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtBatchNo.TabIndex = 1
        Me.TxtBatchNo.Tag = ""
        Me.TxtBatchNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCrStock
        '
        Me.LblCrStock.AutoSize = True
        Me.LblCrStock.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrStock.ForeColor = System.Drawing.Color.Red
        Me.LblCrStock.Location = New System.Drawing.Point(875, 11)
        Me.LblCrStock.Name = "LblCrStock"
        Me.LblCrStock.Size = New System.Drawing.Size(14, 13)
        Me.LblCrStock.TabIndex = 170
        Me.LblCrStock.Text = "0"
        Me.LblCrStock.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.ForeColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label17.Location = New System.Drawing.Point(761, 9)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(72, 13)
        Me.Label17.TabIndex = 169
        Me.Label17.Text = "Current Stock"
        Me.Label17.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmStockTransfer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(987, 459)
        Me.Controls.Add(Me.LblCrStock)
        Me.Controls.Add(Me.Label17)
        Me.Controls.Add(Me.PanelStock)
        Me.Controls.Add(Me.TxtRwNo)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.TxtRemark)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CmbToGodown)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbFromGodown)
        Me.Controls.Add(Me.LblGodown)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtEntryNo)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmStockTransfer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Stock Transfer"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelStock.ResumeLayout(False)
        CType(Me.DGVStock, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbFromGodown As System.Windows.Forms.ComboBox
    Friend WithEvents LblGodown As System.Windows.Forms.Label
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtEntryNo As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbToGodown As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtRemark As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents PanelStock As System.Windows.Forms.Panel
    Friend WithEvents DGVStock As System.Windows.Forms.DataGridView
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents TxtRwNo As System.Windows.Forms.TextBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TableLayoutPanel2 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents TxtSysBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents LblSysBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtUNO As System.Windows.Forms.TextBox
    Friend WithEvents LblUno As System.Windows.Forms.Label
    Friend WithEvents TxtExpDate As System.Windows.Forms.MaskedTextBox
    Friend WithEvents LblExpDate As System.Windows.Forms.Label
    Friend WithEvents LblBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtModel As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemSize As System.Windows.Forms.TextBox
    Friend WithEvents TxtColour As System.Windows.Forms.TextBox
    Friend WithEvents TxtPackingSize As System.Windows.Forms.TextBox
    Friend WithEvents TxtCompany As System.Windows.Forms.TextBox
    Friend WithEvents LblItemID As System.Windows.Forms.Label
    Friend WithEvents LblItemCode As System.Windows.Forms.Label
    Friend WithEvents LblBrandName As System.Windows.Forms.Label
    Friend WithEvents LblItemName As System.Windows.Forms.Label
    Friend WithEvents LblItemDesc As System.Windows.Forms.Label
    Friend WithEvents LblItemType As System.Windows.Forms.Label
    Friend WithEvents LblCompany As System.Windows.Forms.Label
    Friend WithEvents LblPackingSize As System.Windows.Forms.Label
    Friend WithEvents LblColour As System.Windows.Forms.Label
    Friend WithEvents LblItemSize As System.Windows.Forms.Label
    Friend WithEvents LblModelNo As System.Windows.Forms.Label
    Friend WithEvents TxtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemName As System.Windows.Forms.TextBox
    Friend WithEvents TxtBrandName As System.Windows.Forms.TextBox
    Friend WithEvents TxtITemID As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents TxtItemType As System.Windows.Forms.TextBox
    Friend WithEvents LblQty As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents TxtUnit As System.Windows.Forms.TextBox
    Friend WithEvents LblRate As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents TxtBatchNo As System.Windows.Forms.TextBox
    Friend WithEvents LblCrStock As System.Windows.Forms.Label
    Friend WithEvents Label17 As System.Windows.Forms.Label
End Class
