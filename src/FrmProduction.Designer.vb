<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmProduction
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
        Me.TxtItemName1 = New System.Windows.Forms.TextBox()
        Me.BtnItemCode1 = New System.Windows.Forms.Button()
        Me.TxtItemID1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.TxtProdID = New System.Windows.Forms.TextBox()
        Me.DTPDate = New System.Windows.Forms.DateTimePicker()
        Me.TxtMachine = New System.Windows.Forms.TextBox()
        Me.BtnMachine = New System.Windows.Forms.Button()
        Me.TxtMCode = New System.Windows.Forms.TextBox()
        Me.TxtOPName = New System.Windows.Forms.TextBox()
        Me.BtnOperator = New System.Windows.Forms.Button()
        Me.TxtOpCode = New System.Windows.Forms.TextBox()
        Me.DtpSTTime = New System.Windows.Forms.DateTimePicker()
        Me.DTPEnTime = New System.Windows.Forms.DateTimePicker()
        Me.TxtDuration = New System.Windows.Forms.TextBox()
        Me.TxtProduceQty = New System.Windows.Forms.TextBox()
        Me.TxtRejectedQty = New System.Windows.Forms.TextBox()
        Me.TxtFinalQty = New System.Windows.Forms.TextBox()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.LnkGenrate = New System.Windows.Forms.LinkLabel()
        Me.CmbFromGodown = New System.Windows.Forms.ComboBox()
        Me.LblGodown = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TxtProdAmt = New System.Windows.Forms.TextBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.TabControl1 = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.DGVC = New System.Windows.Forms.DataGridView()
        Me.TxtRawMaterialAmt = New System.Windows.Forms.TextBox()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.TxtConsumAmt = New System.Windows.Forms.TextBox()
        Me.Label15 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        CType(Me.DGVC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtItemName1
        '
        Me.TxtItemName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName1.Location = New System.Drawing.Point(240, 45)
        Me.TxtItemName1.Name = "TxtItemName1"
        Me.TxtItemName1.ReadOnly = True
        Me.TxtItemName1.Size = New System.Drawing.Size(392, 20)
        Me.TxtItemName1.TabIndex = 116
        Me.TxtItemName1.TabStop = False
        Me.TxtItemName1.Tag = ""
        '
        'BtnItemCode1
        '
        Me.BtnItemCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItemCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItemCode1.Location = New System.Drawing.Point(203, 45)
        Me.BtnItemCode1.Name = "BtnItemCode1"
        Me.BtnItemCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnItemCode1.TabIndex = 1
        Me.BtnItemCode1.Text = "---"
        Me.BtnItemCode1.UseVisualStyleBackColor = True
        '
        'TxtItemID1
        '
        Me.TxtItemID1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemID1.Location = New System.Drawing.Point(150, 45)
        Me.TxtItemID1.Name = "TxtItemID1"
        Me.TxtItemID1.ReadOnly = True
        Me.TxtItemID1.Size = New System.Drawing.Size(47, 20)
        Me.TxtItemID1.TabIndex = 115
        Me.TxtItemID1.TabStop = False
        Me.TxtItemID1.Tag = "Manufacturing Item"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(40, 47)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 114
        Me.Label5.Text = "Manufacturing Item"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(40, 14)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 13)
        Me.Label1.TabIndex = 117
        Me.Label1.Text = "Production ID"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(316, 14)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(84, 13)
        Me.Label2.TabIndex = 118
        Me.Label2.Text = "Production Date"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(40, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(76, 13)
        Me.Label3.TabIndex = 119
        Me.Label3.Text = "Machine Code"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(40, 115)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(48, 13)
        Me.Label4.TabIndex = 120
        Me.Label4.Text = "Operator"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(40, 147)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(55, 13)
        Me.Label6.TabIndex = 121
        Me.Label6.Text = "Start Time"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(316, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(52, 13)
        Me.Label7.TabIndex = 122
        Me.Label7.Text = "End Time"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(566, 147)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(74, 13)
        Me.Label8.TabIndex = 123
        Me.Label8.Text = "Total Duration"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(40, 177)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(66, 13)
        Me.Label9.TabIndex = 124
        Me.Label9.Text = "Produce Qty"
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(316, 177)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(69, 13)
        Me.Label10.TabIndex = 125
        Me.Label10.Text = "Rejected Qty"
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(566, 177)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(51, 13)
        Me.Label11.TabIndex = 126
        Me.Label11.Text = "Final  Qty"
        '
        'TxtProdID
        '
        Me.TxtProdID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProdID.Location = New System.Drawing.Point(150, 12)
        Me.TxtProdID.Name = "TxtProdID"
        Me.TxtProdID.ReadOnly = True
        Me.TxtProdID.Size = New System.Drawing.Size(84, 20)
        Me.TxtProdID.TabIndex = 127
        Me.TxtProdID.TabStop = False
        Me.TxtProdID.Tag = ""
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
        'TxtMachine
        '
        Me.TxtMachine.BackColor = System.Drawing.SystemColors.Control
        Me.TxtMachine.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMachine.Location = New System.Drawing.Point(240, 78)
        Me.TxtMachine.Name = "TxtMachine"
        Me.TxtMachine.ReadOnly = True
        Me.TxtMachine.Size = New System.Drawing.Size(392, 20)
        Me.TxtMachine.TabIndex = 131
        Me.TxtMachine.TabStop = False
        Me.TxtMachine.Tag = ""
        '
        'BtnMachine
        '
        Me.BtnMachine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnMachine.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnMachine.Location = New System.Drawing.Point(203, 78)
        Me.BtnMachine.Name = "BtnMachine"
        Me.BtnMachine.Size = New System.Drawing.Size(31, 20)
        Me.BtnMachine.TabIndex = 2
        Me.BtnMachine.Text = "---"
        Me.BtnMachine.UseVisualStyleBackColor = True
        '
        'TxtMCode
        '
        Me.TxtMCode.BackColor = System.Drawing.SystemColors.Control
        Me.TxtMCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMCode.Location = New System.Drawing.Point(150, 78)
        Me.TxtMCode.Name = "TxtMCode"
        Me.TxtMCode.ReadOnly = True
        Me.TxtMCode.Size = New System.Drawing.Size(47, 20)
        Me.TxtMCode.TabIndex = 130
        Me.TxtMCode.TabStop = False
        Me.TxtMCode.Tag = "Machine Code"
        '
        'TxtOPName
        '
        Me.TxtOPName.BackColor = System.Drawing.SystemColors.Control
        Me.TxtOPName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOPName.Location = New System.Drawing.Point(240, 111)
        Me.TxtOPName.Name = "TxtOPName"
        Me.TxtOPName.ReadOnly = True
        Me.TxtOPName.Size = New System.Drawing.Size(392, 20)
        Me.TxtOPName.TabIndex = 134
        Me.TxtOPName.TabStop = False
        Me.TxtOPName.Tag = ""
        '
        'BtnOperator
        '
        Me.BtnOperator.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnOperator.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnOperator.Location = New System.Drawing.Point(203, 111)
        Me.BtnOperator.Name = "BtnOperator"
        Me.BtnOperator.Size = New System.Drawing.Size(31, 20)
        Me.BtnOperator.TabIndex = 3
        Me.BtnOperator.Text = "---"
        Me.BtnOperator.UseVisualStyleBackColor = True
        '
        'TxtOpCode
        '
        Me.TxtOpCode.BackColor = System.Drawing.SystemColors.Control
        Me.TxtOpCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOpCode.Location = New System.Drawing.Point(150, 111)
        Me.TxtOpCode.Name = "TxtOpCode"
        Me.TxtOpCode.ReadOnly = True
        Me.TxtOpCode.Size = New System.Drawing.Size(47, 20)
        Me.TxtOpCode.TabIndex = 133
        Me.TxtOpCode.TabStop = False
        Me.TxtOpCode.Tag = "Operator"
        '
        'DtpSTTime
        '
        Me.DtpSTTime.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DtpSTTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DtpSTTime.Location = New System.Drawing.Point(150, 141)
        Me.DtpSTTime.Name = "DtpSTTime"
        Me.DtpSTTime.Size = New System.Drawing.Size(158, 20)
        Me.DtpSTTime.TabIndex = 4
        Me.DtpSTTime.Value = New Date(2013, 5, 15, 0, 0, 0, 0)
        '
        'DTPEnTime
        '
        Me.DTPEnTime.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DTPEnTime.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPEnTime.Location = New System.Drawing.Point(391, 141)
        Me.DTPEnTime.Name = "DTPEnTime"
        Me.DTPEnTime.Size = New System.Drawing.Size(169, 20)
        Me.DTPEnTime.TabIndex = 5
        Me.DTPEnTime.Value = New Date(2013, 5, 15, 0, 0, 0, 0)
        '
        'TxtDuration
        '
        Me.TxtDuration.BackColor = System.Drawing.SystemColors.Control
        Me.TxtDuration.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDuration.Location = New System.Drawing.Point(658, 145)
        Me.TxtDuration.MaxLength = 5
        Me.TxtDuration.Name = "TxtDuration"
        Me.TxtDuration.ReadOnly = True
        Me.TxtDuration.Size = New System.Drawing.Size(89, 20)
        Me.TxtDuration.TabIndex = 137
        Me.TxtDuration.TabStop = False
        Me.TxtDuration.Tag = ""
        Me.TxtDuration.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtProduceQty
        '
        Me.TxtProduceQty.BackColor = System.Drawing.SystemColors.Control
        Me.TxtProduceQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProduceQty.Location = New System.Drawing.Point(150, 175)
        Me.TxtProduceQty.MaxLength = 8
        Me.TxtProduceQty.Name = "TxtProduceQty"
        Me.TxtProduceQty.Size = New System.Drawing.Size(84, 20)
        Me.TxtProduceQty.TabIndex = 6
        Me.TxtProduceQty.Tag = "Produce Quantity"
        Me.TxtProduceQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtRejectedQty
        '
        Me.TxtRejectedQty.BackColor = System.Drawing.SystemColors.Control
        Me.TxtRejectedQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRejectedQty.Location = New System.Drawing.Point(391, 175)
        Me.TxtRejectedQty.MaxLength = 8
        Me.TxtRejectedQty.Name = "TxtRejectedQty"
        Me.TxtRejectedQty.Size = New System.Drawing.Size(138, 20)
        Me.TxtRejectedQty.TabIndex = 7
        Me.TxtRejectedQty.Tag = ""
        Me.TxtRejectedQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'TxtFinalQty
        '
        Me.TxtFinalQty.BackColor = System.Drawing.SystemColors.Control
        Me.TxtFinalQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFinalQty.Location = New System.Drawing.Point(658, 175)
        Me.TxtFinalQty.Name = "TxtFinalQty"
        Me.TxtFinalQty.ReadOnly = True
        Me.TxtFinalQty.Size = New System.Drawing.Size(89, 20)
        Me.TxtFinalQty.TabIndex = 140
        Me.TxtFinalQty.TabStop = False
        Me.TxtFinalQty.Tag = ""
        Me.TxtFinalQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Location = New System.Drawing.Point(753, 147)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(24, 13)
        Me.Label12.TabIndex = 141
        Me.Label12.Text = "Min"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(17, 6)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(622, 203)
        Me.DGV1.TabIndex = 11
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(642, 216)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 10
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'LnkGenrate
        '
        Me.LnkGenrate.AutoSize = True
        Me.LnkGenrate.Location = New System.Drawing.Point(544, 226)
        Me.LnkGenrate.Name = "LnkGenrate"
        Me.LnkGenrate.Size = New System.Drawing.Size(73, 13)
        Me.LnkGenrate.TabIndex = 9
        Me.LnkGenrate.TabStop = True
        Me.LnkGenrate.Text = "Genrate Items"
        '
        'CmbFromGodown
        '
        Me.CmbFromGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFromGodown.FormattingEnabled = True
        Me.CmbFromGodown.Location = New System.Drawing.Point(150, 201)
        Me.CmbFromGodown.Name = "CmbFromGodown"
        Me.CmbFromGodown.Size = New System.Drawing.Size(118, 21)
        Me.CmbFromGodown.TabIndex = 8
        Me.CmbFromGodown.Tag = "Godown"
        '
        'LblGodown
        '
        Me.LblGodown.AutoSize = True
        Me.LblGodown.Location = New System.Drawing.Point(40, 204)
        Me.LblGodown.Name = "LblGodown"
        Me.LblGodown.Size = New System.Drawing.Size(73, 13)
        Me.LblGodown.TabIndex = 154
        Me.LblGodown.Text = "From Godown"
        Me.LblGodown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'TxtProdAmt
        '
        Me.TxtProdAmt.BackColor = System.Drawing.SystemColors.Control
        Me.TxtProdAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtProdAmt.Location = New System.Drawing.Point(571, 496)
        Me.TxtProdAmt.Name = "TxtProdAmt"
        Me.TxtProdAmt.Size = New System.Drawing.Size(138, 20)
        Me.TxtProdAmt.TabIndex = 155
        Me.TxtProdAmt.Tag = ""
        Me.TxtProdAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label13
        '
        Me.Label13.AutoSize = True
        Me.Label13.Location = New System.Drawing.Point(434, 498)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(97, 13)
        Me.Label13.TabIndex = 156
        Me.Label13.Text = "Production Amount"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(12, 242)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(791, 248)
        Me.TabControl1.TabIndex = 157
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TxtRawMaterialAmt)
        Me.TabPage1.Controls.Add(Me.Label14)
        Me.TabPage1.Controls.Add(Me.DGV1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(783, 222)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Raw Material"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.TxtConsumAmt)
        Me.TabPage2.Controls.Add(Me.Label15)
        Me.TabPage2.Controls.Add(Me.DGVC)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(783, 222)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Consumable Material"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'DGVC
        '
        Me.DGVC.AllowUserToAddRows = False
        Me.DGVC.AllowUserToDeleteRows = False
        Me.DGVC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVC.BackgroundColor = System.Drawing.Color.White
        Me.DGVC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVC.Location = New System.Drawing.Point(18, 10)
        Me.DGVC.Name = "DGVC"
        Me.DGVC.RowHeadersVisible = False
        Me.DGVC.Size = New System.Drawing.Size(628, 203)
        Me.DGVC.TabIndex = 12
        '
        'TxtRawMaterialAmt
        '
        Me.TxtRawMaterialAmt.BackColor = System.Drawing.SystemColors.Control
        Me.TxtRawMaterialAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRawMaterialAmt.Location = New System.Drawing.Point(645, 189)
        Me.TxtRawMaterialAmt.Name = "TxtRawMaterialAmt"
        Me.TxtRawMaterialAmt.Size = New System.Drawing.Size(112, 20)
        Me.TxtRawMaterialAmt.TabIndex = 159
        Me.TxtRawMaterialAmt.Tag = ""
        Me.TxtRawMaterialAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label14
        '
        Me.Label14.AutoSize = True
        Me.Label14.Location = New System.Drawing.Point(642, 173)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(108, 13)
        Me.Label14.TabIndex = 160
        Me.Label14.Text = "Raw Material Amount"
        '
        'TxtConsumAmt
        '
        Me.TxtConsumAmt.BackColor = System.Drawing.SystemColors.Control
        Me.TxtConsumAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtConsumAmt.Location = New System.Drawing.Point(652, 193)
        Me.TxtConsumAmt.Name = "TxtConsumAmt"
        Me.TxtConsumAmt.Size = New System.Drawing.Size(112, 20)
        Me.TxtConsumAmt.TabIndex = 161
        Me.TxtConsumAmt.Tag = ""
        Me.TxtConsumAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(649, 177)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(104, 13)
        Me.Label15.TabIndex = 162
        Me.Label15.Text = "Consumable Amount"
        '
        'FrmProduction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(815, 528)
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.TxtProdAmt)
        Me.Controls.Add(Me.Label13)
        Me.Controls.Add(Me.CmbFromGodown)
        Me.Controls.Add(Me.LblGodown)
        Me.Controls.Add(Me.LnkGenrate)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.TxtFinalQty)
        Me.Controls.Add(Me.TxtRejectedQty)
        Me.Controls.Add(Me.TxtProduceQty)
        Me.Controls.Add(Me.TxtDuration)
        Me.Controls.Add(Me.DTPEnTime)
        Me.Controls.Add(Me.DtpSTTime)
        Me.Controls.Add(Me.TxtOPName)
        Me.Controls.Add(Me.BtnOperator)
        Me.Controls.Add(Me.TxtOpCode)
        Me.Controls.Add(Me.TxtMachine)
        Me.Controls.Add(Me.BtnMachine)
        Me.Controls.Add(Me.TxtMCode)
        Me.Controls.Add(Me.DTPDate)
        Me.Controls.Add(Me.TxtProdID)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtItemName1)
        Me.Controls.Add(Me.BtnItemCode1)
        Me.Controls.Add(Me.TxtItemID1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmProduction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Production"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage1.PerformLayout()
        Me.TabPage2.ResumeLayout(False)
        Me.TabPage2.PerformLayout()
        CType(Me.DGVC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtItemName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnItemCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtItemID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents TxtProdID As System.Windows.Forms.TextBox
    Friend WithEvents DTPDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtMachine As System.Windows.Forms.TextBox
    Friend WithEvents BtnMachine As System.Windows.Forms.Button
    Friend WithEvents TxtMCode As System.Windows.Forms.TextBox
    Friend WithEvents TxtOPName As System.Windows.Forms.TextBox
    Friend WithEvents BtnOperator As System.Windows.Forms.Button
    Friend WithEvents TxtOpCode As System.Windows.Forms.TextBox
    Friend WithEvents DtpSTTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents DTPEnTime As System.Windows.Forms.DateTimePicker
    Friend WithEvents TxtDuration As System.Windows.Forms.TextBox
    Friend WithEvents TxtProduceQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtRejectedQty As System.Windows.Forms.TextBox
    Friend WithEvents TxtFinalQty As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents LnkGenrate As System.Windows.Forms.LinkLabel
    Friend WithEvents CmbFromGodown As System.Windows.Forms.ComboBox
    Friend WithEvents LblGodown As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents TxtProdAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents DGVC As System.Windows.Forms.DataGridView
    Friend WithEvents TxtRawMaterialAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents TxtConsumAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
End Class
