<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptVAT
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnShow = New System.Windows.Forms.Button
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker
        Me.Label1 = New System.Windows.Forms.Label
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker
        Me.Label2 = New System.Windows.Forms.Label
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.Label3 = New System.Windows.Forms.Label
        Me.CmbVatType = New System.Windows.Forms.ComboBox
        Me.Label5 = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.TxtAccountName = New System.Windows.Forms.TextBox
        Me.BtnAccount = New System.Windows.Forms.Button
        Me.TxtAcID = New System.Windows.Forms.TextBox
        Me.LblAc = New System.Windows.Forms.Label
        Me.CmbItemType = New System.Windows.Forms.ComboBox
        Me.Label6 = New System.Windows.Forms.Label
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(580, 504)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 200
        Me.Label4.Text = "Ctrl+X For Export to Excel"
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(546, 25)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(85, 27)
        Me.BtnShow.TabIndex = 5
        Me.BtnShow.Text = "SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(246, 35)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 3
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(215, 39)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 198
        Me.Label1.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(105, 35)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 2
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 39)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 196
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
        Me.DGV1.Location = New System.Drawing.Point(-1, 87)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(747, 414)
        Me.DGV1.TabIndex = 7
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 11)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(56, 13)
        Me.Label3.TabIndex = 202
        Me.Label3.Text = "GST Type"
        '
        'CmbVatType
        '
        Me.CmbVatType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbVatType.FormattingEnabled = True
        Me.CmbVatType.Items.AddRange(New Object() {"INPUT", "OUTPUT", "GST TO PAY"})
        Me.CmbVatType.Location = New System.Drawing.Point(105, 8)
        Me.CmbVatType.Name = "CmbVatType"
        Me.CmbVatType.Size = New System.Drawing.Size(106, 21)
        Me.CmbVatType.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(12, 504)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(172, 13)
        Me.Label5.TabIndex = 203
        Me.Label5.Tag = "Tip"
        Me.Label5.Text = "Press Ctrl+R Remove Column"
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(637, 24)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(96, 28)
        Me.BtnPrint.TabIndex = 6
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'TxtAccountName
        '
        Me.TxtAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountName.Location = New System.Drawing.Point(227, 61)
        Me.TxtAccountName.Name = "TxtAccountName"
        Me.TxtAccountName.ReadOnly = True
        Me.TxtAccountName.Size = New System.Drawing.Size(313, 20)
        Me.TxtAccountName.TabIndex = 207
        Me.TxtAccountName.TabStop = False
        Me.TxtAccountName.Tag = ""
        '
        'BtnAccount
        '
        Me.BtnAccount.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAccount.Location = New System.Drawing.Point(180, 61)
        Me.BtnAccount.Name = "BtnAccount"
        Me.BtnAccount.Size = New System.Drawing.Size(41, 20)
        Me.BtnAccount.TabIndex = 4
        Me.BtnAccount.Text = "---"
        Me.BtnAccount.UseVisualStyleBackColor = True
        '
        'TxtAcID
        '
        Me.TxtAcID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcID.Location = New System.Drawing.Point(104, 61)
        Me.TxtAcID.Name = "TxtAcID"
        Me.TxtAcID.ReadOnly = True
        Me.TxtAcID.Size = New System.Drawing.Size(70, 20)
        Me.TxtAcID.TabIndex = 206
        Me.TxtAcID.TabStop = False
        Me.TxtAcID.Tag = ""
        '
        'LblAc
        '
        Me.LblAc.AutoSize = True
        Me.LblAc.Location = New System.Drawing.Point(14, 63)
        Me.LblAc.Name = "LblAc"
        Me.LblAc.Size = New System.Drawing.Size(47, 13)
        Me.LblAc.TabIndex = 205
        Me.LblAc.Text = "Account"
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(281, 8)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(173, 21)
        Me.CmbItemType.TabIndex = 1
        Me.CmbItemType.Tag = ""
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(224, 11)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(54, 13)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "Item Type"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'FrmRptVAT
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(745, 522)
        Me.Controls.Add(Me.CmbItemType)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtAccountName)
        Me.Controls.Add(Me.BtnAccount)
        Me.Controls.Add(Me.TxtAcID)
        Me.Controls.Add(Me.LblAc)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.CmbVatType)
        Me.Controls.Add(Me.Label3)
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
        Me.Name = "FrmRptVAT"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "GST Report"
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbVatType As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents TxtAccountName As System.Windows.Forms.TextBox
    Friend WithEvents BtnAccount As System.Windows.Forms.Button
    Friend WithEvents TxtAcID As System.Windows.Forms.TextBox
    Friend WithEvents LblAc As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
End Class
