<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptMonthlySP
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
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.DTPMY = New System.Windows.Forms.DateTimePicker()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.CmbItemType = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(731, 29)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(113, 28)
        Me.BtnPrint.TabIndex = 141
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(207, 255)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(464, 32)
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 145
        Me.PB1.Visible = False
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(612, 30)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(113, 27)
        Me.BtnShow.TabIndex = 140
        Me.BtnShow.Text = "SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(459, 11)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate2.TabIndex = 139
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(428, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 144
        Me.Label1.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(318, 11)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 138
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(238, 15)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(74, 13)
        Me.Label2.TabIndex = 143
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
        Me.DGV1.Location = New System.Drawing.Point(3, 65)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(870, 457)
        Me.DGV1.TabIndex = 142
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(49, 18)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(62, 13)
        Me.Label3.TabIndex = 146
        Me.Label3.Text = "Month-Year"
        '
        'DTPMY
        '
        Me.DTPMY.CustomFormat = "MM-yyyy"
        Me.DTPMY.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPMY.Location = New System.Drawing.Point(129, 12)
        Me.DTPMY.Name = "DTPMY"
        Me.DTPMY.Size = New System.Drawing.Size(91, 20)
        Me.DTPMY.TabIndex = 147
        Me.DTPMY.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Lbl5
        '
        Me.Lbl5.Location = New System.Drawing.Point(0, 37)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(111, 20)
        Me.Lbl5.TabIndex = 163
        Me.Lbl5.Text = "Item Type"
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.FormattingEnabled = True
        Me.CmbItemType.Location = New System.Drawing.Point(129, 38)
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(200, 21)
        Me.CmbItemType.TabIndex = 162
        Me.CmbItemType.Tag = "Item Type"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(0, 525)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(185, 13)
        Me.Label4.TabIndex = 164
        Me.Label4.Text = "Press Ctrl+X for Export to Excel"
        '
        'FrmRptMonthlySP
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(876, 545)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.CmbItemType)
        Me.Controls.Add(Me.DTPMY)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.PB1)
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
        Me.Name = "FrmRptMonthlySP"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Monthly Sale / Purchase Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents DTPMY As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
End Class
