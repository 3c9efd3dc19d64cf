<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmBOM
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
        Me.TxtItemName1 = New System.Windows.Forms.TextBox()
        Me.BtnItemCode1 = New System.Windows.Forms.Button()
        Me.TxtItemID1 = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TxtItemName2 = New System.Windows.Forms.TextBox()
        Me.BtnItemCode2 = New System.Windows.Forms.Button()
        Me.TxtItemID2 = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.TxtQty = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.LblUnit = New System.Windows.Forms.Label()
        Me.TxtUnit = New System.Windows.Forms.TextBox()
        Me.TxtMaterial = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.TxtCQty = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TxtCRate = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.TxtAmount = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.DGVC = New System.Windows.Forms.DataGridView()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.BtnCAdd = New System.Windows.Forms.Button()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVC, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TxtItemName1
        '
        Me.TxtItemName1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemName1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName1.Location = New System.Drawing.Point(225, 16)
        Me.TxtItemName1.Name = "TxtItemName1"
        Me.TxtItemName1.ReadOnly = True
        Me.TxtItemName1.Size = New System.Drawing.Size(392, 20)
        Me.TxtItemName1.TabIndex = 112
        Me.TxtItemName1.TabStop = False
        Me.TxtItemName1.Tag = ""
        '
        'BtnItemCode1
        '
        Me.BtnItemCode1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItemCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItemCode1.Location = New System.Drawing.Point(188, 16)
        Me.BtnItemCode1.Name = "BtnItemCode1"
        Me.BtnItemCode1.Size = New System.Drawing.Size(31, 20)
        Me.BtnItemCode1.TabIndex = 0
        Me.BtnItemCode1.Text = "---"
        Me.BtnItemCode1.UseVisualStyleBackColor = True
        '
        'TxtItemID1
        '
        Me.TxtItemID1.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemID1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemID1.Location = New System.Drawing.Point(135, 16)
        Me.TxtItemID1.Name = "TxtItemID1"
        Me.TxtItemID1.ReadOnly = True
        Me.TxtItemID1.Size = New System.Drawing.Size(47, 20)
        Me.TxtItemID1.TabIndex = 111
        Me.TxtItemID1.TabStop = False
        Me.TxtItemID1.Tag = ""
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(31, 18)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(98, 13)
        Me.Label5.TabIndex = 110
        Me.Label5.Text = "Manufacturing Item"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(7, 64)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(175, 24)
        Me.Label1.TabIndex = 113
        Me.Label1.Tag = "Required Material"
        Me.Label1.Text = "Required Material"
        '
        'TxtItemName2
        '
        Me.TxtItemName2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemName2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemName2.Location = New System.Drawing.Point(103, 120)
        Me.TxtItemName2.Name = "TxtItemName2"
        Me.TxtItemName2.ReadOnly = True
        Me.TxtItemName2.Size = New System.Drawing.Size(210, 20)
        Me.TxtItemName2.TabIndex = 117
        Me.TxtItemName2.TabStop = False
        Me.TxtItemName2.Tag = ""
        '
        'BtnItemCode2
        '
        Me.BtnItemCode2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnItemCode2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnItemCode2.Location = New System.Drawing.Point(66, 120)
        Me.BtnItemCode2.Name = "BtnItemCode2"
        Me.BtnItemCode2.Size = New System.Drawing.Size(31, 20)
        Me.BtnItemCode2.TabIndex = 1
        Me.BtnItemCode2.Text = "---"
        Me.BtnItemCode2.UseVisualStyleBackColor = True
        '
        'TxtItemID2
        '
        Me.TxtItemID2.BackColor = System.Drawing.SystemColors.Control
        Me.TxtItemID2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtItemID2.Location = New System.Drawing.Point(13, 120)
        Me.TxtItemID2.Name = "TxtItemID2"
        Me.TxtItemID2.ReadOnly = True
        Me.TxtItemID2.Size = New System.Drawing.Size(47, 20)
        Me.TxtItemID2.TabIndex = 116
        Me.TxtItemID2.TabStop = False
        Me.TxtItemID2.Tag = ""
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(9, 104)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(27, 13)
        Me.Label2.TabIndex = 115
        Me.Label2.Text = "Item"
        '
        'TxtQty
        '
        Me.TxtQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtQty.Location = New System.Drawing.Point(380, 120)
        Me.TxtQty.MaxLength = 5
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(69, 20)
        Me.TxtQty.TabIndex = 2
        Me.TxtQty.Tag = ""
        Me.TxtQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(426, 104)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(23, 13)
        Me.Label6.TabIndex = 119
        Me.Label6.Text = "Qty"
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Location = New System.Drawing.Point(455, 104)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(40, 36)
        Me.BtnAdd.TabIndex = 3
        Me.BtnAdd.Text = "&Add"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(823, 437)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 9
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(12, 146)
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.Size = New System.Drawing.Size(483, 269)
        Me.DGV1.TabIndex = 122
        '
        'LblUnit
        '
        Me.LblUnit.AutoSize = True
        Me.LblUnit.Location = New System.Drawing.Point(316, 104)
        Me.LblUnit.Name = "LblUnit"
        Me.LblUnit.Size = New System.Drawing.Size(26, 13)
        Me.LblUnit.TabIndex = 124
        Me.LblUnit.Text = "Unit"
        Me.LblUnit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtUnit
        '
        Me.TxtUnit.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtUnit.Location = New System.Drawing.Point(319, 120)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.ReadOnly = True
        Me.TxtUnit.Size = New System.Drawing.Size(55, 20)
        Me.TxtUnit.TabIndex = 123
        Me.TxtUnit.TabStop = False
        Me.TxtUnit.Tag = ""
        '
        'TxtMaterial
        '
        Me.TxtMaterial.BackColor = System.Drawing.Color.White
        Me.TxtMaterial.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMaterial.Location = New System.Drawing.Point(519, 122)
        Me.TxtMaterial.Name = "TxtMaterial"
        Me.TxtMaterial.Size = New System.Drawing.Size(197, 20)
        Me.TxtMaterial.TabIndex = 4
        Me.TxtMaterial.Tag = ""
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(516, 106)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(44, 13)
        Me.Label3.TabIndex = 125
        Me.Label3.Text = "Material"
        '
        'TxtCQty
        '
        Me.TxtCQty.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCQty.Location = New System.Drawing.Point(718, 122)
        Me.TxtCQty.MaxLength = 5
        Me.TxtCQty.Name = "TxtCQty"
        Me.TxtCQty.Size = New System.Drawing.Size(48, 20)
        Me.TxtCQty.TabIndex = 5
        Me.TxtCQty.Tag = ""
        Me.TxtCQty.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(743, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(23, 13)
        Me.Label4.TabIndex = 128
        Me.Label4.Text = "Qty"
        '
        'TxtCRate
        '
        Me.TxtCRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCRate.Location = New System.Drawing.Point(772, 122)
        Me.TxtCRate.MaxLength = 5
        Me.TxtCRate.Name = "TxtCRate"
        Me.TxtCRate.Size = New System.Drawing.Size(58, 20)
        Me.TxtCRate.TabIndex = 6
        Me.TxtCRate.Tag = ""
        Me.TxtCRate.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(800, 106)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(30, 13)
        Me.Label7.TabIndex = 130
        Me.Label7.Text = "Rate"
        '
        'TxtAmount
        '
        Me.TxtAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmount.Location = New System.Drawing.Point(836, 122)
        Me.TxtAmount.MaxLength = 5
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(69, 20)
        Me.TxtAmount.TabIndex = 7
        Me.TxtAmount.Tag = ""
        Me.TxtAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(862, 106)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 132
        Me.Label8.Text = "Amount"
        '
        'DGVC
        '
        Me.DGVC.AllowUserToAddRows = False
        Me.DGVC.AllowUserToDeleteRows = False
        Me.DGVC.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.DGVC.BackgroundColor = System.Drawing.Color.White
        Me.DGVC.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVC.Location = New System.Drawing.Point(519, 146)
        Me.DGVC.Name = "DGVC"
        Me.DGVC.ReadOnly = True
        Me.DGVC.RowHeadersVisible = False
        Me.DGVC.Size = New System.Drawing.Size(432, 269)
        Me.DGVC.TabIndex = 133
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Black
        Me.Label9.Location = New System.Drawing.Point(511, 64)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(2, 381)
        Me.Label9.TabIndex = 134
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(515, 64)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(206, 24)
        Me.Label10.TabIndex = 135
        Me.Label10.Tag = "Required Material"
        Me.Label10.Text = "Consumable Material"
        '
        'BtnCAdd
        '
        Me.BtnCAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnCAdd.Location = New System.Drawing.Point(911, 106)
        Me.BtnCAdd.Name = "BtnCAdd"
        Me.BtnCAdd.Size = New System.Drawing.Size(40, 36)
        Me.BtnCAdd.TabIndex = 8
        Me.BtnCAdd.Text = "&Add"
        Me.BtnCAdd.UseVisualStyleBackColor = True
        '
        'FrmBOM
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(963, 489)
        Me.Controls.Add(Me.BtnCAdd)
        Me.Controls.Add(Me.Label10)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.DGVC)
        Me.Controls.Add(Me.TxtAmount)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.TxtCRate)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.TxtCQty)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TxtMaterial)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.LblUnit)
        Me.Controls.Add(Me.TxtUnit)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.BtnAdd)
        Me.Controls.Add(Me.TxtQty)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.TxtItemName2)
        Me.Controls.Add(Me.BtnItemCode2)
        Me.Controls.Add(Me.TxtItemID2)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.TxtItemName1)
        Me.Controls.Add(Me.BtnItemCode1)
        Me.Controls.Add(Me.TxtItemID1)
        Me.Controls.Add(Me.Label5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmBOM"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Bill Of Material"
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVC, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TxtItemName1 As System.Windows.Forms.TextBox
    Friend WithEvents BtnItemCode1 As System.Windows.Forms.Button
    Friend WithEvents TxtItemID1 As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents TxtItemName2 As System.Windows.Forms.TextBox
    Friend WithEvents BtnItemCode2 As System.Windows.Forms.Button
    Friend WithEvents TxtItemID2 As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents LblUnit As System.Windows.Forms.Label
    Friend WithEvents TxtUnit As System.Windows.Forms.TextBox
    Friend WithEvents TxtMaterial As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents TxtCRate As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents TxtCQty As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents DGVC As System.Windows.Forms.DataGridView
    Friend WithEvents TxtAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents BtnCAdd As System.Windows.Forms.Button
End Class
