<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptAcSetting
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
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbSettingFor = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.CmbDrGroupName = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BtnDrAdd = New System.Windows.Forms.Button()
        Me.CmbCrAdd = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.CmbCrGroupName = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.DGVDr = New System.Windows.Forms.DataGridView()
        Me.DGVCr = New System.Windows.Forms.DataGridView()
        Me.BtnSave = New System.Windows.Forms.Button()
        CType(Me.DGVDr, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVCr, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(41, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(58, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Tag = ""
        Me.Label1.Text = "Setting For"
        '
        'CmbSettingFor
        '
        Me.CmbSettingFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbSettingFor.FormattingEnabled = True
        Me.CmbSettingFor.Items.AddRange(New Object() {"Trading Account", "Profit and Loss Account", "Balance Sheet"})
        Me.CmbSettingFor.Location = New System.Drawing.Point(116, 19)
        Me.CmbSettingFor.Name = "CmbSettingFor"
        Me.CmbSettingFor.Size = New System.Drawing.Size(380, 21)
        Me.CmbSettingFor.TabIndex = 0
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Silver
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(12, 64)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(378, 20)
        Me.Label2.TabIndex = 2
        Me.Label2.Tag = ""
        Me.Label2.Text = "Dr Side"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbDrGroupName
        '
        Me.CmbDrGroupName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDrGroupName.FormattingEnabled = True
        Me.CmbDrGroupName.Location = New System.Drawing.Point(15, 113)
        Me.CmbDrGroupName.Name = "CmbDrGroupName"
        Me.CmbDrGroupName.Size = New System.Drawing.Size(321, 21)
        Me.CmbDrGroupName.TabIndex = 1
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 97)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(67, 13)
        Me.Label3.TabIndex = 4
        Me.Label3.Tag = ""
        Me.Label3.Text = "Group Name"
        '
        'BtnDrAdd
        '
        Me.BtnDrAdd.Location = New System.Drawing.Point(344, 109)
        Me.BtnDrAdd.Name = "BtnDrAdd"
        Me.BtnDrAdd.Size = New System.Drawing.Size(45, 24)
        Me.BtnDrAdd.TabIndex = 2
        Me.BtnDrAdd.Text = "Add"
        Me.BtnDrAdd.UseVisualStyleBackColor = True
        '
        'CmbCrAdd
        '
        Me.CmbCrAdd.Location = New System.Drawing.Point(742, 109)
        Me.CmbCrAdd.Name = "CmbCrAdd"
        Me.CmbCrAdd.Size = New System.Drawing.Size(45, 24)
        Me.CmbCrAdd.TabIndex = 4
        Me.CmbCrAdd.Text = "Add"
        Me.CmbCrAdd.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(410, 97)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(67, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Tag = ""
        Me.Label4.Text = "Group Name"
        '
        'CmbCrGroupName
        '
        Me.CmbCrGroupName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCrGroupName.FormattingEnabled = True
        Me.CmbCrGroupName.Location = New System.Drawing.Point(413, 113)
        Me.CmbCrGroupName.Name = "CmbCrGroupName"
        Me.CmbCrGroupName.Size = New System.Drawing.Size(321, 21)
        Me.CmbCrGroupName.TabIndex = 3
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Silver
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(413, 64)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(375, 20)
        Me.Label5.TabIndex = 6
        Me.Label5.Tag = ""
        Me.Label5.Text = "Cr Side"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DGVDr
        '
        Me.DGVDr.AllowUserToAddRows = False
        Me.DGVDr.AllowUserToDeleteRows = False
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVDr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle3
        Me.DGVDr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVDr.BackgroundColor = System.Drawing.Color.White
        Me.DGVDr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDr.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVDr.Location = New System.Drawing.Point(15, 140)
        Me.DGVDr.MultiSelect = False
        Me.DGVDr.Name = "DGVDr"
        Me.DGVDr.ReadOnly = True
        Me.DGVDr.RowHeadersVisible = False
        Me.DGVDr.Size = New System.Drawing.Size(374, 262)
        Me.DGVDr.TabIndex = 130
        '
        'DGVCr
        '
        Me.DGVCr.AllowUserToAddRows = False
        Me.DGVCr.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVCr.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.DGVCr.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGVCr.BackgroundColor = System.Drawing.Color.White
        Me.DGVCr.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVCr.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVCr.Location = New System.Drawing.Point(413, 140)
        Me.DGVCr.MultiSelect = False
        Me.DGVCr.Name = "DGVCr"
        Me.DGVCr.ReadOnly = True
        Me.DGVCr.RowHeadersVisible = False
        Me.DGVCr.Size = New System.Drawing.Size(374, 262)
        Me.DGVCr.TabIndex = 131
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(682, 423)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 5
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'FrmRptAcSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(819, 464)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.DGVCr)
        Me.Controls.Add(Me.DGVDr)
        Me.Controls.Add(Me.CmbCrAdd)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.CmbCrGroupName)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.BtnDrAdd)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.CmbDrGroupName)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.CmbSettingFor)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptAcSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Accounting Report Setting...."
        CType(Me.DGVDr, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVCr, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbSettingFor As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents CmbDrGroupName As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents BtnDrAdd As System.Windows.Forms.Button
    Friend WithEvents CmbCrAdd As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents CmbCrGroupName As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DGVDr As System.Windows.Forms.DataGridView
    Friend WithEvents DGVCr As System.Windows.Forms.DataGridView
    Friend WithEvents BtnSave As System.Windows.Forms.Button
End Class
