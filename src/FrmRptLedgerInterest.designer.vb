<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptLedgerInterest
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtAcName = New System.Windows.Forms.TextBox()
        Me.BtnAc = New System.Windows.Forms.Button()
        Me.TxtAcCode = New System.Windows.Forms.TextBox()
        Me.LblAc = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.LblDate = New System.Windows.Forms.Label()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.LblAnd = New System.Windows.Forms.Label()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.PicPhoto = New System.Windows.Forms.PictureBox()
        Me.LblTip = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.CRV1 = New CrystalDecisions.Windows.Forms.CrystalReportViewer()
        Me.LblCashBank = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblDrTotal = New System.Windows.Forms.Label()
        Me.LblCrTotal = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtInttRate = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.cboMode = New System.Windows.Forms.ComboBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblOB = New System.Windows.Forms.Label()
        Me.lblCRDR = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.lbltotalInterest = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.lblclsIntt = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.lblClsBal = New System.Windows.Forms.Label()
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
        Me.TxtAcName.Location = New System.Drawing.Point(188, 69)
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
        Me.BtnAc.Location = New System.Drawing.Point(140, 69)
        Me.BtnAc.Name = "BtnAc"
        Me.BtnAc.Size = New System.Drawing.Size(41, 20)
        Me.BtnAc.TabIndex = 2
        Me.BtnAc.Text = "---"
        Me.BtnAc.UseVisualStyleBackColor = True
        '
        'TxtAcCode
        '
        Me.TxtAcCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode.Location = New System.Drawing.Point(64, 67)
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
        Me.LblAc.Location = New System.Drawing.Point(5, 69)
        Me.LblAc.Name = "LblAc"
        Me.LblAc.Size = New System.Drawing.Size(47, 13)
        Me.LblAc.TabIndex = 90
        Me.LblAc.Text = "Account"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(64, 39)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 0
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblDate
        '
        Me.LblDate.AutoSize = True
        Me.LblDate.Location = New System.Drawing.Point(5, 43)
        Me.LblDate.Name = "LblDate"
        Me.LblDate.Size = New System.Drawing.Size(56, 13)
        Me.LblDate.TabIndex = 94
        Me.LblDate.Text = "From Date"
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(209, 39)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 1
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'LblAnd
        '
        Me.LblAnd.AutoSize = True
        Me.LblAnd.Location = New System.Drawing.Point(179, 43)
        Me.LblAnd.Name = "LblAnd"
        Me.LblAnd.Size = New System.Drawing.Size(20, 13)
        Me.LblAnd.TabIndex = 96
        Me.LblAnd.Text = "To"
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(699, 41)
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
        Me.PicPhoto.Location = New System.Drawing.Point(599, 7)
        Me.PicPhoto.Name = "PicPhoto"
        Me.PicPhoto.Size = New System.Drawing.Size(110, 24)
        Me.PicPhoto.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PicPhoto.TabIndex = 127
        Me.PicPhoto.TabStop = False
        Me.PicPhoto.Visible = False
        '
        'LblTip
        '
        Me.LblTip.AutoSize = True
        Me.LblTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTip.ForeColor = System.Drawing.Color.Maroon
        Me.LblTip.Location = New System.Drawing.Point(4, 7)
        Me.LblTip.Name = "LblTip"
        Me.LblTip.Size = New System.Drawing.Size(241, 24)
        Me.LblTip.TabIndex = 128
        Me.LblTip.Tag = "Tip"
        Me.LblTip.Text = "Rs. 10000 to be received"
        Me.LblTip.Visible = False
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(699, 74)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(121, 27)
        Me.BtnPrint.TabIndex = 4
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        Me.BtnPrint.Visible = False
        '
        'CRV1
        '
        Me.CRV1.ActiveViewIndex = -1
        Me.CRV1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.CRV1.Cursor = System.Windows.Forms.Cursors.Default
        Me.CRV1.Location = New System.Drawing.Point(546, 7)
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
        Me.Label7.Visible = False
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
        Me.Label1.Visible = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(31, 504)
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
        Me.LblDrTotal.Location = New System.Drawing.Point(86, 504)
        Me.LblDrTotal.Name = "LblDrTotal"
        Me.LblDrTotal.Size = New System.Drawing.Size(158, 20)
        Me.LblDrTotal.TabIndex = 201
        Me.LblDrTotal.Tag = "Tip"
        Me.LblDrTotal.Text = "0.00"
        Me.LblDrTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LblCrTotal
        '
        Me.LblCrTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCrTotal.ForeColor = System.Drawing.Color.Maroon
        Me.LblCrTotal.Location = New System.Drawing.Point(246, 504)
        Me.LblCrTotal.Name = "LblCrTotal"
        Me.LblCrTotal.Size = New System.Drawing.Size(149, 20)
        Me.LblCrTotal.TabIndex = 202
        Me.LblCrTotal.Tag = "Tip"
        Me.LblCrTotal.Text = "0.00"
        Me.LblCrTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label6.Location = New System.Drawing.Point(246, 481)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(149, 20)
        Me.Label6.TabIndex = 204
        Me.Label6.Tag = "Tip"
        Me.Label6.Text = "Credit"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label8.Location = New System.Drawing.Point(86, 481)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(158, 20)
        Me.Label8.TabIndex = 203
        Me.Label8.Tag = "Tip"
        Me.Label8.Text = "Debit"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(322, 41)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(69, 15)
        Me.Label3.TabIndex = 205
        Me.Label3.Text = "Intt. Rate %"
        '
        'txtInttRate
        '
        Me.txtInttRate.Location = New System.Drawing.Point(394, 42)
        Me.txtInttRate.Multiline = True
        Me.txtInttRate.Name = "txtInttRate"
        Me.txtInttRate.Size = New System.Drawing.Size(58, 21)
        Me.txtInttRate.TabIndex = 206
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(458, 43)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(64, 15)
        Me.Label5.TabIndex = 207
        Me.Label5.Text = "Intt. Style  :"
        '
        'cboMode
        '
        Me.cboMode.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboMode.FormattingEnabled = True
        Me.cboMode.Items.AddRange(New Object() {"Month", "Yearly"})
        Me.cboMode.Location = New System.Drawing.Point(528, 43)
        Me.cboMode.Name = "cboMode"
        Me.cboMode.Size = New System.Drawing.Size(121, 21)
        Me.cboMode.TabIndex = 208
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.ForeColor = System.Drawing.Color.Maroon
        Me.Label9.Location = New System.Drawing.Point(7, 96)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(156, 20)
        Me.Label9.TabIndex = 209
        Me.Label9.Text = "Opening Balance :"
        '
        'lblOB
        '
        Me.lblOB.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblOB.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblOB.ForeColor = System.Drawing.Color.Maroon
        Me.lblOB.Location = New System.Drawing.Point(168, 96)
        Me.lblOB.Name = "lblOB"
        Me.lblOB.Size = New System.Drawing.Size(176, 20)
        Me.lblOB.TabIndex = 212
        Me.lblOB.Tag = "Tip"
        Me.lblOB.Text = "0.00"
        Me.lblOB.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblCRDR
        '
        Me.lblCRDR.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblCRDR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblCRDR.ForeColor = System.Drawing.Color.Maroon
        Me.lblCRDR.Location = New System.Drawing.Point(350, 96)
        Me.lblCRDR.Name = "lblCRDR"
        Me.lblCRDR.Size = New System.Drawing.Size(49, 20)
        Me.lblCRDR.TabIndex = 213
        Me.lblCRDR.Tag = "Tip"
        Me.lblCRDR.Text = "0.00"
        Me.lblCRDR.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label10
        '
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label10.Location = New System.Drawing.Point(558, 481)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(123, 20)
        Me.Label10.TabIndex = 215
        Me.Label10.Tag = "Tip"
        Me.Label10.Text = "Total Interest"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lbltotalInterest
        '
        Me.lbltotalInterest.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbltotalInterest.ForeColor = System.Drawing.Color.Maroon
        Me.lbltotalInterest.Location = New System.Drawing.Point(558, 504)
        Me.lbltotalInterest.Name = "lbltotalInterest"
        Me.lbltotalInterest.Size = New System.Drawing.Size(123, 20)
        Me.lbltotalInterest.TabIndex = 214
        Me.lbltotalInterest.Tag = "Tip"
        Me.lbltotalInterest.Text = "0.00"
        Me.lbltotalInterest.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label12
        '
        Me.Label12.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label12.Location = New System.Drawing.Point(686, 481)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(158, 20)
        Me.Label12.TabIndex = 217
        Me.Label12.Tag = "Tip"
        Me.Label12.Text = "Cls Balance + Intt."
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblclsIntt
        '
        Me.lblclsIntt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblclsIntt.ForeColor = System.Drawing.Color.Maroon
        Me.lblclsIntt.Location = New System.Drawing.Point(686, 504)
        Me.lblclsIntt.Name = "lblclsIntt"
        Me.lblclsIntt.Size = New System.Drawing.Size(158, 20)
        Me.lblclsIntt.TabIndex = 216
        Me.lblclsIntt.Tag = "Tip"
        Me.lblclsIntt.Text = "0.00"
        Me.lblclsIntt.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label11
        '
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label11.Location = New System.Drawing.Point(403, 481)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(151, 20)
        Me.Label11.TabIndex = 219
        Me.Label11.Tag = "Tip"
        Me.Label11.Text = "Closing Balance"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'lblClsBal
        '
        Me.lblClsBal.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblClsBal.ForeColor = System.Drawing.Color.Maroon
        Me.lblClsBal.Location = New System.Drawing.Point(403, 504)
        Me.lblClsBal.Name = "lblClsBal"
        Me.lblClsBal.Size = New System.Drawing.Size(151, 20)
        Me.lblClsBal.TabIndex = 218
        Me.lblClsBal.Tag = "Tip"
        Me.lblClsBal.Text = "0.00"
        Me.lblClsBal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'FrmRptLedgerInterest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(849, 575)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.lblClsBal)
        Me.Controls.Add(Me.Label12)
        Me.Controls.Add(Me.lblclsIntt)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.lbltotalInterest)
        Me.Controls.Add(Me.lblCRDR)
        Me.Controls.Add(Me.lblOB)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.cboMode)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.txtInttRate)
        Me.Controls.Add(Me.Label3)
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
        Me.Name = "FrmRptLedgerInterest"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Ledger Report Interest"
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
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtInttRate As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cboMode As System.Windows.Forms.ComboBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents lblOB As System.Windows.Forms.Label
    Friend WithEvents lblCRDR As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents lbltotalInterest As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblclsIntt As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents lblClsBal As System.Windows.Forms.Label
End Class
