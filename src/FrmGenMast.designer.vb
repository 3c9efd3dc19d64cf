<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmGenMast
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
        Me.Lbl1 = New System.Windows.Forms.Label()
        Me.TxtFieldValue = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.TxtSearch = New System.Windows.Forms.TextBox()
        Me.LblTransactionType = New System.Windows.Forms.Label()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.Lbl2 = New System.Windows.Forms.Label()
        Me.TxtCGST = New System.Windows.Forms.TextBox()
        Me.Lbl3 = New System.Windows.Forms.Label()
        Me.TxtSGST = New System.Windows.Forms.TextBox()
        Me.Lbl4 = New System.Windows.Forms.Label()
        Me.TxtIGST = New System.Windows.Forms.TextBox()
        Me.Lbl5 = New System.Windows.Forms.Label()
        Me.TxtHSNCODE = New System.Windows.Forms.TextBox()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Lbl1
        '
        Me.Lbl1.AutoSize = True
        Me.Lbl1.Location = New System.Drawing.Point(13, 70)
        Me.Lbl1.Name = "Lbl1"
        Me.Lbl1.Size = New System.Drawing.Size(63, 13)
        Me.Lbl1.TabIndex = 43
        Me.Lbl1.Text = "Genral Field"
        Me.Lbl1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtFieldValue
        '
        Me.TxtFieldValue.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtFieldValue.Location = New System.Drawing.Point(97, 68)
        Me.TxtFieldValue.MaxLength = 50
        Me.TxtFieldValue.Name = "TxtFieldValue"
        Me.TxtFieldValue.Size = New System.Drawing.Size(173, 20)
        Me.TxtFieldValue.TabIndex = 0
        Me.TxtFieldValue.Tag = ""
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(149, 198)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(292, 4)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.Size = New System.Drawing.Size(238, 269)
        Me.DGV1.TabIndex = 45
        '
        'TxtSearch
        '
        Me.TxtSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSearch.CharacterCasing = System.Windows.Forms.CharacterCasing.Upper
        Me.TxtSearch.Location = New System.Drawing.Point(97, 42)
        Me.TxtSearch.MaxLength = 50
        Me.TxtSearch.Name = "TxtSearch"
        Me.TxtSearch.Size = New System.Drawing.Size(173, 20)
        Me.TxtSearch.TabIndex = 46
        Me.TxtSearch.Tag = ""
        Me.TxtSearch.Visible = False
        '
        'LblTransactionType
        '
        Me.LblTransactionType.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.LblTransactionType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblTransactionType.ForeColor = System.Drawing.Color.Maroon
        Me.LblTransactionType.Location = New System.Drawing.Point(-2, 4)
        Me.LblTransactionType.Name = "LblTransactionType"
        Me.LblTransactionType.Size = New System.Drawing.Size(288, 20)
        Me.LblTransactionType.TabIndex = 194
        Me.LblTransactionType.Text = "Transaction Type"
        Me.LblTransactionType.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(-2, 276)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(532, 31)
        Me.Label27.TabIndex = 208
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = "F2 -Edit Record,                                               Delete Key" & _
            "- For Delete Record "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lbl2
        '
        Me.Lbl2.AutoSize = True
        Me.Lbl2.Location = New System.Drawing.Point(13, 96)
        Me.Lbl2.Name = "Lbl2"
        Me.Lbl2.Size = New System.Drawing.Size(47, 13)
        Me.Lbl2.TabIndex = 210
        Me.Lbl2.Text = "CGST %"
        Me.Lbl2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCGST
        '
        Me.TxtCGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCGST.Location = New System.Drawing.Point(97, 94)
        Me.TxtCGST.MaxLength = 50
        Me.TxtCGST.Name = "TxtCGST"
        Me.TxtCGST.Size = New System.Drawing.Size(173, 20)
        Me.TxtCGST.TabIndex = 1
        Me.TxtCGST.Tag = ""
        '
        'Lbl3
        '
        Me.Lbl3.AutoSize = True
        Me.Lbl3.Location = New System.Drawing.Point(13, 122)
        Me.Lbl3.Name = "Lbl3"
        Me.Lbl3.Size = New System.Drawing.Size(47, 13)
        Me.Lbl3.TabIndex = 212
        Me.Lbl3.Text = "SGST %"
        Me.Lbl3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSGST
        '
        Me.TxtSGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSGST.Location = New System.Drawing.Point(97, 120)
        Me.TxtSGST.MaxLength = 50
        Me.TxtSGST.Name = "TxtSGST"
        Me.TxtSGST.Size = New System.Drawing.Size(173, 20)
        Me.TxtSGST.TabIndex = 2
        Me.TxtSGST.Tag = ""
        '
        'Lbl4
        '
        Me.Lbl4.AutoSize = True
        Me.Lbl4.Location = New System.Drawing.Point(13, 148)
        Me.Lbl4.Name = "Lbl4"
        Me.Lbl4.Size = New System.Drawing.Size(32, 13)
        Me.Lbl4.TabIndex = 214
        Me.Lbl4.Text = "IGST"
        Me.Lbl4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtIGST
        '
        Me.TxtIGST.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtIGST.Location = New System.Drawing.Point(97, 146)
        Me.TxtIGST.MaxLength = 50
        Me.TxtIGST.Name = "TxtIGST"
        Me.TxtIGST.Size = New System.Drawing.Size(173, 20)
        Me.TxtIGST.TabIndex = 3
        Me.TxtIGST.Tag = ""
        '
        'Lbl5
        '
        Me.Lbl5.AutoSize = True
        Me.Lbl5.Location = New System.Drawing.Point(13, 174)
        Me.Lbl5.Name = "Lbl5"
        Me.Lbl5.Size = New System.Drawing.Size(63, 13)
        Me.Lbl5.TabIndex = 216
        Me.Lbl5.Text = "HSN CODE"
        Me.Lbl5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtHSNCODE
        '
        Me.TxtHSNCODE.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtHSNCODE.Location = New System.Drawing.Point(97, 172)
        Me.TxtHSNCODE.MaxLength = 50
        Me.TxtHSNCODE.Name = "TxtHSNCODE"
        Me.TxtHSNCODE.Size = New System.Drawing.Size(173, 20)
        Me.TxtHSNCODE.TabIndex = 4
        Me.TxtHSNCODE.Tag = ""
        '
        'FrmGenMast
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(531, 305)
        Me.Controls.Add(Me.Lbl5)
        Me.Controls.Add(Me.TxtHSNCODE)
        Me.Controls.Add(Me.Lbl4)
        Me.Controls.Add(Me.TxtIGST)
        Me.Controls.Add(Me.Lbl3)
        Me.Controls.Add(Me.TxtSGST)
        Me.Controls.Add(Me.Lbl2)
        Me.Controls.Add(Me.TxtCGST)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.LblTransactionType)
        Me.Controls.Add(Me.TxtSearch)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.Lbl1)
        Me.Controls.Add(Me.TxtFieldValue)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmGenMast"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Genral Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Lbl1 As System.Windows.Forms.Label
    Friend WithEvents TxtFieldValue As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents TxtSearch As System.Windows.Forms.TextBox
    Friend WithEvents LblTransactionType As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Lbl2 As System.Windows.Forms.Label
    Friend WithEvents TxtCGST As System.Windows.Forms.TextBox
    Friend WithEvents Lbl3 As System.Windows.Forms.Label
    Friend WithEvents TxtSGST As System.Windows.Forms.TextBox
    Friend WithEvents Lbl4 As System.Windows.Forms.Label
    Friend WithEvents TxtIGST As System.Windows.Forms.TextBox
    Friend WithEvents Lbl5 As System.Windows.Forms.Label
    Friend WithEvents TxtHSNCODE As System.Windows.Forms.TextBox
End Class
