<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptLedger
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
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.TxtAcName = New System.Windows.Forms.TextBox
        Me.BtnAc = New System.Windows.Forms.Button
        Me.TxtAcCode = New System.Windows.Forms.TextBox
        Me.LblAc = New System.Windows.Forms.Label
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker
        Me.LblDate = New System.Windows.Forms.Label
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker
        Me.LblAnd = New System.Windows.Forms.Label
        Me.BtnShow = New System.Windows.Forms.Button
        Me.Label4 = New System.Windows.Forms.Label
        Me.PicPhoto = New System.Windows.Forms.PictureBox
        Me.LblTip = New System.Windows.Forms.Label
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer
        Me.LblCashBank = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.LblDrTotal = New System.Windows.Forms.Label
        Me.LblCrTotal = New System.Windows.Forms.Label
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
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
        Me.DGV1.Location = New System.Drawing.Point(-2, 121)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(851, 357)
        Me.DGV1.TabIndex = 4
        '
        'TxtAcName
        '
        Me.TxtAcName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName.Location = New System.Drawing.Point(235, 54)
        Me.TxtAcName.Name = "TxtAcName"
        Me.TxtAcName.ReadOnly = True
        Me.TxtAcName.Size = New System.Drawing.Size(313, 20)
        Me.TxtAcName.TabIndex = 92
        Me.TxtAcName.TabStop = False
        Me.TxtAcName.Tag = ""
        '
        'BtnAc
        '
        Me.BtnAc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAc.Location = New System.Drawing.Point(188, 54)
        Me.BtnAc.Name = "BtnAc"
        Me.BtnAc.Size = New System.Drawing.Size(41, 20)
        Me.BtnAc.TabIndex = 2
        Me.BtnAc.Text = "---"
        Me.BtnAc.UseVisualStyleBackColor = True
        '
        'TxtAcCode
        '
        Me.TxtAcCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode.Location = New System.Drawing.Point(112, 54)
        Me.TxtAcCode.Name = "TxtAcCode"
        Me.TxtAcCode.ReadOnly = True
        Me.TxtAcCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtAcCode.TabIndex = 91
        Me.TxtAcCode.TabStop = False
        Me.TxtAcCode.Tag = ""
        '
        'LblAc
        '
        Me.LblAc.AutoSize = True
        Me.LblAc.Location = New System.Drawing.Point(17, 58)
        Me.LblAc.Name = "LblAc"
        Me.LblAc.Size = New System.Drawing.Size(47, 13)
        Me.LblAc.TabIndex = 90
        Me.LblAc.Text = "Account"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(112, 28)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 0
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(17, 34)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(74, 13)
        Me.LblDate.TabIndex = 94
        Me.LblDate.Text = "Date between"
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(253, 28)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 1
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblAnd
        '
        Me.LblAnd.AutoSize = True
        Me.LblAnd.Location = New System.Drawing.Point(222, 32)
        Me.LblAnd.Name = "LblAnd"
        Me.LblAnd.Size = New System.Drawing.Size(25, 13)
        Me.LblAnd.TabIndex = 96
        Me.LblAnd.Text = "and"
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(546, 78)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(121, 27)
        Me.BtnShow.TabIndex = 3
        Me.BtnShow.Text = "&SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(696, 556)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 125
        Me.Label4.Tag = "Tip"
        Me.Label4.Text = "Ctrl+X For Export to Excel"
        '
        'PicPhoto
        '
        Me.PicPhoto.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PicPhoto.Location = New System.Drawing.Point(683, 3)
        Me.PicPhoto.Name = "PicPhoto"
        Me.PicPhoto.Size = New System.Drawing.Size(110, 112)
        Me.PicPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPhoto.TabIndex = 127
        Me.PicPhoto.TabStop = False
        '
        'LblTip
        '
        Me.LblTip.AutoSize = True
        Me.LblTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTip.ForeColor = System.Drawing.Color.Maroon
        Me.LblTip.Location = New System.Drawing.Point(10, 92)
        Me.LblTip.Name = "LblTip"
        Me.LblTip.Size = New System.Drawing.Size(241, 24)
        Me.LblTip.TabIndex = 128
        Me.LblTip.Tag = "Tip"
        Me.LblTip.Text = "Rs. 10000 to be received"
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(419, 78)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(121, 27)
        Me.BtnPrint.TabIndex = 4
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'CRV1
        '
        Me.CRV1.ActiveViewIndex = -1
        Me.CRV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRV1.Location = New System.Drawing.Point(606, 37)
        Me.CRV1.Name = "CRV1"
        Me.CRV1.SelectionFormula = ""
        Me.CRV1.Size = New System.Drawing.Size(47, 20)
        Me.CRV1.TabIndex = 129
        Me.CRV1.ViewTimeSelectionFormula = ""
        '
        'LblCashBank
        '
        Me.LblCashBank.AutoSize = True
        Me.LblCashBank.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCashBank.ForeColor = System.Drawing.Color.Maroon
        Me.LblCashBank.Location = New System.Drawing.Point(371, 3)
        Me.LblCashBank.Name = "LblCashBank"
        Me.LblCashBank.Size = New System.Drawing.Size(130, 24)
        Me.LblCashBank.TabIndex = 130
        Me.LblCashBank.Tag = "Tip"
        Me.LblCashBank.Text = "CASH BOOK"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.ForeColor = System.Drawing.Color.Maroon
        Me.Label7.Location = New System.Drawing.Point(12, 556)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(203, 13)
        Me.Label7.TabIndex = 198
        Me.Label7.Tag = "Tip"
        Me.Label7.Text = "Delete Key For Delete Transaction"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(337, 556)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(176, 13)
        Me.Label1.TabIndex = 199
        Me.Label1.Tag = "Tip"
        Me.Label1.Text = "Red Color Entries is Not Clere"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(403, 504)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 20)
        Me.Label2.TabIndex = 200
        Me.Label2.Tag = "Tip"
        Me.Label2.Text = "Total"
        '
        'LblDrTotal
        '
        Me.LblDrTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDrTotal.ForeColor = System.Drawing.Color.Maroon
        Me.LblDrTotal.Location = New System.Drawing.Point(479, 504)
        Me.LblDrTotal.Name = "LblDrTotal"
        Me.LblDrTotal.Size = New System.Drawing.Size(176, 20)
        Me.LblDrTotal.TabIndex = 201
        Me.LblDrTotal.Tag = "Tip"
        Me.LblDrTotal.Text = "0.00"
        Me.LblDrTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCrTotal
        '
        Me.LblCrTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrTotal.ForeColor = System.Drawing.Color.Maroon
        Me.LblCrTotal.Location = New System.Drawing.Point(661, 504)
        Me.LblCrTotal.Name = "LblCrTotal"
        Me.LblCrTotal.Size = New System.Drawing.Size(176, 20)
        Me.LblCrTotal.TabIndex = 202
        Me.LblCrTotal.Tag = "Tip"
        Me.LblCrTotal.Text = "0.00"
        Me.LblCrTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(661, 481)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(176, 20)
        Me.Label6.TabIndex = 204
        Me.Label6.Tag = "Tip"
        Me.Label6.Text = "Credit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(479, 481)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(176, 20)
        Me.Label8.TabIndex = 203
        Me.Label8.Tag = "Tip"
        Me.Label8.Text = "Debit"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmRptLedger
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(849, 575)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.LblCashBank)
        Me.Controls.Add(Me.CRV1)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LblTip)
        Me.Controls.Add(Me.PicPhoto)
        Me.Controls.Add(Me.Label4)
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
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.LblCrTotal)
        Me.Controls.Add(Me.LblDrTotal)
        Me.Controls.Add(Me.Label2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptLedger"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PicPhoto, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAcName As System.Windows.Forms.TextBox
    Friend WithEvents BtnAc As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode As System.Windows.Forms.TextBox
    Friend WithEvents LblAc As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblDate As System.Windows.Forms.Label
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents LblAnd As System.Windows.Forms.Label
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents PicPhoto As System.Windows.Forms.PictureBox
    Friend WithEvents LblTip As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents CRV1 As CrystalDecisions.Windows.Forms.CrystalReportViewer
    Friend WithEvents LblCashBank As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblDrTotal As System.Windows.Forms.Label
    Friend WithEvents LblCrTotal As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
End Class
