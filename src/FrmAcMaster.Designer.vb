<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmAcMaster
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
        Me.LblAcID = New System.Windows.Forms.Label()
        Me.TxtAcID = New System.Windows.Forms.TextBox()
        Me.LblAccountName = New System.Windows.Forms.Label()
        Me.TxtAccountName = New System.Windows.Forms.TextBox()
        Me.LblUnder = New System.Windows.Forms.Label()
        Me.CmbUnder = New System.Windows.Forms.ComboBox()
        Me.LblArea = New System.Windows.Forms.Label()
        Me.CmbArea = New System.Windows.Forms.ComboBox()
        Me.LblOpeningBalance = New System.Windows.Forms.Label()
        Me.TxtOpeningBalance = New System.Windows.Forms.TextBox()
        Me.CmbCRDR = New System.Windows.Forms.ComboBox()
        Me.LblDetailedAddress = New System.Windows.Forms.Label()
        Me.TxtDetailedAddress = New System.Windows.Forms.TextBox()
        Me.LblMobile = New System.Windows.Forms.Label()
        Me.TxtMobile = New System.Windows.Forms.TextBox()
        Me.LblPhone = New System.Windows.Forms.Label()
        Me.TxtPhone = New System.Windows.Forms.TextBox()
        Me.LblCreditLimitAmount = New System.Windows.Forms.Label()
        Me.TxtCreditLimitAmount = New System.Windows.Forms.TextBox()
        Me.LblCreditLimitDays = New System.Windows.Forms.Label()
        Me.TxtCreditLimitDays = New System.Windows.Forms.TextBox()
        Me.LblDepartment = New System.Windows.Forms.Label()
        Me.CmbDepartment = New System.Windows.Forms.ComboBox()
        Me.LblSTRegNo = New System.Windows.Forms.Label()
        Me.TxtSTRegNo = New System.Windows.Forms.TextBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label27 = New System.Windows.Forms.Label()
        Me.ErrorProvider1 = New System.Windows.Forms.ErrorProvider(Me.components)
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'LblAcID
        '
        Me.LblAcID.Location = New System.Drawing.Point(12, 15)
        Me.LblAcID.Name = "LblAcID"
        Me.LblAcID.Size = New System.Drawing.Size(110, 20)
        Me.LblAcID.TabIndex = 0
        Me.LblAcID.Text = "A/c ID"
        Me.LblAcID.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAcID
        '
        Me.TxtAcID.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAcID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcID.Location = New System.Drawing.Point(128, 15)
        Me.TxtAcID.Name = "TxtAcID"
        Me.TxtAcID.ReadOnly = True
        Me.TxtAcID.Size = New System.Drawing.Size(80, 20)
        Me.TxtAcID.TabIndex = 1
        Me.TxtAcID.TabStop = False
        '
        'LblAccountName
        '
        Me.LblAccountName.Location = New System.Drawing.Point(12, 42)
        Me.LblAccountName.Name = "LblAccountName"
        Me.LblAccountName.Size = New System.Drawing.Size(110, 20)
        Me.LblAccountName.TabIndex = 2
        Me.LblAccountName.Text = "Account Name"
        Me.LblAccountName.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAccountName
        '
        Me.TxtAccountName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAccountName.Location = New System.Drawing.Point(128, 42)
        Me.TxtAccountName.MaxLength = 100
        Me.TxtAccountName.Name = "TxtAccountName"
        Me.TxtAccountName.Size = New System.Drawing.Size(250, 20)
        Me.TxtAccountName.TabIndex = 3
        Me.TxtAccountName.Tag = "Account Name"
        '
        'LblUnder
        '
        Me.LblUnder.Location = New System.Drawing.Point(12, 69)
        Me.LblUnder.Name = "LblUnder"
        Me.LblUnder.Size = New System.Drawing.Size(110, 20)
        Me.LblUnder.TabIndex = 4
        Me.LblUnder.Text = "Under"
        Me.LblUnder.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbUnder
        '
        Me.CmbUnder.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbUnder.FormattingEnabled = True
        Me.CmbUnder.Location = New System.Drawing.Point(128, 69)
        Me.CmbUnder.Name = "CmbUnder"
        Me.CmbUnder.Size = New System.Drawing.Size(250, 21)
        Me.CmbUnder.TabIndex = 5
        Me.CmbUnder.Tag = "Under"
        '
        'LblArea
        '
        Me.LblArea.Location = New System.Drawing.Point(12, 96)
        Me.LblArea.Name = "LblArea"
        Me.LblArea.Size = New System.Drawing.Size(110, 20)
        Me.LblArea.TabIndex = 6
        Me.LblArea.Text = "Area"
        Me.LblArea.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbArea
        '
        Me.CmbArea.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbArea.FormattingEnabled = True
        Me.CmbArea.Location = New System.Drawing.Point(128, 96)
        Me.CmbArea.Name = "CmbArea"
        Me.CmbArea.Size = New System.Drawing.Size(250, 21)
        Me.CmbArea.TabIndex = 7
        '
        'LblOpeningBalance
        '
        Me.LblOpeningBalance.Location = New System.Drawing.Point(12, 123)
        Me.LblOpeningBalance.Name = "LblOpeningBalance"
        Me.LblOpeningBalance.Size = New System.Drawing.Size(110, 20)
        Me.LblOpeningBalance.TabIndex = 8
        Me.LblOpeningBalance.Text = "Opening Balance"
        Me.LblOpeningBalance.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtOpeningBalance
        '
        Me.TxtOpeningBalance.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtOpeningBalance.Location = New System.Drawing.Point(128, 123)
        Me.TxtOpeningBalance.Name = "TxtOpeningBalance"
        Me.TxtOpeningBalance.Size = New System.Drawing.Size(120, 20)
        Me.TxtOpeningBalance.TabIndex = 9
        Me.TxtOpeningBalance.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CmbCRDR
        '
        Me.CmbCRDR.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbCRDR.FormattingEnabled = True
        Me.CmbCRDR.Items.AddRange(New Object() {"DR", "CR"})
        Me.CmbCRDR.Location = New System.Drawing.Point(254, 123)
        Me.CmbCRDR.Name = "CmbCRDR"
        Me.CmbCRDR.Size = New System.Drawing.Size(60, 21)
        Me.CmbCRDR.TabIndex = 10
        '
        'LblDetailedAddress
        '
        Me.LblDetailedAddress.Location = New System.Drawing.Point(12, 150)
        Me.LblDetailedAddress.Name = "LblDetailedAddress"
        Me.LblDetailedAddress.Size = New System.Drawing.Size(110, 20)
        Me.LblDetailedAddress.TabIndex = 11
        Me.LblDetailedAddress.Text = "Address"
        Me.LblDetailedAddress.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDetailedAddress
        '
        Me.TxtDetailedAddress.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtDetailedAddress.Location = New System.Drawing.Point(128, 150)
        Me.TxtDetailedAddress.MaxLength = 250
        Me.TxtDetailedAddress.Multiline = True
        Me.TxtDetailedAddress.Name = "TxtDetailedAddress"
        Me.TxtDetailedAddress.Size = New System.Drawing.Size(250, 47)
        Me.TxtDetailedAddress.TabIndex = 12
        '
        'LblMobile
        '
        Me.LblMobile.Location = New System.Drawing.Point(400, 15)
        Me.LblMobile.Name = "LblMobile"
        Me.LblMobile.Size = New System.Drawing.Size(110, 20)
        Me.LblMobile.TabIndex = 13
        Me.LblMobile.Text = "Mobile"
        Me.LblMobile.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtMobile
        '
        Me.TxtMobile.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtMobile.Location = New System.Drawing.Point(516, 15)
        Me.TxtMobile.MaxLength = 50
        Me.TxtMobile.Name = "TxtMobile"
        Me.TxtMobile.Size = New System.Drawing.Size(150, 20)
        Me.TxtMobile.TabIndex = 14
        '
        'LblPhone
        '
        Me.LblPhone.Location = New System.Drawing.Point(400, 42)
        Me.LblPhone.Name = "LblPhone"
        Me.LblPhone.Size = New System.Drawing.Size(110, 20)
        Me.LblPhone.TabIndex = 15
        Me.LblPhone.Text = "Phone"
        Me.LblPhone.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtPhone
        '
        Me.TxtPhone.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPhone.Location = New System.Drawing.Point(516, 42)
        Me.TxtPhone.MaxLength = 50
        Me.TxtPhone.Name = "TxtPhone"
        Me.TxtPhone.Size = New System.Drawing.Size(150, 20)
        Me.TxtPhone.TabIndex = 16
        '
        'LblCreditLimitAmount
        '
        Me.LblCreditLimitAmount.Location = New System.Drawing.Point(400, 69)
        Me.LblCreditLimitAmount.Name = "LblCreditLimitAmount"
        Me.LblCreditLimitAmount.Size = New System.Drawing.Size(110, 20)
        Me.LblCreditLimitAmount.TabIndex = 17
        Me.LblCreditLimitAmount.Text = "Credit Limit Amount"
        Me.LblCreditLimitAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCreditLimitAmount
        '
        Me.TxtCreditLimitAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditLimitAmount.Location = New System.Drawing.Point(516, 69)
        Me.TxtCreditLimitAmount.Name = "TxtCreditLimitAmount"
        Me.TxtCreditLimitAmount.Size = New System.Drawing.Size(120, 20)
        Me.TxtCreditLimitAmount.TabIndex = 18
        Me.TxtCreditLimitAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblCreditLimitDays
        '
        Me.LblCreditLimitDays.Location = New System.Drawing.Point(400, 96)
        Me.LblCreditLimitDays.Name = "LblCreditLimitDays"
        Me.LblCreditLimitDays.Size = New System.Drawing.Size(110, 20)
        Me.LblCreditLimitDays.TabIndex = 19
        Me.LblCreditLimitDays.Text = "Credit Limit Days"
        Me.LblCreditLimitDays.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCreditLimitDays
        '
        Me.TxtCreditLimitDays.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtCreditLimitDays.Location = New System.Drawing.Point(516, 96)
        Me.TxtCreditLimitDays.Name = "TxtCreditLimitDays"
        Me.TxtCreditLimitDays.Size = New System.Drawing.Size(120, 20)
        Me.TxtCreditLimitDays.TabIndex = 20
        Me.TxtCreditLimitDays.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblDepartment
        '
        Me.LblDepartment.Location = New System.Drawing.Point(400, 123)
        Me.LblDepartment.Name = "LblDepartment"
        Me.LblDepartment.Size = New System.Drawing.Size(110, 20)
        Me.LblDepartment.TabIndex = 21
        Me.LblDepartment.Text = "Department"
        Me.LblDepartment.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CmbDepartment
        '
        Me.CmbDepartment.FormattingEnabled = True
        Me.CmbDepartment.Items.AddRange(New Object() {"SALE"})
        Me.CmbDepartment.Location = New System.Drawing.Point(516, 123)
        Me.CmbDepartment.Name = "CmbDepartment"
        Me.CmbDepartment.Size = New System.Drawing.Size(150, 21)
        Me.CmbDepartment.TabIndex = 22
        '
        'LblSTRegNo
        '
        Me.LblSTRegNo.Location = New System.Drawing.Point(400, 150)
        Me.LblSTRegNo.Name = "LblSTRegNo"
        Me.LblSTRegNo.Size = New System.Drawing.Size(110, 20)
        Me.LblSTRegNo.TabIndex = 23
        Me.LblSTRegNo.Text = "GST No."
        Me.LblSTRegNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtSTRegNo
        '
        Me.TxtSTRegNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtSTRegNo.Location = New System.Drawing.Point(516, 150)
        Me.TxtSTRegNo.MaxLength = 50
        Me.TxtSTRegNo.Name = "TxtSTRegNo"
        Me.TxtSTRegNo.Size = New System.Drawing.Size(150, 20)
        Me.TxtSTRegNo.TabIndex = 24
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(545, 182)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 25
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.Location = New System.Drawing.Point(0, 218)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(780, 300)
        Me.DGV1.TabIndex = 26
        '
        'Label27
        '
        Me.Label27.BackColor = System.Drawing.Color.LightSteelBlue
        Me.Label27.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label27.ForeColor = System.Drawing.Color.Navy
        Me.Label27.Location = New System.Drawing.Point(0, 518)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(780, 31)
        Me.Label27.TabIndex = 27
        Me.Label27.Tag = "Tip Text"
        Me.Label27.Text = " F2- Edit Record, Delete Key- For Delete Record "
        Me.Label27.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ErrorProvider1
        '
        Me.ErrorProvider1.ContainerControl = Me
        '
        'FrmAcMaster
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(780, 549)
        Me.Controls.Add(Me.Label27)
        Me.Controls.Add(Me.DGV1)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.TxtSTRegNo)
        Me.Controls.Add(Me.LblSTRegNo)
        Me.Controls.Add(Me.CmbDepartment)
        Me.Controls.Add(Me.LblDepartment)
        Me.Controls.Add(Me.TxtCreditLimitDays)
        Me.Controls.Add(Me.LblCreditLimitDays)
        Me.Controls.Add(Me.TxtCreditLimitAmount)
        Me.Controls.Add(Me.LblCreditLimitAmount)
        Me.Controls.Add(Me.TxtPhone)
        Me.Controls.Add(Me.LblPhone)
        Me.Controls.Add(Me.TxtMobile)
        Me.Controls.Add(Me.LblMobile)
        Me.Controls.Add(Me.TxtDetailedAddress)
        Me.Controls.Add(Me.LblDetailedAddress)
        Me.Controls.Add(Me.CmbCRDR)
        Me.Controls.Add(Me.TxtOpeningBalance)
        Me.Controls.Add(Me.LblOpeningBalance)
        Me.Controls.Add(Me.CmbArea)
        Me.Controls.Add(Me.LblArea)
        Me.Controls.Add(Me.CmbUnder)
        Me.Controls.Add(Me.LblUnder)
        Me.Controls.Add(Me.TxtAccountName)
        Me.Controls.Add(Me.LblAccountName)
        Me.Controls.Add(Me.TxtAcID)
        Me.Controls.Add(Me.LblAcID)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAcMaster"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Account Master"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProvider1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents LblAcID As System.Windows.Forms.Label
    Friend WithEvents TxtAcID As System.Windows.Forms.TextBox
    Friend WithEvents LblAccountName As System.Windows.Forms.Label
    Friend WithEvents TxtAccountName As System.Windows.Forms.TextBox
    Friend WithEvents LblUnder As System.Windows.Forms.Label
    Friend WithEvents CmbUnder As System.Windows.Forms.ComboBox
    Friend WithEvents LblArea As System.Windows.Forms.Label
    Friend WithEvents CmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents LblOpeningBalance As System.Windows.Forms.Label
    Friend WithEvents TxtOpeningBalance As System.Windows.Forms.TextBox
    Friend WithEvents CmbCRDR As System.Windows.Forms.ComboBox
    Friend WithEvents LblDetailedAddress As System.Windows.Forms.Label
    Friend WithEvents TxtDetailedAddress As System.Windows.Forms.TextBox
    Friend WithEvents LblMobile As System.Windows.Forms.Label
    Friend WithEvents TxtMobile As System.Windows.Forms.TextBox
    Friend WithEvents LblPhone As System.Windows.Forms.Label
    Friend WithEvents TxtPhone As System.Windows.Forms.TextBox
    Friend WithEvents LblCreditLimitAmount As System.Windows.Forms.Label
    Friend WithEvents TxtCreditLimitAmount As System.Windows.Forms.TextBox
    Friend WithEvents LblCreditLimitDays As System.Windows.Forms.Label
    Friend WithEvents TxtCreditLimitDays As System.Windows.Forms.TextBox
    Friend WithEvents LblDepartment As System.Windows.Forms.Label
    Friend WithEvents CmbDepartment As System.Windows.Forms.ComboBox
    Friend WithEvents LblSTRegNo As System.Windows.Forms.Label
    Friend WithEvents TxtSTRegNo As System.Windows.Forms.TextBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents ErrorProvider1 As System.Windows.Forms.ErrorProvider
End Class
