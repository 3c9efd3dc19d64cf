<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcSearch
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.BtnFilter = New System.Windows.Forms.Button()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtAcName = New System.Windows.Forms.TextBox()
        Me.LstUnderMain = New System.Windows.Forms.ListBox()
        Me.LstUnder = New System.Windows.Forms.ListBox()
        Me.BtnUnderSelect = New System.Windows.Forms.Button()
        Me.BtnUnderUnLesect = New System.Windows.Forms.Button()
        Me.LnkAddNEw = New System.Windows.Forms.LinkLabel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.GenralAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExpenseAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BankLoanAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.UnsecuredLoanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EmployeeAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.CmbArea = New System.Windows.Forms.ComboBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(-1, 188)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(722, 333)
        Me.DGV1.TabIndex = 1
        '
        'BtnFilter
        '
        Me.BtnFilter.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnFilter.Location = New System.Drawing.Point(576, 146)
        Me.BtnFilter.Name = "BtnFilter"
        Me.BtnFilter.Size = New System.Drawing.Size(121, 27)
        Me.BtnFilter.TabIndex = 1
        Me.BtnFilter.Text = "&Apply Filter"
        Me.BtnFilter.UseVisualStyleBackColor = True
        Me.BtnFilter.Visible = False
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Location = New System.Drawing.Point(55, 13)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(36, 13)
        Me.Lbl2.TabIndex = 42
        Me.Lbl2.Text = "Under"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Location = New System.Drawing.Point(14, 153)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(78, 13)
        Me.Lbl1.TabIndex = 41
        Me.Lbl1.Text = "Account Name"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcName
        '
        Me.TxtAcName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtAcName.Location = New System.Drawing.Point(118, 151)
        Me.TxtAcName.MaxLength = 20
        Me.TxtAcName.Name = "TxtAcName"
        Me.TxtAcName.Size = New System.Drawing.Size(200, 20)
        Me.TxtAcName.TabIndex = 0
        Me.TxtAcName.Tag = ""
        '
        'LstUnderMain
        '
        Me.LstUnderMain.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstUnderMain.FormattingEnabled = True
        Me.LstUnderMain.Location = New System.Drawing.Point(118, 13)
        Me.LstUnderMain.Name = "LstUnderMain"
        Me.LstUnderMain.Size = New System.Drawing.Size(198, 132)
        Me.LstUnderMain.TabIndex = 3
        '
        'LstUnder
        '
        Me.LstUnder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LstUnder.FormattingEnabled = True
        Me.LstUnder.Location = New System.Drawing.Point(356, 13)
        Me.LstUnder.Name = "LstUnder"
        Me.LstUnder.Size = New System.Drawing.Size(198, 132)
        Me.LstUnder.TabIndex = 5
        '
        'BtnUnderSelect
        '
        Me.BtnUnderSelect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUnderSelect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUnderSelect.Location = New System.Drawing.Point(322, 13)
        Me.BtnUnderSelect.Name = "BtnUnderSelect"
        Me.BtnUnderSelect.Size = New System.Drawing.Size(28, 24)
        Me.BtnUnderSelect.TabIndex = 2
        Me.BtnUnderSelect.Text = ">"
        Me.BtnUnderSelect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnUnderSelect.UseVisualStyleBackColor = True
        '
        'BtnUnderUnLesect
        '
        Me.BtnUnderUnLesect.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnUnderUnLesect.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnUnderUnLesect.Location = New System.Drawing.Point(322, 43)
        Me.BtnUnderUnLesect.Name = "BtnUnderUnLesect"
        Me.BtnUnderUnLesect.Size = New System.Drawing.Size(28, 24)
        Me.BtnUnderUnLesect.TabIndex = 3
        Me.BtnUnderUnLesect.Text = "<"
        Me.BtnUnderUnLesect.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.BtnUnderUnLesect.UseVisualStyleBackColor = True
        '
        'LnkAddNEw
        '
        Me.LnkAddNEw.AutoSize = True
        Me.LnkAddNEw.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkAddNEw.Location = New System.Drawing.Point(572, 17)
        Me.LnkAddNEw.Name = "LnkAddNEw"
        Me.LnkAddNEw.Size = New System.Drawing.Size(136, 20)
        Me.LnkAddNEw.TabIndex = 4
        Me.LnkAddNEw.TabStop = True
        Me.LnkAddNEw.Text = "Add New Account"
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Font = New System.Drawing.Font("Segoe UI", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenralAccountToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.SupplierToolStripMenuItem, Me.ExpenseAccountToolStripMenuItem, Me.BankAccountToolStripMenuItem, Me.BankLoanAccountToolStripMenuItem, Me.UnsecuredLoanToolStripMenuItem, Me.EmployeeAccountToolStripMenuItem})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(205, 196)
        '
        'GenralAccountToolStripMenuItem
        '
        Me.GenralAccountToolStripMenuItem.Name = "GenralAccountToolStripMenuItem"
        Me.GenralAccountToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.GenralAccountToolStripMenuItem.Text = "Genral Account"
        '
        'CustomerToolStripMenuItem
        '
        Me.CustomerToolStripMenuItem.Name = "CustomerToolStripMenuItem"
        Me.CustomerToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.CustomerToolStripMenuItem.Text = "Customer"
        '
        'SupplierToolStripMenuItem
        '
        Me.SupplierToolStripMenuItem.Name = "SupplierToolStripMenuItem"
        Me.SupplierToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.SupplierToolStripMenuItem.Text = "Supplier"
        '
        'ExpenseAccountToolStripMenuItem
        '
        Me.ExpenseAccountToolStripMenuItem.Name = "ExpenseAccountToolStripMenuItem"
        Me.ExpenseAccountToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.ExpenseAccountToolStripMenuItem.Text = "Expense Account"
        '
        'BankAccountToolStripMenuItem
        '
        Me.BankAccountToolStripMenuItem.Name = "BankAccountToolStripMenuItem"
        Me.BankAccountToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.BankAccountToolStripMenuItem.Text = "Bank Account"
        '
        'BankLoanAccountToolStripMenuItem
        '
        Me.BankLoanAccountToolStripMenuItem.Name = "BankLoanAccountToolStripMenuItem"
        Me.BankLoanAccountToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.BankLoanAccountToolStripMenuItem.Text = "Bank Loan Account"
        '
        'UnsecuredLoanToolStripMenuItem
        '
        Me.UnsecuredLoanToolStripMenuItem.Name = "UnsecuredLoanToolStripMenuItem"
        Me.UnsecuredLoanToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.UnsecuredLoanToolStripMenuItem.Text = "Unsecured Loan"
        '
        'EmployeeAccountToolStripMenuItem
        '
        Me.EmployeeAccountToolStripMenuItem.Name = "EmployeeAccountToolStripMenuItem"
        Me.EmployeeAccountToolStripMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.EmployeeAccountToolStripMenuItem.Text = "Employee Account"
        '
        'Lbl3
        '
        Me.Lbl3.Location = New System.Drawing.Point(324, 151)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(54, 20)
        Me.Lbl3.TabIndex = 46
        Me.Lbl3.Text = "Area"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbArea
        '
        Me.CmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbArea.FormattingEnabled = True
        Me.CmbArea.Location = New System.Drawing.Point(384, 152)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.Size = New System.Drawing.Size(170, 21)
        Me.CmbArea.TabIndex = 45
        Me.CmbArea.Tag = ""
        '
        'FrmAcSearch
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(720, 522)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.CmbArea)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.LnkAddNEw)
        Me.Controls.Add(Me.BtnUnderUnLesect)
        Me.Controls.Add(Me.BtnUnderSelect)
        Me.Controls.Add(Me.LstUnder)
        Me.Controls.Add(Me.LstUnderMain)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.TxtAcName)
        Me.Controls.Add(Me.BtnFilter)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcSearch"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "A/c Searching..."
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents BtnFilter As System.Windows.Forms.Button
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName As System.Windows.Forms.TextBox
    Friend WithEvents LstUnderMain As System.Windows.Forms.ListBox
    Friend WithEvents LstUnder As System.Windows.Forms.ListBox
    Friend WithEvents BtnUnderSelect As System.Windows.Forms.Button
    Friend WithEvents BtnUnderUnLesect As System.Windows.Forms.Button
    Friend WithEvents LnkAddNEw As System.Windows.Forms.LinkLabel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents GenralAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankLoanAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnsecuredLoanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents CmbArea As System.Windows.Forms.ComboBox
End Class
