<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmRptOutstanding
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
        Dim DataGridViewCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.DGV1 = New System.Windows.Forms.DataGridView()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.CmbRptBy = New System.Windows.Forms.ComboBox()
        Me.BtnPrint = New System.Windows.Forms.Button()
        Me.GBIntrest = New System.Windows.Forms.GroupBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.LnkCalculate = New System.Windows.Forms.LinkLabel()
        Me.TxtRate = New System.Windows.Forms.TextBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PanelAddIntrest = New System.Windows.Forms.Panel()
        Me.BtnAdd = New System.Windows.Forms.Button()
        Me.TxtInterestAmount = New System.Windows.Forms.TextBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.TxtAcName = New System.Windows.Forms.TextBox()
        Me.TxtAcID = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.LblInterestTip = New System.Windows.Forms.Label()
        Me.LnkSendSMS = New System.Windows.Forms.LinkLabel()
        Me.PB1 = New System.Windows.Forms.ProgressBar()
        Me.lblWhSend = New System.Windows.Forms.LinkLabel()
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GBIntrest.SuspendLayout()
        Me.PanelAddIntrest.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.ForeColor = System.Drawing.Color.Maroon
        Me.Label4.Location = New System.Drawing.Point(782, 503)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(153, 13)
        Me.Label4.TabIndex = 127
        Me.Label4.Text = "Ctrl+X For Export to Excel"
        '
        'DGV1
        '
        Me.DGV1.AllowUserToAddRows = False
        Me.DGV1.AllowUserToDeleteRows = False
        DataGridViewCellStyle.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DGV1.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle
        Me.DGV1.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.DGV1.BackgroundColor = System.Drawing.Color.White
        Me.DGV1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DGV1.GridColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.DGV1.Location = New System.Drawing.Point(-1, 66)
        Me.DGV1.MultiSelect = False
        Me.DGV1.Name = "DGV1"
        Me.DGV1.ReadOnly = True
        Me.DGV1.RowHeadersVisible = False
        Me.DGV1.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DGV1.Size = New System.Drawing.Size(949, 434)
        Me.DGV1.TabIndex = 2
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(22, 9)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(136, 20)
        Me.Label3.TabIndex = 128
        Me.Label3.Text = "Outstanding Of "
        '
        'CmbRptBy
        '
        Me.CmbRptBy.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbRptBy.FormattingEnabled = True
        Me.CmbRptBy.Items.AddRange(New Object() {"Customer", "Supplier"})
        Me.CmbRptBy.Location = New System.Drawing.Point(164, 8)
        Me.CmbRptBy.Name = "CmbRptBy"
        Me.CmbRptBy.Size = New System.Drawing.Size(242, 21)
        Me.CmbRptBy.TabIndex = 0
        '
        'BtnPrint
        '
        Me.BtnPrint.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnPrint.Location = New System.Drawing.Point(431, 9)
        Me.BtnPrint.Name = "BtnPrint"
        Me.BtnPrint.Size = New System.Drawing.Size(113, 28)
        Me.BtnPrint.TabIndex = 1
        Me.BtnPrint.Text = "&PRINT"
        Me.BtnPrint.UseVisualStyleBackColor = True
        '
        'GBIntrest
        '
        Me.GBIntrest.Controls.Add(Me.Label7)
        Me.GBIntrest.Controls.Add(Me.LnkCalculate)
        Me.GBIntrest.Controls.Add(Me.TxtRate)
        Me.GBIntrest.Controls.Add(Me.Label1)
        Me.GBIntrest.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GBIntrest.Location = New System.Drawing.Point(629, 8)
        Me.GBIntrest.Name = "GBIntrest"
        Me.GBIntrest.Size = New System.Drawing.Size(280, 54)
        Me.GBIntrest.TabIndex = 129
        Me.GBIntrest.TabStop = False
        Me.GBIntrest.Text = "Interest Calculation"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(147, 23)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(38, 18)
        Me.Label7.TabIndex = 3
        Me.Label7.Text = "/Day"
        '
        'LnkCalculate
        '
        Me.LnkCalculate.AutoSize = True
        Me.LnkCalculate.Location = New System.Drawing.Point(205, 23)
        Me.LnkCalculate.Name = "LnkCalculate"
        Me.LnkCalculate.Size = New System.Drawing.Size(69, 18)
        Me.LnkCalculate.TabIndex = 2
        Me.LnkCalculate.TabStop = True
        Me.LnkCalculate.Text = "Calculate"
        '
        'TxtRate
        '
        Me.TxtRate.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtRate.Location = New System.Drawing.Point(106, 21)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(35, 24)
        Me.TxtRate.TabIndex = 1
        Me.TxtRate.Text = "0.06"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(17, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(91, 18)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Interest Rate"
        '
        'PanelAddIntrest
        '
        Me.PanelAddIntrest.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelAddIntrest.Controls.Add(Me.BtnAdd)
        Me.PanelAddIntrest.Controls.Add(Me.TxtInterestAmount)
        Me.PanelAddIntrest.Controls.Add(Me.Label6)
        Me.PanelAddIntrest.Controls.Add(Me.TxtAcName)
        Me.PanelAddIntrest.Controls.Add(Me.TxtAcID)
        Me.PanelAddIntrest.Controls.Add(Me.Label5)
        Me.PanelAddIntrest.Controls.Add(Me.Label2)
        Me.PanelAddIntrest.Location = New System.Drawing.Point(218, 127)
        Me.PanelAddIntrest.Name = "PanelAddIntrest"
        Me.PanelAddIntrest.Size = New System.Drawing.Size(574, 221)
        Me.PanelAddIntrest.TabIndex = 130
        Me.PanelAddIntrest.Visible = False
        '
        'BtnAdd
        '
        Me.BtnAdd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnAdd.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BtnAdd.Location = New System.Drawing.Point(436, 167)
        Me.BtnAdd.Name = "BtnAdd"
        Me.BtnAdd.Size = New System.Drawing.Size(113, 28)
        Me.BtnAdd.TabIndex = 135
        Me.BtnAdd.Text = "Add In A/c"
        Me.BtnAdd.UseVisualStyleBackColor = True
        '
        'TxtInterestAmount
        '
        Me.TxtInterestAmount.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtInterestAmount.ForeColor = System.Drawing.Color.Red
        Me.TxtInterestAmount.Location = New System.Drawing.Point(140, 117)
        Me.TxtInterestAmount.Name = "TxtInterestAmount"
        Me.TxtInterestAmount.Size = New System.Drawing.Size(107, 20)
        Me.TxtInterestAmount.TabIndex = 134
        Me.TxtInterestAmount.TabStop = False
        Me.TxtInterestAmount.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(23, 115)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(111, 18)
        Me.Label6.TabIndex = 133
        Me.Label6.Text = "Interest Amount"
        '
        'TxtAcName
        '
        Me.TxtAcName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcName.Location = New System.Drawing.Point(91, 70)
        Me.TxtAcName.Name = "TxtAcName"
        Me.TxtAcName.ReadOnly = True
        Me.TxtAcName.Size = New System.Drawing.Size(458, 20)
        Me.TxtAcName.TabIndex = 132
        Me.TxtAcName.TabStop = False
        '
        'TxtAcID
        '
        Me.TxtAcID.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtAcID.Location = New System.Drawing.Point(91, 44)
        Me.TxtAcID.Name = "TxtAcID"
        Me.TxtAcID.ReadOnly = True
        Me.TxtAcID.Size = New System.Drawing.Size(96, 20)
        Me.TxtAcID.TabIndex = 131
        Me.TxtAcID.TabStop = False
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(23, 46)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(62, 18)
        Me.Label5.TabIndex = 130
        Me.Label5.Text = "Account"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.White
        Me.Label2.Location = New System.Drawing.Point(-5, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(578, 27)
        Me.Label2.TabIndex = 129
        Me.Label2.Text = "   Interest Add in Account..."
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LblInterestTip
        '
        Me.LblInterestTip.AutoSize = True
        Me.LblInterestTip.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblInterestTip.ForeColor = System.Drawing.Color.Maroon
        Me.LblInterestTip.Location = New System.Drawing.Point(12, 503)
        Me.LblInterestTip.Name = "LblInterestTip"
        Me.LblInterestTip.Size = New System.Drawing.Size(132, 13)
        Me.LblInterestTip.TabIndex = 131
        Me.LblInterestTip.Text = "Ctrl+I For Add Interest"
        '
        'LnkSendSMS
        '
        Me.LnkSendSMS.AutoSize = True
        Me.LnkSendSMS.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LnkSendSMS.Location = New System.Drawing.Point(542, 46)
        Me.LnkSendSMS.Name = "LnkSendSMS"
        Me.LnkSendSMS.Size = New System.Drawing.Size(72, 16)
        Me.LnkSendSMS.TabIndex = 132
        Me.LnkSendSMS.TabStop = True
        Me.LnkSendSMS.Text = "Send SMS"
        '
        'PB1
        '
        Me.PB1.Location = New System.Drawing.Point(258, 93)
        Me.PB1.Name = "PB1"
        Me.PB1.Size = New System.Drawing.Size(464, 32)
        Me.PB1.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.PB1.TabIndex = 137
        Me.PB1.Visible = False
        '
        'lblWhSend
        '
        Me.lblWhSend.AutoSize = True
        Me.lblWhSend.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWhSend.Location = New System.Drawing.Point(431, 46)
        Me.lblWhSend.Name = "lblWhSend"
        Me.lblWhSend.Size = New System.Drawing.Size(105, 16)
        Me.lblWhSend.TabIndex = 138
        Me.lblWhSend.TabStop = True
        Me.lblWhSend.Text = "Send Whatsapp"
        '
        'FrmRptOutstanding
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(947, 525)
        Me.Controls.Add(Me.lblWhSend)
        Me.Controls.Add(Me.PB1)
        Me.Controls.Add(Me.LnkSendSMS)
        Me.Controls.Add(Me.LblInterestTip)
        Me.Controls.Add(Me.PanelAddIntrest)
        Me.Controls.Add(Me.GBIntrest)
        Me.Controls.Add(Me.BtnPrint)
        Me.Controls.Add(Me.CmbRptBy)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.DGV1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmRptOutstanding"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Outstanding Report"
        CType(Me.DGV1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GBIntrest.ResumeLayout(False)
        Me.GBIntrest.PerformLayout()
        Me.PanelAddIntrest.ResumeLayout(False)
        Me.PanelAddIntrest.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DGV1 As System.Windows.Forms.DataGridView
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents CmbRptBy As System.Windows.Forms.ComboBox
    Friend WithEvents BtnPrint As System.Windows.Forms.Button
    Friend WithEvents GBIntrest As System.Windows.Forms.GroupBox
    Friend WithEvents TxtRate As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LnkCalculate As System.Windows.Forms.LinkLabel
    Friend WithEvents PanelAddIntrest As System.Windows.Forms.Panel
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents BtnAdd As System.Windows.Forms.Button
    Friend WithEvents TxtInterestAmount As System.Windows.Forms.TextBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents TxtAcName As System.Windows.Forms.TextBox
    Friend WithEvents TxtAcID As System.Windows.Forms.TextBox
    Friend WithEvents LblInterestTip As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LnkSendSMS As System.Windows.Forms.LinkLabel
    Friend WithEvents PB1 As System.Windows.Forms.ProgressBar
    Friend WithEvents lblWhSend As System.Windows.Forms.LinkLabel
End Class
