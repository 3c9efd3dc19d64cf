<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptDue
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
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtAcName = New System.Windows.Forms.TextBox()
        Me.BtnAc = New System.Windows.Forms.Button()
        Me.TxtAcCode = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.LblAmtLimit = New System.Windows.Forms.Label()
        Me.LblDaysLimit = New System.Windows.Forms.Label()
        Me.BtnPrint = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(547, 4)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(85, 27)
        Me.BtnShow.TabIndex = 3
        Me.BtnShow.Text = "&SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(233, 5)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 1
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(202, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 106
        Me.Label1.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(92, 5)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 0
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(19, 9)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 104
        Me.Label2.Text = "Date between"
        '
        'TxtAcName
        '
        Me.TxtAcName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName.Location = New System.Drawing.Point(215, 31)
        Me.TxtAcName.Name = "TxtAcName"
        Me.TxtAcName.ReadOnly = True
        Me.TxtAcName.Size = New System.Drawing.Size(313, 20)
        Me.TxtAcName.TabIndex = 102
        Me.TxtAcName.TabStop = False
        Me.TxtAcName.Tag = ""
        '
        'BtnAc
        '
        Me.BtnAc.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAc.Location = New System.Drawing.Point(168, 31)
        Me.BtnAc.Name = "BtnAc"
        Me.BtnAc.Size = New System.Drawing.Size(41, 20)
        Me.BtnAc.TabIndex = 2
        Me.BtnAc.Text = "---"
        Me.BtnAc.UseVisualStyleBackColor = True
        '
        'TxtAcCode
        '
        Me.TxtAcCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode.Location = New System.Drawing.Point(92, 31)
        Me.TxtAcCode.Name = "TxtAcCode"
        Me.TxtAcCode.ReadOnly = True
        Me.TxtAcCode.Size = New System.Drawing.Size(70, 20)
        Me.TxtAcCode.TabIndex = 101
        Me.TxtAcCode.TabStop = False
        Me.TxtAcCode.Tag = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(19, 33)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(47, 13)
        Me.Label3.TabIndex = 100
        Me.Label3.Text = "Account"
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
        Me.DGV1.Location = New System.Drawing.Point(-1, 67)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(870, 453)
        Me.DGV1.TabIndex = 5
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(638, 11)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(85, 13)
        Me.Label4.TabIndex = 108
        Me.Label4.Text = "Credit Days Limit"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(638, 35)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(97, 13)
        Me.Label5.TabIndex = 109
        Me.Label5.Text = "Credit Amount Limit"
        '
        'LblAmtLimit
        '
        Me.LblAmtLimit.AutoSize = True
        Me.LblAmtLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblAmtLimit.ForeColor = System.Drawing.Color.Red
        Me.LblAmtLimit.Location = New System.Drawing.Point(751, 27)
        Me.LblAmtLimit.Name = "LblAmtLimit"
        Me.LblAmtLimit.Size = New System.Drawing.Size(21, 24)
        Me.LblAmtLimit.TabIndex = 110
        Me.LblAmtLimit.Tag = "Amt"
        Me.LblAmtLimit.Text = "0"
        '
        'LblDaysLimit
        '
        Me.LblDaysLimit.AutoSize = True
        Me.LblDaysLimit.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblDaysLimit.ForeColor = System.Drawing.Color.Red
        Me.LblDaysLimit.Location = New System.Drawing.Point(751, 3)
        Me.LblDaysLimit.Name = "LblDaysLimit"
        Me.LblDaysLimit.Size = New System.Drawing.Size(21, 24)
        Me.LblDaysLimit.TabIndex = 111
        Me.LblDaysLimit.Tag = "Amt"
        Me.LblDaysLimit.Text = "0"
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(547, 35)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(85, 27)
        Me.BtnPrint.TabIndex = 4
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'FrmRptDue
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(869, 520)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LblDaysLimit)
        Me.Controls.Add(Me.LblAmtLimit)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.DTPDate2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPDate1)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.TxtAcName)
        Me.Controls.Add(Me.BtnAc)
        Me.Controls.Add(Me.TxtAcCode)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptDue"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Due Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName As System.Windows.Forms.TextBox
    Friend WithEvents BtnAc As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LblAmtLimit As System.Windows.Forms.Label
    Friend WithEvents LblDaysLimit As System.Windows.Forms.Label
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
End Class
