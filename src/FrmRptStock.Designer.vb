<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptStock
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
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.Lbl1 = New System.Windows.Forms.Label
        Me.TxtItemCode = New System.Windows.Forms.TextBox
        Me.Lbl2 = New System.Windows.Forms.Label
        Me.CmbBrandName = New System.Windows.Forms.ComboBox
        Me.Lbl3 = New System.Windows.Forms.Label
        Me.TxtItemName = New System.Windows.Forms.TextBox
        Me.Lbl4 = New System.Windows.Forms.Label
        Me.TxtItemDesc = New System.Windows.Forms.TextBox
        Me.Lbl5 = New System.Windows.Forms.Label
        Me.CmbItemType = New System.Windows.Forms.ComboBox
        Me.Lbl6 = New System.Windows.Forms.Label
        Me.CmbCompanyName = New System.Windows.Forms.ComboBox
        Me.Lbl7 = New System.Windows.Forms.Label
        Me.TxtPackingSize = New System.Windows.Forms.TextBox
        Me.Lbl13 = New System.Windows.Forms.Label
        Me.CmbExempted = New System.Windows.Forms.ComboBox
        Me.Lbl8 = New System.Windows.Forms.Label
        Me.DTPDate1 = New System.Windows.Forms.DateTimePicker
        Me.Lbl9 = New System.Windows.Forms.Label
        Me.CmbGodown = New System.Windows.Forms.ComboBox
        Me.BtnShow = New System.Windows.Forms.Button
        Me.BtnPrint = New System.Windows.Forms.Button
        Me.DGV1 = New System.Windows.Forms.DataGridView
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.AutoSize = True
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl1, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtItemCode, 1, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbBrandName, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl3, 0, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtItemName, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl4, 0, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtItemDesc, 1, 3)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl5, 0, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbItemType, 1, 4)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl6, 0, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbCompanyName, 1, 5)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl7, 0, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.TxtPackingSize, 1, 6)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl13, 0, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbExempted, 1, 7)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl8, 0, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.DTPDate1, 1, 8)
        Me.TableLayoutPanel1.Controls.Add(Me.Lbl9, 0, 9)
        Me.TableLayoutPanel1.Controls.Add(Me.CmbGodown, 1, 9)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(12, 12)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 10
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(356, 262)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'Lbl1
        '
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(130, 20)
        Me.Lbl1.Text = "Item Code"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemCode
        '
        Me.TxtItemCode.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemCode.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtItemCode.MaxLength = 20
        Me.TxtItemCode.Name = "TxtItemCode"
        Me.TxtItemCode.Size = New System.Drawing.Size(100, 20)
        Me.TxtItemCode.TabIndex = 0
        '
        'Lbl2
        '
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(130, 20)
        Me.Lbl2.Text = "Brand Name"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbBrandName
        '
        Me.CmbBrandName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBrandName.Name = "CmbBrandName"
        Me.CmbBrandName.Size = New System.Drawing.Size(200, 21)
        Me.CmbBrandName.TabIndex = 1
        '
        'Lbl3
        '
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(130, 20)
        Me.Lbl3.Text = "Item Name"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemName
        '
        Me.TxtItemName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName.MaxLength = 30
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.Size = New System.Drawing.Size(200, 20)
        Me.TxtItemName.TabIndex = 2
        '
        'Lbl4
        '
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(130, 20)
        Me.Lbl4.Text = "Item Description"
        Me.Lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemDesc
        '
        Me.TxtItemDesc.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemDesc.MaxLength = 50
        Me.TxtItemDesc.Name = "TxtItemDesc"
        Me.TxtItemDesc.Size = New System.Drawing.Size(200, 20)
        Me.TxtItemDesc.TabIndex = 3
        '
        'Lbl5
        '
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(130, 20)
        Me.Lbl5.Text = "Item Type"
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbItemType
        '
        Me.CmbItemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItemType.Name = "CmbItemType"
        Me.CmbItemType.Size = New System.Drawing.Size(200, 21)
        Me.CmbItemType.TabIndex = 4
        '
        'Lbl6
        '
        Me.Lbl6.Name = "Lbl6"
        Me.Lbl6.Size = New System.Drawing.Size(130, 20)
        Me.Lbl6.Text = "Company Name"
        Me.Lbl6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbCompanyName
        '
        Me.CmbCompanyName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCompanyName.Name = "CmbCompanyName"
        Me.CmbCompanyName.Size = New System.Drawing.Size(200, 21)
        Me.CmbCompanyName.TabIndex = 5
        '
        'Lbl7
        '
        Me.Lbl7.Name = "Lbl7"
        Me.Lbl7.Size = New System.Drawing.Size(130, 20)
        Me.Lbl7.Text = "Packing Size"
        Me.Lbl7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPackingSize
        '
        Me.TxtPackingSize.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPackingSize.MaxLength = 30
        Me.TxtPackingSize.Name = "TxtPackingSize"
        Me.TxtPackingSize.Size = New System.Drawing.Size(200, 20)
        Me.TxtPackingSize.TabIndex = 6
        '
        'Lbl13
        '
        Me.Lbl13.Name = "Lbl13"
        Me.Lbl13.Size = New System.Drawing.Size(130, 20)
        Me.Lbl13.Text = "Exempted"
        Me.Lbl13.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbExempted
        '
        Me.CmbExempted.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbExempted.Items.AddRange(New Object() {"YES", "NO"})
        Me.CmbExempted.Name = "CmbExempted"
        Me.CmbExempted.Size = New System.Drawing.Size(100, 21)
        Me.CmbExempted.TabIndex = 7
        '
        'Lbl8
        '
        Me.Lbl8.Name = "Lbl8"
        Me.Lbl8.Size = New System.Drawing.Size(130, 20)
        Me.Lbl8.Text = "Stock As On"
        Me.Lbl8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DTPDate1
        '
        Me.DTPDate1.CustomFormat = "dd/MM/yyyy"
        Me.DTPDate1.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DTPDate1.Name = "DTPDate1"
        Me.DTPDate1.Size = New System.Drawing.Size(106, 20)
        Me.DTPDate1.TabIndex = 8
        '
        'Lbl9
        '
        Me.Lbl9.Name = "Lbl9"
        Me.Lbl9.Size = New System.Drawing.Size(130, 20)
        Me.Lbl9.Text = "Godown"
        Me.Lbl9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbGodown
        '
        Me.CmbGodown.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbGodown.Name = "CmbGodown"
        Me.CmbGodown.Size = New System.Drawing.Size(150, 21)
        Me.CmbGodown.TabIndex = 9
        '
        'BtnShow
        '
        Me.BtnShow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnShow.Location = New System.Drawing.Point(477, 241)
        Me.BtnShow.Name = "BtnShow"
        Me.BtnShow.Size = New System.Drawing.Size(113, 27)
        Me.BtnShow.TabIndex = 1
        Me.BtnShow.Text = "&SHOW"
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(596, 241)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(113, 27)
        Me.BtnPrint.TabIndex = 2
        Me.BtnPrint.Text = "&PRINT"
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
        Me.DGV1.Location = New System.Drawing.Point(0, 278)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(867, 275)
        Me.DGV1.TabIndex = 3
        '
        'FrmRptStock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(867, 553)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.Controls.Add(Me.BtnShow)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptStock"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Closing Stock Report"
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtItemCode As System.Windows.Forms.TextBox
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents CmbBrandName As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtItemName As System.Windows.Forms.TextBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TxtItemDesc As System.Windows.Forms.TextBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents CmbItemType As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl6 As System.Windows.Forms.Label
    Friend WithEvents CmbCompanyName As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl7 As System.Windows.Forms.Label
    Friend WithEvents TxtPackingSize As System.Windows.Forms.TextBox
    Friend WithEvents Lbl13 As System.Windows.Forms.Label
    Friend WithEvents CmbExempted As System.Windows.Forms.ComboBox
    Friend WithEvents Lbl8 As System.Windows.Forms.Label
    Friend WithEvents DTPDate1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Lbl9 As System.Windows.Forms.Label
    Friend WithEvents CmbGodown As System.Windows.Forms.ComboBox
    Friend WithEvents BtnShow As System.Windows.Forms.Button
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
End Class
