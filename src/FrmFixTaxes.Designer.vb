<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmFixTaxes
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
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.PanelTaxes = New System.Windows.Forms.Panel()
        Me.TxtRowNo = New System.Windows.Forms.TextBox()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.CmbTax = New System.Windows.Forms.ComboBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.CmbOn = New System.Windows.Forms.ComboBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.TxtPer = New System.Windows.Forms.TextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.TxtAmt = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.CmbPM = New System.Windows.Forms.ComboBox()
        Me.PanelGross = New System.Windows.Forms.Panel()
        Me.BtnTaxAdd = New System.Windows.Forms.Button()
        Me.BtnDisAdd = New System.Windows.Forms.Button()
        Me.DGVDis = New System.Windows.Forms.DataGridView()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.TxtTotalAmount = New System.Windows.Forms.TextBox()
        Me.LblTotalAmount = New System.Windows.Forms.Label()
        Me.DGVTax = New System.Windows.Forms.DataGridView()
        Me.TxtNetAmount = New System.Windows.Forms.TextBox()
        Me.Label25 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbTaxesFor = New System.Windows.Forms.ComboBox()
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.CmbITemType = New System.Windows.Forms.ComboBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.PanelTaxes.SuspendLayout()
        Me.PanelGross.SuspendLayout()
        CType(Me.DGVDis, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PanelTaxes
        '
        Me.PanelTaxes.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.PanelTaxes.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTaxes.Controls.Add(Me.TxtRowNo)
        Me.PanelTaxes.Controls.Add(Me.Label20)
        Me.PanelTaxes.Controls.Add(Me.Label6)
        Me.PanelTaxes.Controls.Add(Me.CmbTax)
        Me.PanelTaxes.Controls.Add(Me.Label7)
        Me.PanelTaxes.Controls.Add(Me.CmbOn)
        Me.PanelTaxes.Controls.Add(Me.Label8)
        Me.PanelTaxes.Controls.Add(Me.TxtPer)
        Me.PanelTaxes.Controls.Add(Me.Label9)
        Me.PanelTaxes.Controls.Add(Me.TxtAmt)
        Me.PanelTaxes.Controls.Add(Me.Label10)
        Me.PanelTaxes.Controls.Add(Me.CmbPM)
        Me.PanelTaxes.Location = New System.Drawing.Point(12, 80)
        Me.PanelTaxes.Name = "PanelTaxes"
        Me.PanelTaxes.Size = New System.Drawing.Size(454, 194)
        Me.PanelTaxes.TabIndex = 3
        Me.PanelTaxes.Visible = False
        '
        'TxtRowNo
        '
        Me.TxtRowNo.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRowNo.Location = New System.Drawing.Point(38, 74)
        Me.TxtRowNo.Name = "TxtRowNo"
        Me.TxtRowNo.Size = New System.Drawing.Size(63, 20)
        Me.TxtRowNo.TabIndex = 62
        Me.TxtRowNo.Tag = ""
        Me.TxtRowNo.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.TxtRowNo.Visible = False
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label20.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label20.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label20.ForeColor = System.Drawing.Color.White
        Me.Label20.Location = New System.Drawing.Point(-4, -1)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(457, 20)
        Me.Label20.TabIndex = 61
        Me.Label20.Text = "Add Taxces / Discounts / Wages ect...."
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(32, 31)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(51, 13)
        Me.Label6.TabIndex = 52
        Me.Label6.Text = "Particular"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTax
        '
        Me.CmbTax.FormattingEnabled = True
        Me.CmbTax.Location = New System.Drawing.Point(38, 47)
        Me.CmbTax.Name = "CmbTax"
        Me.CmbTax.Size = New System.Drawing.Size(124, 21)
        Me.CmbTax.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(163, 31)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(21, 13)
        Me.Label7.TabIndex = 54
        Me.Label7.Text = "On"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbOn
        '
        Me.CmbOn.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbOn.FormattingEnabled = True
        Me.CmbOn.Items.AddRange(New Object() {"Gross Amount", "Net Amount"})
        Me.CmbOn.Location = New System.Drawing.Point(168, 47)
        Me.CmbOn.Name = "CmbOn"
        Me.CmbOn.Size = New System.Drawing.Size(97, 21)
        Me.CmbOn.TabIndex = 1
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(322, 32)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(15, 13)
        Me.Label8.TabIndex = 57
        Me.Label8.Text = "%"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtPer
        '
        Me.TxtPer.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtPer.Location = New System.Drawing.Point(313, 48)
        Me.TxtPer.Name = "TxtPer"
        Me.TxtPer.Size = New System.Drawing.Size(33, 20)
        Me.TxtPer.TabIndex = 3
        Me.TxtPer.Tag = ""
        Me.TxtPer.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(371, 32)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(43, 13)
        Me.Label9.TabIndex = 59
        Me.Label9.Text = "Amount"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAmt
        '
        Me.TxtAmt.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAmt.Location = New System.Drawing.Point(351, 48)
        Me.TxtAmt.Name = "TxtAmt"
        Me.TxtAmt.Size = New System.Drawing.Size(63, 20)
        Me.TxtAmt.TabIndex = 4
        Me.TxtAmt.Tag = ""
        Me.TxtAmt.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(269, 32)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(27, 13)
        Me.Label10.TabIndex = 60
        Me.Label10.Text = "+ / -"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbPM
        '
        Me.CmbPM.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbPM.FormattingEnabled = True
        Me.CmbPM.Items.AddRange(New Object() {"+", "-"})
        Me.CmbPM.Location = New System.Drawing.Point(270, 47)
        Me.CmbPM.Name = "CmbPM"
        Me.CmbPM.Size = New System.Drawing.Size(37, 21)
        Me.CmbPM.TabIndex = 2
        '
        'PanelGross
        '
        Me.PanelGross.Controls.Add(Me.BtnTaxAdd)
        Me.PanelGross.Controls.Add(Me.BtnDisAdd)
        Me.PanelGross.Controls.Add(Me.DGVDis)
        Me.PanelGross.Controls.Add(Me.Label4)
        Me.PanelGross.Controls.Add(Me.Label19)
        Me.PanelGross.Controls.Add(Me.Label21)
        Me.PanelGross.Controls.Add(Me.Label22)
        Me.PanelGross.Controls.Add(Me.Label23)
        Me.PanelGross.Controls.Add(Me.TxtTotalAmount)
        Me.PanelGross.Controls.Add(Me.LblTotalAmount)
        Me.PanelGross.Controls.Add(Me.DGVTax)
        Me.PanelGross.Controls.Add(Me.TxtNetAmount)
        Me.PanelGross.Controls.Add(Me.Label25)
        Me.PanelGross.Location = New System.Drawing.Point(15, 80)
        Me.PanelGross.Name = "PanelGross"
        Me.PanelGross.Size = New System.Drawing.Size(454, 194)
        Me.PanelGross.TabIndex = 2
        '
        'BtnTaxAdd
        '
        Me.BtnTaxAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnTaxAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnTaxAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnTaxAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnTaxAdd.Location = New System.Drawing.Point(10, 128)
        Me.BtnTaxAdd.Name = "BtnTaxAdd"
        Me.BtnTaxAdd.Size = New System.Drawing.Size(36, 20)
        Me.BtnTaxAdd.TabIndex = 1
        Me.BtnTaxAdd.Text = "ADD"
        Me.BtnTaxAdd.UseVisualStyleBackColor = False
        '
        'BtnDisAdd
        '
        Me.BtnDisAdd.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.BtnDisAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnDisAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnDisAdd.ForeColor = System.Drawing.Color.Black
        Me.BtnDisAdd.Location = New System.Drawing.Point(10, 24)
        Me.BtnDisAdd.Name = "BtnDisAdd"
        Me.BtnDisAdd.Size = New System.Drawing.Size(36, 20)
        Me.BtnDisAdd.TabIndex = 0
        Me.BtnDisAdd.Text = "ADD"
        Me.BtnDisAdd.UseVisualStyleBackColor = False
        '
        'DGVDis
        '
        Me.DGVDis.AllowUserToAddRows = False
        Me.DGVDis.AllowUserToDeleteRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGVDis.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.DGVDis.BackgroundColor = System.Drawing.Color.White
        Me.DGVDis.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGVDis.ColumnHeadersVisible = False
        Me.DGVDis.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGVDis.Location = New System.Drawing.Point(52, 48)
        Me.DGVDis.MultiSelect = False
        Me.DGVDis.Name = "DGVDis"
        Me.DGVDis.ReadOnly = True
        Me.DGVDis.RowHeadersVisible = False
        Me.DGVDis.Size = New System.Drawing.Size(396, 48)
        Me.DGVDis.TabIndex = 13
        '
        'Label4
        '
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label4.Location = New System.Drawing.Point(52, 24)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(125, 20)
        Me.Label4.TabIndex = 180
        Me.Label4.Text = "Particular"
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label19
        '
        Me.Label19.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label19.Location = New System.Drawing.Point(178, 24)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(96, 20)
        Me.Label19.TabIndex = 181
        Me.Label19.Text = "On"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label21
        '
        Me.Label21.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label21.Location = New System.Drawing.Point(313, 24)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(32, 20)
        Me.Label21.TabIndex = 182
        Me.Label21.Text = "%"
        Me.Label21.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label22
        '
        Me.Label22.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label22.Location = New System.Drawing.Point(349, 24)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(78, 20)
        Me.Label22.TabIndex = 183
        Me.Label22.Text = "Amount"
        Me.Label22.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label23
        '
        Me.Label23.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label23.Location = New System.Drawing.Point(277, 24)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(30, 20)
        Me.Label23.TabIndex = 184
        Me.Label23.Text = "+ / -"
        Me.Label23.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTotalAmount
        '
        Me.TxtTotalAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtTotalAmount.Location = New System.Drawing.Point(327, 0)
        Me.TxtTotalAmount.Name = "TxtTotalAmount"
        Me.TxtTotalAmount.ReadOnly = True
        Me.TxtTotalAmount.Size = New System.Drawing.Size(100, 20)
        Me.TxtTotalAmount.TabIndex = 178
        Me.TxtTotalAmount.TabStop = False
        Me.TxtTotalAmount.Tag = ""
        Me.TxtTotalAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LblTotalAmount
        '
        Me.LblTotalAmount.AutoSize = True
        Me.LblTotalAmount.Location = New System.Drawing.Point(251, 2)
        Me.LblTotalAmount.Name = "LblTotalAmount"
        Me.LblTotalAmount.Size = New System.Drawing.Size(70, 13)
        Me.LblTotalAmount.TabIndex = 179
        Me.LblTotalAmount.Text = "Total Amount"
        Me.LblTotalAmount.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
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
        Me.DGVTax.Location = New System.Drawing.Point(52, 128)
        Me.DGVTax.MultiSelect = False
        Me.DGVTax.Name = "DGVTax"
        Me.DGVTax.ReadOnly = True
        Me.DGVTax.RowHeadersVisible = False
        Me.DGVTax.Size = New System.Drawing.Size(396, 50)
        Me.DGVTax.TabIndex = 14
        '
        'TxtNetAmount
        '
        Me.TxtNetAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtNetAmount.Location = New System.Drawing.Point(328, 102)
        Me.TxtNetAmount.Name = "TxtNetAmount"
        Me.TxtNetAmount.ReadOnly = True
        Me.TxtNetAmount.Size = New System.Drawing.Size(100, 20)
        Me.TxtNetAmount.TabIndex = 175
        Me.TxtNetAmount.TabStop = False
        Me.TxtNetAmount.Tag = ""
        Me.TxtNetAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label25
        '
        Me.Label25.AutoSize = True
        Me.Label25.Location = New System.Drawing.Point(259, 104)
        Me.Label25.Name = "Label25"
        Me.Label25.Size = New System.Drawing.Size(63, 13)
        Me.Label25.TabIndex = 176
        Me.Label25.Text = "Net Amount"
        Me.Label25.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 19)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(54, 13)
        Me.Label1.TabIndex = 180
        Me.Label1.Text = "Taxes For"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbTaxesFor
        '
        Me.CmbTaxesFor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbTaxesFor.FormattingEnabled = True
        Me.CmbTaxesFor.Items.AddRange(New Object() {"Purchase Order", "Credit Purchase", "Cash Purchase", "Purchase Return", "Sale Order", "Quotation", "Cash Sale", "Credit Sale", "Sale Return"})
        Me.CmbTaxesFor.Location = New System.Drawing.Point(81, 16)
        Me.CmbTaxesFor.Name = "CmbTaxesFor"
        Me.CmbTaxesFor.Size = New System.Drawing.Size(276, 21)
        Me.CmbTaxesFor.TabIndex = 0
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(361, 280)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(105, 23)
        Me.BtnSave.TabIndex = 3
        Me.BtnSave.Text = "&SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'CmbITemType
        '
        Me.CmbITemType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbITemType.FormattingEnabled = True
        Me.CmbITemType.Location = New System.Drawing.Point(81, 43)
        Me.CmbITemType.Name = "CmbITemType"
        Me.CmbITemType.Size = New System.Drawing.Size(276, 21)
        Me.CmbITemType.TabIndex = 1
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 46)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(54, 13)
        Me.Label2.TabIndex = 182
        Me.Label2.Text = "Item Type"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmFixTaxes
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(481, 308)
        Me.Controls.Add(Me.CmbITemType)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.PanelTaxes)
        Me.Controls.Add(Me.BtnSave)
        Me.Controls.Add(Me.CmbTaxesFor)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.PanelGross)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmFixTaxes"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Add Fix Taxes for Sale/Purchase"
        Me.PanelTaxes.ResumeLayout(False)
        Me.PanelTaxes.PerformLayout()
        Me.PanelGross.ResumeLayout(False)
        Me.PanelGross.PerformLayout()
        CType(Me.DGVDis, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DGVTax, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelTaxes As System.Windows.Forms.Panel
    Friend WithEvents TxtRowNo As System.Windows.Forms.TextBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents CmbTax As System.Windows.Forms.ComboBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CmbOn As System.Windows.Forms.ComboBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents TxtPer As System.Windows.Forms.TextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents TxtAmt As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents CmbPM As System.Windows.Forms.ComboBox
    Friend WithEvents PanelGross As System.Windows.Forms.Panel
    Friend WithEvents BtnTaxAdd As System.Windows.Forms.Button
    Friend WithEvents BtnDisAdd As System.Windows.Forms.Button
    Friend WithEvents DGVDis As System.Windows.Forms.DataGridView
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents TxtTotalAmount As System.Windows.Forms.TextBox
    Friend WithEvents LblTotalAmount As System.Windows.Forms.Label
    Friend WithEvents DGVTax As System.Windows.Forms.DataGridView
    Friend WithEvents TxtNetAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbTaxesFor As System.Windows.Forms.ComboBox
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CmbITemType As System.Windows.Forms.ComboBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
End Class
