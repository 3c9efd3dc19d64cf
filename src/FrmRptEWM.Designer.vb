<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptEWM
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
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtAcName2 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode2 = New System.Windows.Forms.Button()
        Me.TxtAcCode2 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DTPDate2 = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker()
        Me.ChkDate = New System.Windows.Forms.CheckBox()
        Me.BtnShow = New System.Windows.Forms.Button()
        Me.LnkAddNewEntry = New System.Windows.Forms.LinkLabel()
        Me.BtnPrint = New System.Windows.Forms.Button()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(12, 530)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(209, 13)
        Me.Label4.TabIndex = 121
        Me.Label4.Text = "Press Delete Key for Delete Record"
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
        Me.DGV1.Location = New System.Drawing.Point(-1, 74)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(870, 453)
        Me.DGV1.TabIndex = 6
        '
        'TxtAcName2
        '
        Me.TxtAcName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName2.Location = New System.Drawing.Point(259, 14)
        Me.TxtAcName2.Name = "TxtAcName2"
        Me.TxtAcName2.ReadOnly = True
        Me.TxtAcName2.Size = New System.Drawing.Size(284, 20)
        Me.TxtAcName2.TabIndex = 126
        Me.TxtAcName2.TabStop = False
        Me.TxtAcName2.Tag = ""
        '
        'BtnAcCode2
        '
        Me.BtnAcCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode2.Location = New System.Drawing.Point(222, 14)
        Me.BtnAcCode2.Name = "BtnAcCode2"
        Me.BtnAcCode2.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode2.TabIndex = 0
        Me.BtnAcCode2.Text = "---"
        Me.BtnAcCode2.UseVisualStyleBackColor = True
        '
        'TxtAcCode2
        '
        Me.TxtAcCode2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode2.Location = New System.Drawing.Point(169, 14)
        Me.TxtAcCode2.Name = "TxtAcCode2"
        Me.TxtAcCode2.ReadOnly = True
        Me.TxtAcCode2.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode2.TabIndex = 125
        Me.TxtAcCode2.TabStop = False
        Me.TxtAcCode2.Tag = ""
        '
        'Label5
        '
        Me.Label5.Location = New System.Drawing.Point(7, 12)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(156, 20)
        Me.Label5.TabIndex = 124
        Me.Label5.Text = "Employee"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate2
        '
        Me.DTPDate2.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DTPDate2.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate2.Location = New System.Drawing.Point(376, 38)
        Me.DTPDate2.Name = "DTPDate2"
        Me.DTPDate2.Size = New System.Drawing.Size(167, 20)
        Me.DTPDate2.TabIndex = 3
        Me.DTPDate2.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(345, 42)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 130
        Me.Label1.Text = "and"
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy hh:mm tt"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Location = New System.Drawing.Point(169, 38)
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(170, 20)
        Me.DTPDate1.TabIndex = 2
        Me.DTPDate1.Value = New Date(2013, 5, 11, 0, 0, 0, 0)
        '
        'ChkDate
        '
        Me.ChkDate.CheckAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ChkDate.Location = New System.Drawing.Point(5, 38)
        Me.ChkDate.Name = "ChkDate"
        Me.ChkDate.Size = New System.Drawing.Size(158, 17)
        Me.ChkDate.TabIndex = 1
        Me.ChkDate.Text = "Appointment Date between"
        Me.ChkDate.UseVisualStyleBackColor = True
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(576, 14)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(105, 23)
        Me.BtnShow.TabIndex = 4
        Me.BtnShow.Text = "&SHOW"
        Me.BtnShow.UseVisualStyleBackColor = True
        '
        'LnkAddNewEntry
        '
        Me.LnkAddNewEntry.AutoSize = True
        Me.LnkAddNewEntry.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkAddNewEntry.Location = New System.Drawing.Point(743, 51)
        Me.LnkAddNewEntry.Name = "LnkAddNewEntry"
        Me.LnkAddNewEntry.Size = New System.Drawing.Size(114, 20)
        Me.LnkAddNewEntry.TabIndex = 7
        Me.LnkAddNewEntry.TabStop = True
        Me.LnkAddNewEntry.Text = "Add New Entry"
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(576, 38)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(105, 23)
        Me.BtnPrint.TabIndex = 5
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'FrmRptEWM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(869, 552)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.LnkAddNewEntry)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.ChkDate)
        Me.Controls.Add(Me.DTPDate2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.DTPDate1)
        Me.Controls.Add(Me.TxtAcName2)
        Me.Controls.Add(Me.BtnAcCode2)
        Me.Controls.Add(Me.TxtAcCode2)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptEWM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Employee Work Management"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAcName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode2 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DTPDate2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents ChkDate As System.Windows.Forms.CheckBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents LnkAddNewEntry As System.Windows.Forms.LinkLabel
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
End Class
