<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptTransaction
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
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtCustomerName = New System.Windows.Forms.TextBox()
        Me.BtnCustomer = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCustCode = New System.Windows.Forms.TextBox()
        Me.LblTransactionType = New System.Windows.Forms.Label()
        Me.CmbSalesMan = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.LblTotal = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.CmbItemType = New System.Windows.Forms.ComboBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtTrNo = New System.Windows.Forms.TextBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(579, 559)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 131
        Me.Label4.Tag = "Tip"
        Me.Label4.Text = "Ctrl+X For Export to Excel"
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(569, 51)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(85, 27)
        Me.BtnShow.TabIndex = 4
        Me.BtnShow.Text = "&SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(243, 37)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 1
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(212, 41)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 129
        Me.Label1.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(102, 37)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 0
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(11, 41)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 127
        Me.Label2.Text = "Date between"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(-2, 124)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(747, 391)
        Me.DGV1.TabIndex = 5
        '
        'TxtCustomerName
        '
        Me.TxtCustomerName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCustomerName.Location = New System.Drawing.Point(225, 63)
        Me.TxtCustomerName.Name = "TxtCustomerName"
        Me.TxtCustomerName.ReadOnly = True
        Me.TxtCustomerName.Size = New System.Drawing.Size(313, 20)
        Me.TxtCustomerName.TabIndex = 158
        Me.TxtCustomerName.TabStop = False
        Me.TxtCustomerName.Tag = ""
        '
        'BtnCustomer
        '
        Me.BtnCustomer.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCustomer.Location = New System.Drawing.Point(178, 63)
        Me.BtnCustomer.Name = "BtnCustomer"
        Me.BtnCustomer.Size = New System.Drawing.Size(41, 20)
        Me.BtnCustomer.TabIndex = 2
        Me.BtnCustomer.Text = "---"
        Me.BtnCustomer.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(11, 65)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(31, 13)
        Me.Label3.TabIndex = 156
        Me.Label3.Text = "Party"
        '
        'TxtCustCode
        '
        Me.TxtCustCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCustCode.Location = New System.Drawing.Point(102, 63)
        Me.TxtCustCode.Name = "TxtCustCode"
        Me.TxtCustCode.ReadOnly = True
        Me.TxtCustCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtCustCode.TabIndex = 157
        Me.TxtCustCode.TabStop = False
        Me.TxtCustCode.Tag = ""
        '
        'LblTransactionType
        '
        Me.LblTransactionType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTransactionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTransactionType.ForeColor = System.Drawing.Color.Maroon
        Me.LblTransactionType.Location = New System.Drawing.Point(11, 9)
        Me.LblTransactionType.Name = "LblTransactionType"
        Me.LblTransactionType.Size = New System.Drawing.Size(715, 20)
        Me.LblTransactionType.TabIndex = 193
        Me.LblTransactionType.Text = "Transaction Type"
        Me.LblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbSalesMan
        '
        Me.CmbSalesMan.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSalesMan.FormattingEnabled = True
        Me.CmbSalesMan.Location = New System.Drawing.Point(101, 89)
        Me.CmbSalesMan.Name = "CmbSalesMan"
        Me.CmbSalesMan.Size = New System.Drawing.Size(118, 21)
        Me.CmbSalesMan.TabIndex = 3
        Me.CmbSalesMan.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(12, 92)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(53, 13)
        Me.Label5.TabIndex = 195
        Me.Label5.Text = "Salesman"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.Maroon
        Me.Label6.Location = New System.Drawing.Point(11, 559)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(93, 13)
        Me.Label6.TabIndex = 196
        Me.Label6.Tag = "Tip"
        Me.Label6.Text = "Ctrl+P For Print"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(349, 559)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 13)
        Me.Label7.TabIndex = 197
        Me.Label7.Tag = "Tip"
        Me.Label7.Text = "Delete Key For Delete Transaction"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.Maroon
        Me.Label8.Location = New System.Drawing.Point(141, 559)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(172, 13)
        Me.Label8.TabIndex = 198
        Me.Label8.Tag = "Tip"
        Me.Label8.Text = "Press Ctrl+R Remove Column"
        '
        'LblTotal
        '
        Me.LblTotal.AutoSize = True
        Me.LblTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTotal.ForeColor = System.Drawing.Color.Green
        Me.LblTotal.Location = New System.Drawing.Point(528, 518)
        Me.LblTotal.Name = "LblTotal"
        Me.LblTotal.Size = New System.Drawing.Size(21, 24)
        Me.LblTotal.TabIndex = 202
        Me.LblTotal.Tag = "L2"
        Me.LblTotal.Text = "0"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(400, 518)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(122, 24)
        Me.Label9.TabIndex = 201
        Me.Label9.Tag = "L1"
        Me.Label9.Text = "Total Amount"
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(298, 89)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(175, 21)
        Me.CmbItemType.TabIndex = 4
        Me.CmbItemType.Tag = ""
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(241, 92)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(54, 13)
        Me.Label10.TabIndex = 210
        Me.Label10.Text = "Item Type"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Lbl1
        '
        Me.Lbl1.Location = New System.Drawing.Point(355, 34)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(77, 20)
        Me.Lbl1.TabIndex = 212
        Me.Lbl1.Text = "Ref. No"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtTrNo
        '
        Me.TxtTrNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTrNo.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtTrNo.Location = New System.Drawing.Point(438, 37)
        Me.TxtTrNo.MaxLength = 20
        Me.TxtTrNo.Name = "TxtTrNo"
        Me.TxtTrNo.Size = New System.Drawing.Size(100, 20)
        Me.TxtTrNo.TabIndex = 211
        Me.TxtTrNo.Tag = ""
        '
        'FrmRptTransaction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(744, 581)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtTrNo)
        Me.Controls.Add(Me.CmbItemType)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.LblTotal)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbSalesMan)
        Me.Controls.Add(Me.LblTransactionType)
        Me.Controls.Add(Me.TxtCustomerName)
        Me.Controls.Add(Me.BtnCustomer)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.TxtCustCode)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.DTPDate2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPDate1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptTransaction"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Transaction Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtCustomerName As System.Windows.Forms.TextBox
    Friend WithEvents BtnCustomer As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCustCode As System.Windows.Forms.TextBox
    Friend WithEvents LblTransactionType As System.Windows.Forms.Label
    Friend WithEvents CmbSalesMan As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents LblTotal As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtTrNo As System.Windows.Forms.TextBox
End Class
