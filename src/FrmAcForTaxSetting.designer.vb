<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcForTaxSetting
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.CmbTaxesFor = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.DGVTax = New System.Windows.Forms.DataGridView()
        Me.BtnAdd1 = New System.Windows.Forms.Button()
        Me.TxtAcName1 = New System.Windows.Forms.TextBox()
        Me.BtnAcCode1 = New System.Windows.Forms.Button()
        Me.TxtAcCode1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.BtnSave = New System.Windows.Forms.Button()
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'CmbTaxesFor
        '
        Me.CmbTaxesFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxesFor.FormattingEnabled = True
        Me.CmbTaxesFor.Items.AddRange(New Object() {"PURCHASE", "SALE"})
        Me.CmbTaxesFor.Location = New System.Drawing.Point(91, 12)
        Me.CmbTaxesFor.Name = "CmbTaxesFor"
        Me.CmbTaxesFor.Size = New System.Drawing.Size(276, 21)
        Me.CmbTaxesFor.TabIndex = 181
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(22, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 182
        Me.Label1.Text = "Taxes For"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGVTax
        '
        Me.DGVTax.AllowUserToAddRows = False
        Me.DGVTax.AllowUserToDeleteRows = False
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVTax.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle2
        Me.DGVTax.BackgroundColor = System.Drawing.Color.White
        Me.DGVTax.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVTax.ColumnHeadersVisible = False
        Me.DGVTax.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVTax.Location = New System.Drawing.Point(25, 106)
        Me.DGVTax.MultiSelect = False
        Me.DGVTax.Name = "DGVTax"
        Me.DGVTax.ReadOnly = True
        Me.DGVTax.RowHeadersVisible = False
        Me.DGVTax.Size = New System.Drawing.Size(396, 141)
        Me.DGVTax.TabIndex = 183
        '
        'BtnAdd1
        '
        Me.BtnAdd1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd1.Location = New System.Drawing.Point(381, 64)
        Me.BtnAdd1.Name = "BtnAdd1"
        Me.BtnAdd1.Size = New System.Drawing.Size(40, 36)
        Me.BtnAdd1.TabIndex = 219
        Me.BtnAdd1.Text = "&Add"
        Me.BtnAdd1.UseVisualStyleBackColor = True
        '
        'TxtAcName1
        '
        Me.TxtAcName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName1.Location = New System.Drawing.Point(115, 80)
        Me.TxtAcName1.Name = "TxtAcName1"
        Me.TxtAcName1.ReadOnly = True
        Me.TxtAcName1.Size = New System.Drawing.Size(260, 20)
        Me.TxtAcName1.TabIndex = 222
        Me.TxtAcName1.TabStop = False
        Me.TxtAcName1.Tag = ""
        '
        'BtnAcCode1
        '
        Me.BtnAcCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAcCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAcCode1.Location = New System.Drawing.Point(78, 80)
        Me.BtnAcCode1.Name = "BtnAcCode1"
        Me.BtnAcCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnAcCode1.TabIndex = 218
        Me.BtnAcCode1.Text = "---"
        Me.BtnAcCode1.UseVisualStyleBackColor = True
        '
        'TxtAcCode1
        '
        Me.TxtAcCode1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtAcCode1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcCode1.Location = New System.Drawing.Point(25, 80)
        Me.TxtAcCode1.Name = "TxtAcCode1"
        Me.TxtAcCode1.ReadOnly = True
        Me.TxtAcCode1.Size = New System.Drawing.Size(47, 20)
        Me.TxtAcCode1.TabIndex = 221
        Me.TxtAcCode1.TabStop = False
        Me.TxtAcCode1.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(22, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(47, 13)
        Me.Label5.TabIndex = 220
        Me.Label5.Text = "Account"
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(316, 253)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 223
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmAcForTaxSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(450, 308)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnAdd1)
        Me.Controls.Add(Me.TxtAcName1)
        Me.Controls.Add(Me.BtnAcCode1)
        Me.Controls.Add(Me.TxtAcCode1)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.DGVTax)
        Me.Controls.Add(Me.CmbTaxesFor)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcForTaxSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account for Taxes"
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents CmbTaxesFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DGVTax As System.Windows.Forms.DataGridView
    Friend WithEvents BtnAdd1 As System.Windows.Forms.Button
    Friend WithEvents TxtAcName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnAcCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtAcCode1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
