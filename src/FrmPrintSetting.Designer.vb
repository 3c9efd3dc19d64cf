<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmPrintSetting
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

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
        Me.BtnSave = New System.Windows.Forms.Button()
        Me.CmbItalic = New System.Windows.Forms.ComboBox()
        Me.LblItalic = New System.Windows.Forms.Label()
        Me.CmbBold = New System.Windows.Forms.ComboBox()
        Me.LblBold = New System.Windows.Forms.Label()
        Me.CmbFontSize = New System.Windows.Forms.NumericUpDown()
        Me.LblFontSize = New System.Windows.Forms.Label()
        Me.CmbFont = New System.Windows.Forms.ComboBox()
        Me.LblFont = New System.Windows.Forms.Label()
        Me.CmbAlign = New System.Windows.Forms.ComboBox()
        Me.TxtText = New System.Windows.Forms.TextBox()
        Me.LblText = New System.Windows.Forms.Label()
        Me.LblAlign = New System.Windows.Forms.Label()
        Me.CmbWidth = New System.Windows.Forms.NumericUpDown()
        Me.LblWidth = New System.Windows.Forms.Label()
        Me.TxtFirmName1 = New System.Windows.Forms.Label()
        Me.CmbHeight = New System.Windows.Forms.NumericUpDown()
        Me.LblHeight = New System.Windows.Forms.Label()
        Me.CmbLeft = New System.Windows.Forms.NumericUpDown()
        Me.Section5 = New System.Windows.Forms.Panel()
        Me.HLine7 = New System.Windows.Forms.Label()
        Me.HLine8 = New System.Windows.Forms.Label()
        Me.TxtReceiverSign = New System.Windows.Forms.Label()
        Me.HLine6 = New System.Windows.Forms.Label()
        Me.HLine5 = New System.Windows.Forms.Label()
        Me.TxtAuthorisedSign = New System.Windows.Forms.Label()
        Me.TxtForSign1 = New System.Windows.Forms.Label()
        Me.TxtDeclearation1 = New System.Windows.Forms.Label()
        Me.AmountInText1 = New System.Windows.Forms.Label()
        Me.TxtAmountInWord = New System.Windows.Forms.Label()
        Me.Cash1 = New System.Windows.Forms.Label()
        Me.TxtCashReceived = New System.Windows.Forms.Label()
        Me.TermsConditions1 = New System.Windows.Forms.Label()
        Me.TxtTermsCondi = New System.Windows.Forms.Label()
        Me.TxtLicenNo1 = New System.Windows.Forms.Label()
        Me.TxtLicenNos = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.LblLeft = New System.Windows.Forms.Label()
        Me.CmbTop = New System.Windows.Forms.NumericUpDown()
        Me.LblTop = New System.Windows.Forms.Label()
        Me.CmbDisplay = New System.Windows.Forms.ComboBox()
        Me.LblDisplay = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.CmbControls = New System.Windows.Forms.ComboBox()
        Me.SrNo1 = New System.Windows.Forms.Label()
        Me.ItemsVLine11 = New System.Windows.Forms.Label()
        Me.ItemsVLine10 = New System.Windows.Forms.Label()
        Me.ItemsVLine9 = New System.Windows.Forms.Label()
        Me.ItemsVLine8 = New System.Windows.Forms.Label()
        Me.ItemsVLine7 = New System.Windows.Forms.Label()
        Me.ItemsVLine6 = New System.Windows.Forms.Label()
        Me.ItemsVLine5 = New System.Windows.Forms.Label()
        Me.ItemsVLine4 = New System.Windows.Forms.Label()
        Me.ItemsVLine3 = New System.Windows.Forms.Label()
        Me.ItemsVLine2 = New System.Windows.Forms.Label()
        Me.HLine2 = New System.Windows.Forms.Label()
        Me.ItemsVLine1 = New System.Windows.Forms.Label()
        Me.HLine1 = New System.Windows.Forms.Label()
        Me.CompanyLogo1 = New System.Windows.Forms.Label()
        Me.LblSettingFor = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Section2 = New System.Windows.Forms.Panel()
        Me.TxtRptTitle1 = New System.Windows.Forms.Label()
        Me.TxtAdd31 = New System.Windows.Forms.Label()
        Me.TxtAdd21 = New System.Windows.Forms.Label()
        Me.TxtAdd11 = New System.Windows.Forms.Label()
        Me.ItemName1 = New System.Windows.Forms.Label()
        Me.Qty1 = New System.Windows.Forms.Label()
        Me.InvNoVLine2 = New System.Windows.Forms.Label()
        Me.InvNoVLine1 = New System.Windows.Forms.Label()
        Me.InvNoHLine1 = New System.Windows.Forms.Label()
        Me.HLine3 = New System.Windows.Forms.Label()
        Me.TxtTotal = New System.Windows.Forms.Label()
        Me.TxtExp = New System.Windows.Forms.Label()
        Me.TxtVATPer = New System.Windows.Forms.Label()
        Me.TxtExpPer = New System.Windows.Forms.Label()
        Me.TxtVAT = New System.Windows.Forms.Label()
        Me.TxtDis = New System.Windows.Forms.Label()
        Me.TxtDisPer = New System.Windows.Forms.Label()
        Me.TxtAmount = New System.Windows.Forms.Label()
        Me.TxtRate = New System.Windows.Forms.Label()
        Me.TxtUnit = New System.Windows.Forms.Label()
        Me.TxtQty = New System.Windows.Forms.Label()
        Me.TxtItemName = New System.Windows.Forms.Label()
        Me.TxtSrNo = New System.Windows.Forms.Label()
        Me.PartyAddress1 = New System.Windows.Forms.Label()
        Me.TxtTo = New System.Windows.Forms.Label()
        Me.Unit1 = New System.Windows.Forms.Label()
        Me.PartyName1 = New System.Windows.Forms.Label()
        Me.GroupHeaderSection1 = New System.Windows.Forms.Panel()
        Me.TxtCompanyName = New System.Windows.Forms.Label()
        Me.TxtFreeQty = New System.Windows.Forms.Label()
        Me.TxtExpDate = New System.Windows.Forms.Label()
        Me.TxtBatchNo = New System.Windows.Forms.Label()
        Me.InvNoVLine3 = New System.Windows.Forms.Label()
        Me.InvNoHLine2 = New System.Windows.Forms.Label()
        Me.TxtOrderNo = New System.Windows.Forms.Label()
        Me.OrderNo1 = New System.Windows.Forms.Label()
        Me.OrderDate1 = New System.Windows.Forms.Label()
        Me.TxtDCNo = New System.Windows.Forms.Label()
        Me.DCNo1 = New System.Windows.Forms.Label()
        Me.DCDate1 = New System.Windows.Forms.Label()
        Me.TrDate1 = New System.Windows.Forms.Label()
        Me.TNO1 = New System.Windows.Forms.Label()
        Me.TxtTNO = New System.Windows.Forms.Label()
        Me.DisAmt1 = New System.Windows.Forms.Label()
        Me.DisPer1 = New System.Windows.Forms.Label()
        Me.VATAmt1 = New System.Windows.Forms.Label()
        Me.Amount1 = New System.Windows.Forms.Label()
        Me.Rate1 = New System.Windows.Forms.Label()
        Me.Section3 = New System.Windows.Forms.Panel()
        Me.FreeQty1 = New System.Windows.Forms.Label()
        Me.CompanyName1 = New System.Windows.Forms.Label()
        Me.ExpDate1 = New System.Windows.Forms.Label()
        Me.BatchNo1 = New System.Windows.Forms.Label()
        Me.HLine4 = New System.Windows.Forms.Label()
        Me.Total1 = New System.Windows.Forms.Label()
        Me.ExpAmt1 = New System.Windows.Forms.Label()
        Me.VatPer1 = New System.Windows.Forms.Label()
        Me.ExpPer1 = New System.Windows.Forms.Label()
        Me.ITemsVLine12 = New System.Windows.Forms.Label()
        Me.PartyCode1 = New System.Windows.Forms.Label()
        CType(Me.CmbFontSize, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbHeight, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CmbLeft, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Section5.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.CmbTop, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Section2.SuspendLayout()
        Me.GroupHeaderSection1.SuspendLayout()
        Me.Section3.SuspendLayout()
        Me.SuspendLayout()
        '
        'BtnSave
        '
        Me.BtnSave.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BtnSave.Location = New System.Drawing.Point(31, 372)
        Me.BtnSave.Name = "BtnSave"
        Me.BtnSave.Size = New System.Drawing.Size(121, 27)
        Me.BtnSave.TabIndex = 36
        Me.BtnSave.Text = "SAVE"
        Me.BtnSave.UseVisualStyleBackColor = True
        '
        'CmbItalic
        '
        Me.CmbItalic.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbItalic.FormattingEnabled = True
        Me.CmbItalic.Items.AddRange(New Object() {"Y", "N"})
        Me.CmbItalic.Location = New System.Drawing.Point(75, 340)
        Me.CmbItalic.Name = "CmbItalic"
        Me.CmbItalic.Size = New System.Drawing.Size(89, 21)
        Me.CmbItalic.TabIndex = 35
        '
        'LblItalic
        '
        Me.LblItalic.AutoSize = True
        Me.LblItalic.Location = New System.Drawing.Point(6, 343)
        Me.LblItalic.Name = "LblItalic"
        Me.LblItalic.Size = New System.Drawing.Size(29, 13)
        Me.LblItalic.TabIndex = 34
        Me.LblItalic.Text = "Italic"
        '
        'CmbBold
        '
        Me.CmbBold.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbBold.FormattingEnabled = True
        Me.CmbBold.Items.AddRange(New Object() {"Y", "N"})
        Me.CmbBold.Location = New System.Drawing.Point(75, 313)
        Me.CmbBold.Name = "CmbBold"
        Me.CmbBold.Size = New System.Drawing.Size(89, 21)
        Me.CmbBold.TabIndex = 33
        '
        'LblBold
        '
        Me.LblBold.AutoSize = True
        Me.LblBold.Location = New System.Drawing.Point(6, 316)
        Me.LblBold.Name = "LblBold"
        Me.LblBold.Size = New System.Drawing.Size(28, 13)
        Me.LblBold.TabIndex = 32
        Me.LblBold.Text = "Bold"
        '
        'CmbFontSize
        '
        Me.CmbFontSize.DecimalPlaces = 2
        Me.CmbFontSize.Increment = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.CmbFontSize.Location = New System.Drawing.Point(75, 287)
        Me.CmbFontSize.Name = "CmbFontSize"
        Me.CmbFontSize.Size = New System.Drawing.Size(89, 20)
        Me.CmbFontSize.TabIndex = 31
        '
        'LblFontSize
        '
        Me.LblFontSize.AutoSize = True
        Me.LblFontSize.Location = New System.Drawing.Point(6, 289)
        Me.LblFontSize.Name = "LblFontSize"
        Me.LblFontSize.Size = New System.Drawing.Size(27, 13)
        Me.LblFontSize.TabIndex = 30
        Me.LblFontSize.Text = "Size"
        '
        'CmbFont
        '
        Me.CmbFont.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbFont.FormattingEnabled = True
        Me.CmbFont.Location = New System.Drawing.Point(9, 260)
        Me.CmbFont.Name = "CmbFont"
        Me.CmbFont.Size = New System.Drawing.Size(155, 21)
        Me.CmbFont.TabIndex = 29
        '
        'LblFont
        '
        Me.LblFont.AutoSize = True
        Me.LblFont.Location = New System.Drawing.Point(6, 244)
        Me.LblFont.Name = "LblFont"
        Me.LblFont.Size = New System.Drawing.Size(28, 13)
        Me.LblFont.TabIndex = 28
        Me.LblFont.Text = "Font"
        '
        'CmbAlign
        '
        Me.CmbAlign.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbAlign.FormattingEnabled = True
        Me.CmbAlign.Items.AddRange(New Object() {"Left", "Center", "Right"})
        Me.CmbAlign.Location = New System.Drawing.Point(75, 215)
        Me.CmbAlign.Name = "CmbAlign"
        Me.CmbAlign.Size = New System.Drawing.Size(89, 21)
        Me.CmbAlign.TabIndex = 27
        '
        'TxtText
        '
        Me.TxtText.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.TxtText.Location = New System.Drawing.Point(75, 192)
        Me.TxtText.Name = "TxtText"
        Me.TxtText.Size = New System.Drawing.Size(89, 20)
        Me.TxtText.TabIndex = 25
        '
        'LblText
        '
        Me.LblText.AutoSize = True
        Me.LblText.Location = New System.Drawing.Point(6, 195)
        Me.LblText.Name = "LblText"
        Me.LblText.Size = New System.Drawing.Size(28, 13)
        Me.LblText.TabIndex = 24
        Me.LblText.Text = "Text"
        '
        'LblAlign
        '
        Me.LblAlign.AutoSize = True
        Me.LblAlign.Location = New System.Drawing.Point(6, 218)
        Me.LblAlign.Name = "LblAlign"
        Me.LblAlign.Size = New System.Drawing.Size(30, 13)
        Me.LblAlign.TabIndex = 26
        Me.LblAlign.Text = "Align"
        '
        'CmbWidth
        '
        Me.CmbWidth.Location = New System.Drawing.Point(75, 166)
        Me.CmbWidth.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.CmbWidth.Name = "CmbWidth"
        Me.CmbWidth.Size = New System.Drawing.Size(89, 20)
        Me.CmbWidth.TabIndex = 23
        '
        'LblWidth
        '
        Me.LblWidth.AutoSize = True
        Me.LblWidth.Location = New System.Drawing.Point(6, 168)
        Me.LblWidth.Name = "LblWidth"
        Me.LblWidth.Size = New System.Drawing.Size(35, 13)
        Me.LblWidth.TabIndex = 22
        Me.LblWidth.Text = "Width"
        '
        'TxtFirmName1
        '
        Me.TxtFirmName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtFirmName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFirmName1.Location = New System.Drawing.Point(151, 5)
        Me.TxtFirmName1.Name = "TxtFirmName1"
        Me.TxtFirmName1.Size = New System.Drawing.Size(574, 26)
        Me.TxtFirmName1.TabIndex = 1
        Me.TxtFirmName1.Text = "Company Name"
        Me.TxtFirmName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CmbHeight
        '
        Me.CmbHeight.Location = New System.Drawing.Point(75, 146)
        Me.CmbHeight.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.CmbHeight.Name = "CmbHeight"
        Me.CmbHeight.Size = New System.Drawing.Size(89, 20)
        Me.CmbHeight.TabIndex = 21
        '
        'LblHeight
        '
        Me.LblHeight.AutoSize = True
        Me.LblHeight.Location = New System.Drawing.Point(6, 148)
        Me.LblHeight.Name = "LblHeight"
        Me.LblHeight.Size = New System.Drawing.Size(38, 13)
        Me.LblHeight.TabIndex = 20
        Me.LblHeight.Text = "Height"
        '
        'CmbLeft
        '
        Me.CmbLeft.Location = New System.Drawing.Point(75, 116)
        Me.CmbLeft.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.CmbLeft.Name = "CmbLeft"
        Me.CmbLeft.Size = New System.Drawing.Size(89, 20)
        Me.CmbLeft.TabIndex = 19
        '
        'Section5
        '
        Me.Section5.Controls.Add(Me.HLine7)
        Me.Section5.Controls.Add(Me.HLine8)
        Me.Section5.Controls.Add(Me.TxtReceiverSign)
        Me.Section5.Controls.Add(Me.HLine6)
        Me.Section5.Controls.Add(Me.HLine5)
        Me.Section5.Controls.Add(Me.TxtAuthorisedSign)
        Me.Section5.Controls.Add(Me.TxtForSign1)
        Me.Section5.Controls.Add(Me.TxtDeclearation1)
        Me.Section5.Controls.Add(Me.AmountInText1)
        Me.Section5.Controls.Add(Me.TxtAmountInWord)
        Me.Section5.Controls.Add(Me.Cash1)
        Me.Section5.Controls.Add(Me.TxtCashReceived)
        Me.Section5.Controls.Add(Me.TermsConditions1)
        Me.Section5.Controls.Add(Me.TxtTermsCondi)
        Me.Section5.Controls.Add(Me.TxtLicenNo1)
        Me.Section5.Controls.Add(Me.TxtLicenNos)
        Me.Section5.Location = New System.Drawing.Point(0, 207)
        Me.Section5.Name = "Section5"
        Me.Section5.Size = New System.Drawing.Size(740, 244)
        Me.Section5.TabIndex = 60
        '
        'HLine7
        '
        Me.HLine7.BackColor = System.Drawing.Color.Black
        Me.HLine7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine7.Location = New System.Drawing.Point(3, 169)
        Me.HLine7.Name = "HLine7"
        Me.HLine7.Size = New System.Drawing.Size(735, 1)
        Me.HLine7.TabIndex = 42
        '
        'HLine6
        '
        Me.HLine6.BackColor = System.Drawing.Color.Black
        Me.HLine6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine6.Location = New System.Drawing.Point(3, 150)
        Me.HLine6.Name = "HLine6"
        Me.HLine6.Size = New System.Drawing.Size(735, 1)
        Me.HLine6.TabIndex = 41
        '
        'HLine5
        '
        Me.HLine5.BackColor = System.Drawing.Color.Black
        Me.HLine5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine5.Location = New System.Drawing.Point(3, 3)
        Me.HLine5.Name = "HLine5"
        Me.HLine5.Size = New System.Drawing.Size(735, 1)
        Me.HLine5.TabIndex = 40
        '
        'HLine8
        '
        Me.HLine8.BackColor = System.Drawing.Color.Black
        Me.HLine8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine8.Location = New System.Drawing.Point(3, 200)
        Me.HLine8.Name = "HLine8"
        Me.HLine8.Size = New System.Drawing.Size(735, 1)
        Me.HLine8.TabIndex = 129
        '
        'TxtReceiverSign
        '
        Me.TxtReceiverSign.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtReceiverSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtReceiverSign.Location = New System.Drawing.Point(20, 216)
        Me.TxtReceiverSign.Name = "TxtReceiverSign"
        Me.TxtReceiverSign.Size = New System.Drawing.Size(172, 15)
        Me.TxtReceiverSign.TabIndex = 130
        Me.TxtReceiverSign.Text = "(Receiver's Signature)"
        Me.TxtReceiverSign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAuthorisedSign
        '
        Me.TxtAuthorisedSign.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAuthorisedSign.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAuthorisedSign.Location = New System.Drawing.Point(537, 216)
        Me.TxtAuthorisedSign.Name = "TxtAuthorisedSign"
        Me.TxtAuthorisedSign.Size = New System.Drawing.Size(172, 15)
        Me.TxtAuthorisedSign.TabIndex = 38
        Me.TxtAuthorisedSign.Text = "(Authorised Signature)"
        Me.TxtAuthorisedSign.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtForSign1
        '
        Me.TxtForSign1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtForSign1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtForSign1.Location = New System.Drawing.Point(515, 171)
        Me.TxtForSign1.Name = "TxtForSign1"
        Me.TxtForSign1.Size = New System.Drawing.Size(208, 20)
        Me.TxtForSign1.TabIndex = 37
        Me.TxtForSign1.Text = "For, Sign"
        '
        'TxtDeclearation1
        '
        Me.TxtDeclearation1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtDeclearation1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDeclearation1.Location = New System.Drawing.Point(7, 170)
        Me.TxtDeclearation1.Name = "TxtDeclearation1"
        Me.TxtDeclearation1.Size = New System.Drawing.Size(499, 62)
        Me.TxtDeclearation1.TabIndex = 36
        Me.TxtDeclearation1.Text = "Decalration"
        '
        'AmountInText1
        '
        Me.AmountInText1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.AmountInText1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AmountInText1.Location = New System.Drawing.Point(105, 152)
        Me.AmountInText1.Name = "AmountInText1"
        Me.AmountInText1.Size = New System.Drawing.Size(628, 15)
        Me.AmountInText1.TabIndex = 35
        Me.AmountInText1.Text = "Zero Only"
        Me.AmountInText1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAmountInWord
        '
        Me.TxtAmountInWord.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAmountInWord.Font = New System.Drawing.Font("Arial", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmountInWord.Location = New System.Drawing.Point(8, 152)
        Me.TxtAmountInWord.Name = "TxtAmountInWord"
        Me.TxtAmountInWord.Size = New System.Drawing.Size(125, 15)
        Me.TxtAmountInWord.TabIndex = 34
        Me.TxtAmountInWord.Text = "Amount In Words"
        Me.TxtAmountInWord.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Cash1
        '
        Me.Cash1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Cash1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Cash1.Location = New System.Drawing.Point(321, 131)
        Me.Cash1.Name = "Cash1"
        Me.Cash1.Size = New System.Drawing.Size(118, 15)
        Me.Cash1.TabIndex = 33
        Me.Cash1.Text = "0.00"
        Me.Cash1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtCashReceived
        '
        Me.TxtCashReceived.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtCashReceived.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCashReceived.Location = New System.Drawing.Point(321, 113)
        Me.TxtCashReceived.Name = "TxtCashReceived"
        Me.TxtCashReceived.Size = New System.Drawing.Size(118, 15)
        Me.TxtCashReceived.TabIndex = 32
        Me.TxtCashReceived.Text = "Cash Received"
        Me.TxtCashReceived.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TermsConditions1
        '
        Me.TermsConditions1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TermsConditions1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TermsConditions1.Location = New System.Drawing.Point(9, 80)
        Me.TermsConditions1.Name = "TermsConditions1"
        Me.TermsConditions1.Size = New System.Drawing.Size(302, 62)
        Me.TermsConditions1.TabIndex = 31
        Me.TermsConditions1.Text = "Your Terms and Conditions"
        '
        'TxtTermsCondi
        '
        Me.TxtTermsCondi.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTermsCondi.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTermsCondi.Location = New System.Drawing.Point(9, 62)
        Me.TxtTermsCondi.Name = "TxtTermsCondi"
        Me.TxtTermsCondi.Size = New System.Drawing.Size(200, 15)
        Me.TxtTermsCondi.TabIndex = 30
        Me.TxtTermsCondi.Text = "Terms and Conditions:"
        Me.TxtTermsCondi.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtLicenNo1
        '
        Me.TxtLicenNo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtLicenNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLicenNo1.Location = New System.Drawing.Point(9, 24)
        Me.TxtLicenNo1.Name = "TxtLicenNo1"
        Me.TxtLicenNo1.Size = New System.Drawing.Size(429, 40)
        Me.TxtLicenNo1.TabIndex = 29
        Me.TxtLicenNo1.Text = "Your Licen Nos"
        '
        'TxtLicenNos
        '
        Me.TxtLicenNos.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtLicenNos.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtLicenNos.Location = New System.Drawing.Point(9, 5)
        Me.TxtLicenNos.Name = "TxtLicenNos"
        Me.TxtLicenNos.Size = New System.Drawing.Size(200, 15)
        Me.TxtLicenNos.TabIndex = 28
        Me.TxtLicenNos.Text = "Licen Nos:"
        Me.TxtLicenNos.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.BtnSave)
        Me.GroupBox1.Controls.Add(Me.CmbItalic)
        Me.GroupBox1.Controls.Add(Me.LblItalic)
        Me.GroupBox1.Controls.Add(Me.CmbBold)
        Me.GroupBox1.Controls.Add(Me.LblBold)
        Me.GroupBox1.Controls.Add(Me.CmbFontSize)
        Me.GroupBox1.Controls.Add(Me.LblFontSize)
        Me.GroupBox1.Controls.Add(Me.CmbFont)
        Me.GroupBox1.Controls.Add(Me.LblFont)
        Me.GroupBox1.Controls.Add(Me.CmbAlign)
        Me.GroupBox1.Controls.Add(Me.LblAlign)
        Me.GroupBox1.Controls.Add(Me.TxtText)
        Me.GroupBox1.Controls.Add(Me.LblText)
        Me.GroupBox1.Controls.Add(Me.CmbWidth)
        Me.GroupBox1.Controls.Add(Me.LblWidth)
        Me.GroupBox1.Controls.Add(Me.CmbHeight)
        Me.GroupBox1.Controls.Add(Me.LblHeight)
        Me.GroupBox1.Controls.Add(Me.CmbLeft)
        Me.GroupBox1.Controls.Add(Me.LblLeft)
        Me.GroupBox1.Controls.Add(Me.CmbTop)
        Me.GroupBox1.Controls.Add(Me.LblTop)
        Me.GroupBox1.Controls.Add(Me.CmbDisplay)
        Me.GroupBox1.Controls.Add(Me.LblDisplay)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.CmbControls)
        Me.GroupBox1.Location = New System.Drawing.Point(744, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(170, 413)
        Me.GroupBox1.TabIndex = 61
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Properties"
        '
        'LblLeft
        '
        Me.LblLeft.AutoSize = True
        Me.LblLeft.Location = New System.Drawing.Point(6, 118)
        Me.LblLeft.Name = "LblLeft"
        Me.LblLeft.Size = New System.Drawing.Size(25, 13)
        Me.LblLeft.TabIndex = 18
        Me.LblLeft.Text = "Left"
        '
        'CmbTop
        '
        Me.CmbTop.Location = New System.Drawing.Point(75, 95)
        Me.CmbTop.Maximum = New Decimal(New Integer() {15000, 0, 0, 0})
        Me.CmbTop.Name = "CmbTop"
        Me.CmbTop.Size = New System.Drawing.Size(89, 20)
        Me.CmbTop.TabIndex = 17
        '
        'LblTop
        '
        Me.LblTop.AutoSize = True
        Me.LblTop.Location = New System.Drawing.Point(6, 97)
        Me.LblTop.Name = "LblTop"
        Me.LblTop.Size = New System.Drawing.Size(26, 13)
        Me.LblTop.TabIndex = 16
        Me.LblTop.Text = "Top"
        '
        'CmbDisplay
        '
        Me.CmbDisplay.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbDisplay.FormattingEnabled = True
        Me.CmbDisplay.Items.AddRange(New Object() {"Y", "N"})
        Me.CmbDisplay.Location = New System.Drawing.Point(75, 71)
        Me.CmbDisplay.Name = "CmbDisplay"
        Me.CmbDisplay.Size = New System.Drawing.Size(89, 21)
        Me.CmbDisplay.TabIndex = 15
        '
        'LblDisplay
        '
        Me.LblDisplay.AutoSize = True
        Me.LblDisplay.Location = New System.Drawing.Point(6, 74)
        Me.LblDisplay.Name = "LblDisplay"
        Me.LblDisplay.Size = New System.Drawing.Size(41, 13)
        Me.LblDisplay.TabIndex = 14
        Me.LblDisplay.Text = "Display"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(71, 13)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Control Name"
        '
        'CmbControls
        '
        Me.CmbControls.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CmbControls.FormattingEnabled = True
        Me.CmbControls.Location = New System.Drawing.Point(7, 42)
        Me.CmbControls.Name = "CmbControls"
        Me.CmbControls.Size = New System.Drawing.Size(157, 21)
        Me.CmbControls.TabIndex = 12
        '
        'SrNo1
        '
        Me.SrNo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.SrNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SrNo1.Location = New System.Drawing.Point(7, 6)
        Me.SrNo1.Name = "SrNo1"
        Me.SrNo1.Size = New System.Drawing.Size(51, 15)
        Me.SrNo1.TabIndex = 26
        Me.SrNo1.Text = "1"
        Me.SrNo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemsVLine11
        '
        Me.ItemsVLine11.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine11.Location = New System.Drawing.Point(551, 165)
        Me.ItemsVLine11.Name = "ItemsVLine11"
        Me.ItemsVLine11.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine11.TabIndex = 75
        '
        'ItemsVLine10
        '
        Me.ItemsVLine10.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine10.Location = New System.Drawing.Point(546, 165)
        Me.ItemsVLine10.Name = "ItemsVLine10"
        Me.ItemsVLine10.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine10.TabIndex = 74
        '
        'ItemsVLine9
        '
        Me.ItemsVLine9.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine9.Location = New System.Drawing.Point(487, 165)
        Me.ItemsVLine9.Name = "ItemsVLine9"
        Me.ItemsVLine9.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine9.TabIndex = 73
        '
        'ItemsVLine8
        '
        Me.ItemsVLine8.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine8.Location = New System.Drawing.Point(423, 165)
        Me.ItemsVLine8.Name = "ItemsVLine8"
        Me.ItemsVLine8.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine8.TabIndex = 72
        '
        'ItemsVLine7
        '
        Me.ItemsVLine7.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine7.ForeColor = System.Drawing.Color.Black
        Me.ItemsVLine7.Location = New System.Drawing.Point(410, 165)
        Me.ItemsVLine7.Name = "ItemsVLine7"
        Me.ItemsVLine7.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine7.TabIndex = 71
        '
        'ItemsVLine6
        '
        Me.ItemsVLine6.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine6.Location = New System.Drawing.Point(362, 165)
        Me.ItemsVLine6.Name = "ItemsVLine6"
        Me.ItemsVLine6.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine6.TabIndex = 70
        '
        'ItemsVLine5
        '
        Me.ItemsVLine5.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine5.Location = New System.Drawing.Point(314, 165)
        Me.ItemsVLine5.Name = "ItemsVLine5"
        Me.ItemsVLine5.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine5.TabIndex = 69
        '
        'ItemsVLine4
        '
        Me.ItemsVLine4.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine4.Location = New System.Drawing.Point(265, 165)
        Me.ItemsVLine4.Name = "ItemsVLine4"
        Me.ItemsVLine4.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine4.TabIndex = 68
        '
        'ItemsVLine3
        '
        Me.ItemsVLine3.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine3.Location = New System.Drawing.Point(217, 165)
        Me.ItemsVLine3.Name = "ItemsVLine3"
        Me.ItemsVLine3.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine3.TabIndex = 67
        '
        'ItemsVLine2
        '
        Me.ItemsVLine2.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine2.Location = New System.Drawing.Point(167, 165)
        Me.ItemsVLine2.Name = "ItemsVLine2"
        Me.ItemsVLine2.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine2.TabIndex = 66
        '
        'HLine2
        '
        Me.HLine2.BackColor = System.Drawing.Color.Black
        Me.HLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine2.Location = New System.Drawing.Point(3, 115)
        Me.HLine2.Name = "HLine2"
        Me.HLine2.Size = New System.Drawing.Size(735, 1)
        Me.HLine2.TabIndex = 39
        '
        'ItemsVLine1
        '
        Me.ItemsVLine1.BackColor = System.Drawing.Color.Black
        Me.ItemsVLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemsVLine1.Location = New System.Drawing.Point(61, 165)
        Me.ItemsVLine1.Name = "ItemsVLine1"
        Me.ItemsVLine1.Size = New System.Drawing.Size(1, 45)
        Me.ItemsVLine1.TabIndex = 65
        '
        'HLine1
        '
        Me.HLine1.BackColor = System.Drawing.Color.Black
        Me.HLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine1.Location = New System.Drawing.Point(3, 89)
        Me.HLine1.Name = "HLine1"
        Me.HLine1.Size = New System.Drawing.Size(735, 1)
        Me.HLine1.TabIndex = 38
        '
        'CompanyLogo1
        '
        Me.CompanyLogo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CompanyLogo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyLogo1.Location = New System.Drawing.Point(10, 5)
        Me.CompanyLogo1.Name = "CompanyLogo1"
        Me.CompanyLogo1.Size = New System.Drawing.Size(135, 82)
        Me.CompanyLogo1.TabIndex = 16
        Me.CompanyLogo1.Text = "Company Logo"
        Me.CompanyLogo1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LblSettingFor
        '
        Me.LblSettingFor.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblSettingFor.ForeColor = System.Drawing.Color.Maroon
        Me.LblSettingFor.Location = New System.Drawing.Point(743, 16)
        Me.LblSettingFor.Name = "LblSettingFor"
        Me.LblSettingFor.Size = New System.Drawing.Size(177, 34)
        Me.LblSettingFor.TabIndex = 63
        Me.LblSettingFor.Text = "Test"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.ForeColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2.Location = New System.Drawing.Point(743, 0)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(134, 16)
        Me.Label2.TabIndex = 62
        Me.Label2.Text = "Report Setting For"
        '
        'Section2
        '
        Me.Section2.Controls.Add(Me.HLine2)
        Me.Section2.Controls.Add(Me.HLine1)
        Me.Section2.Controls.Add(Me.CompanyLogo1)
        Me.Section2.Controls.Add(Me.TxtRptTitle1)
        Me.Section2.Controls.Add(Me.TxtAdd31)
        Me.Section2.Controls.Add(Me.TxtAdd21)
        Me.Section2.Controls.Add(Me.TxtAdd11)
        Me.Section2.Controls.Add(Me.TxtFirmName1)
        Me.Section2.Location = New System.Drawing.Point(0, 0)
        Me.Section2.Name = "Section2"
        Me.Section2.Size = New System.Drawing.Size(740, 116)
        Me.Section2.TabIndex = 64
        '
        'TxtRptTitle1
        '
        Me.TxtRptTitle1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtRptTitle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRptTitle1.Location = New System.Drawing.Point(10, 93)
        Me.TxtRptTitle1.Name = "TxtRptTitle1"
        Me.TxtRptTitle1.Size = New System.Drawing.Size(710, 19)
        Me.TxtRptTitle1.TabIndex = 5
        Me.TxtRptTitle1.Text = "Report Heading"
        Me.TxtRptTitle1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'TxtAdd31
        '
        Me.TxtAdd31.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAdd31.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd31.Location = New System.Drawing.Point(152, 71)
        Me.TxtAdd31.Name = "TxtAdd31"
        Me.TxtAdd31.Size = New System.Drawing.Size(573, 16)
        Me.TxtAdd31.TabIndex = 4
        Me.TxtAdd31.Text = "Address Line 1"
        Me.TxtAdd31.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAdd21
        '
        Me.TxtAdd21.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAdd21.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd21.Location = New System.Drawing.Point(152, 52)
        Me.TxtAdd21.Name = "TxtAdd21"
        Me.TxtAdd21.Size = New System.Drawing.Size(573, 16)
        Me.TxtAdd21.TabIndex = 3
        Me.TxtAdd21.Text = "Address Line 1"
        Me.TxtAdd21.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtAdd11
        '
        Me.TxtAdd11.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAdd11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAdd11.Location = New System.Drawing.Point(152, 34)
        Me.TxtAdd11.Name = "TxtAdd11"
        Me.TxtAdd11.Size = New System.Drawing.Size(573, 16)
        Me.TxtAdd11.TabIndex = 2
        Me.TxtAdd11.Text = "Address Line 1"
        Me.TxtAdd11.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ItemName1
        '
        Me.ItemName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ItemName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ItemName1.Location = New System.Drawing.Point(64, 6)
        Me.ItemName1.Name = "ItemName1"
        Me.ItemName1.Size = New System.Drawing.Size(304, 15)
        Me.ItemName1.TabIndex = 27
        Me.ItemName1.Text = "ABC"
        Me.ItemName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Qty1
        '
        Me.Qty1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Qty1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Qty1.Location = New System.Drawing.Point(369, 6)
        Me.Qty1.Name = "Qty1"
        Me.Qty1.Size = New System.Drawing.Size(31, 15)
        Me.Qty1.TabIndex = 28
        Me.Qty1.Text = "10"
        Me.Qty1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InvNoVLine2
        '
        Me.InvNoVLine2.BackColor = System.Drawing.Color.Black
        Me.InvNoVLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvNoVLine2.Location = New System.Drawing.Point(530, 0)
        Me.InvNoVLine2.Name = "InvNoVLine2"
        Me.InvNoVLine2.Size = New System.Drawing.Size(1, 48)
        Me.InvNoVLine2.TabIndex = 46
        '
        'InvNoVLine1
        '
        Me.InvNoVLine1.BackColor = System.Drawing.Color.Black
        Me.InvNoVLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvNoVLine1.Location = New System.Drawing.Point(464, 0)
        Me.InvNoVLine1.Name = "InvNoVLine1"
        Me.InvNoVLine1.Size = New System.Drawing.Size(1, 48)
        Me.InvNoVLine1.TabIndex = 45
        '
        'InvNoHLine1
        '
        Me.InvNoHLine1.BackColor = System.Drawing.Color.Black
        Me.InvNoHLine1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvNoHLine1.Location = New System.Drawing.Point(464, 15)
        Me.InvNoHLine1.Name = "InvNoHLine1"
        Me.InvNoHLine1.Size = New System.Drawing.Size(270, 1)
        Me.InvNoHLine1.TabIndex = 42
        '
        'HLine3
        '
        Me.HLine3.BackColor = System.Drawing.Color.Black
        Me.HLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine3.Location = New System.Drawing.Point(3, 47)
        Me.HLine3.Name = "HLine3"
        Me.HLine3.Size = New System.Drawing.Size(735, 1)
        Me.HLine3.TabIndex = 41
        '
        'TxtTotal
        '
        Me.TxtTotal.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTotal.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTotal.Location = New System.Drawing.Point(631, 50)
        Me.TxtTotal.Name = "TxtTotal"
        Me.TxtTotal.Size = New System.Drawing.Size(31, 15)
        Me.TxtTotal.TabIndex = 32
        Me.TxtTotal.Text = "Total"
        Me.TxtTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtExp
        '
        Me.TxtExp.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtExp.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExp.Location = New System.Drawing.Point(335, 50)
        Me.TxtExp.Name = "TxtExp"
        Me.TxtExp.Size = New System.Drawing.Size(31, 15)
        Me.TxtExp.TabIndex = 31
        Me.TxtExp.Text = "Exp"
        Me.TxtExp.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVATPer
        '
        Me.TxtVATPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtVATPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVATPer.Location = New System.Drawing.Point(231, 50)
        Me.TxtVATPer.Name = "TxtVATPer"
        Me.TxtVATPer.Size = New System.Drawing.Size(31, 15)
        Me.TxtVATPer.TabIndex = 28
        Me.TxtVATPer.Text = "VAT"
        Me.TxtVATPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtExpPer
        '
        Me.TxtExpPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtExpPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExpPer.Location = New System.Drawing.Point(298, 50)
        Me.TxtExpPer.Name = "TxtExpPer"
        Me.TxtExpPer.Size = New System.Drawing.Size(31, 15)
        Me.TxtExpPer.TabIndex = 30
        Me.TxtExpPer.Text = "Exp"
        Me.TxtExpPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtVAT
        '
        Me.TxtVAT.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtVAT.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtVAT.Location = New System.Drawing.Point(268, 50)
        Me.TxtVAT.Name = "TxtVAT"
        Me.TxtVAT.Size = New System.Drawing.Size(31, 15)
        Me.TxtVAT.TabIndex = 29
        Me.TxtVAT.Text = "VAT"
        Me.TxtVAT.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDis
        '
        Me.TxtDis.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtDis.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDis.Location = New System.Drawing.Point(190, 50)
        Me.TxtDis.Name = "TxtDis"
        Me.TxtDis.Size = New System.Drawing.Size(31, 15)
        Me.TxtDis.TabIndex = 27
        Me.TxtDis.Text = "Dis"
        Me.TxtDis.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtDisPer
        '
        Me.TxtDisPer.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtDisPer.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDisPer.Location = New System.Drawing.Point(153, 50)
        Me.TxtDisPer.Name = "TxtDisPer"
        Me.TxtDisPer.Size = New System.Drawing.Size(31, 15)
        Me.TxtDisPer.TabIndex = 26
        Me.TxtDisPer.Text = "Dis"
        Me.TxtDisPer.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtAmount
        '
        Me.TxtAmount.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtAmount.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtAmount.Location = New System.Drawing.Point(668, 50)
        Me.TxtAmount.Name = "TxtAmount"
        Me.TxtAmount.Size = New System.Drawing.Size(55, 15)
        Me.TxtAmount.TabIndex = 25
        Me.TxtAmount.Text = "Amount"
        Me.TxtAmount.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtRate
        '
        Me.TxtRate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtRate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtRate.Location = New System.Drawing.Point(584, 50)
        Me.TxtRate.Name = "TxtRate"
        Me.TxtRate.Size = New System.Drawing.Size(41, 15)
        Me.TxtRate.TabIndex = 24
        Me.TxtRate.Text = "Rate"
        Me.TxtRate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtUnit
        '
        Me.TxtUnit.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtUnit.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtUnit.Location = New System.Drawing.Point(480, 50)
        Me.TxtUnit.Name = "TxtUnit"
        Me.TxtUnit.Size = New System.Drawing.Size(38, 15)
        Me.TxtUnit.TabIndex = 23
        Me.TxtUnit.Text = "Unit"
        Me.TxtUnit.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtQty
        '
        Me.TxtQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtQty.Location = New System.Drawing.Point(369, 50)
        Me.TxtQty.Name = "TxtQty"
        Me.TxtQty.Size = New System.Drawing.Size(31, 15)
        Me.TxtQty.TabIndex = 22
        Me.TxtQty.Text = "Qty"
        Me.TxtQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtItemName
        '
        Me.TxtItemName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtItemName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtItemName.Location = New System.Drawing.Point(64, 50)
        Me.TxtItemName.Name = "TxtItemName"
        Me.TxtItemName.Size = New System.Drawing.Size(304, 15)
        Me.TxtItemName.TabIndex = 21
        Me.TxtItemName.Text = "Item Name"
        Me.TxtItemName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtSrNo
        '
        Me.TxtSrNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtSrNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtSrNo.Location = New System.Drawing.Point(9, 50)
        Me.TxtSrNo.Name = "TxtSrNo"
        Me.TxtSrNo.Size = New System.Drawing.Size(51, 15)
        Me.TxtSrNo.TabIndex = 20
        Me.TxtSrNo.Text = "Sr. No"
        Me.TxtSrNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PartyAddress1
        '
        Me.PartyAddress1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PartyAddress1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartyAddress1.Location = New System.Drawing.Point(9, 19)
        Me.PartyAddress1.Name = "PartyAddress1"
        Me.PartyAddress1.Size = New System.Drawing.Size(446, 26)
        Me.PartyAddress1.TabIndex = 19
        Me.PartyAddress1.Text = "Party Name"
        '
        'TxtTo
        '
        Me.TxtTo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTo.Location = New System.Drawing.Point(9, 2)
        Me.TxtTo.Name = "TxtTo"
        Me.TxtTo.Size = New System.Drawing.Size(32, 15)
        Me.TxtTo.TabIndex = 17
        Me.TxtTo.Text = "To,"
        Me.TxtTo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Unit1
        '
        Me.Unit1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Unit1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Unit1.Location = New System.Drawing.Point(480, 6)
        Me.Unit1.Name = "Unit1"
        Me.Unit1.Size = New System.Drawing.Size(38, 15)
        Me.Unit1.TabIndex = 29
        Me.Unit1.Text = "Nos"
        Me.Unit1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'PartyName1
        '
        Me.PartyName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PartyName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartyName1.Location = New System.Drawing.Point(130, 2)
        Me.PartyName1.Name = "PartyName1"
        Me.PartyName1.Size = New System.Drawing.Size(324, 15)
        Me.PartyName1.TabIndex = 18
        Me.PartyName1.Text = "Party Name"
        Me.PartyName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'GroupHeaderSection1
        '
        Me.GroupHeaderSection1.Controls.Add(Me.PartyCode1)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtCompanyName)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtFreeQty)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtExpDate)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtBatchNo)
        Me.GroupHeaderSection1.Controls.Add(Me.InvNoVLine3)
        Me.GroupHeaderSection1.Controls.Add(Me.InvNoHLine2)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtOrderNo)
        Me.GroupHeaderSection1.Controls.Add(Me.OrderNo1)
        Me.GroupHeaderSection1.Controls.Add(Me.OrderDate1)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtDCNo)
        Me.GroupHeaderSection1.Controls.Add(Me.DCNo1)
        Me.GroupHeaderSection1.Controls.Add(Me.DCDate1)
        Me.GroupHeaderSection1.Controls.Add(Me.InvNoVLine2)
        Me.GroupHeaderSection1.Controls.Add(Me.InvNoVLine1)
        Me.GroupHeaderSection1.Controls.Add(Me.InvNoHLine1)
        Me.GroupHeaderSection1.Controls.Add(Me.HLine3)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtTotal)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtExp)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtVATPer)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtExpPer)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtVAT)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtDis)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtDisPer)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtAmount)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtRate)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtUnit)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtQty)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtItemName)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtSrNo)
        Me.GroupHeaderSection1.Controls.Add(Me.PartyAddress1)
        Me.GroupHeaderSection1.Controls.Add(Me.PartyName1)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtTo)
        Me.GroupHeaderSection1.Controls.Add(Me.TrDate1)
        Me.GroupHeaderSection1.Controls.Add(Me.TNO1)
        Me.GroupHeaderSection1.Controls.Add(Me.TxtTNO)
        Me.GroupHeaderSection1.Location = New System.Drawing.Point(0, 117)
        Me.GroupHeaderSection1.Name = "GroupHeaderSection1"
        Me.GroupHeaderSection1.Size = New System.Drawing.Size(740, 66)
        Me.GroupHeaderSection1.TabIndex = 58
        '
        'TxtCompanyName
        '
        Me.TxtCompanyName.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtCompanyName.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtCompanyName.Location = New System.Drawing.Point(125, 50)
        Me.TxtCompanyName.Name = "TxtCompanyName"
        Me.TxtCompanyName.Size = New System.Drawing.Size(59, 15)
        Me.TxtCompanyName.TabIndex = 77
        Me.TxtCompanyName.Text = "Item Name"
        Me.TxtCompanyName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtFreeQty
        '
        Me.TxtFreeQty.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtFreeQty.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtFreeQty.Location = New System.Drawing.Point(537, 48)
        Me.TxtFreeQty.Name = "TxtFreeQty"
        Me.TxtFreeQty.Size = New System.Drawing.Size(38, 15)
        Me.TxtFreeQty.TabIndex = 51
        Me.TxtFreeQty.Text = "Free Qty"
        Me.TxtFreeQty.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtExpDate
        '
        Me.TxtExpDate.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtExpDate.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtExpDate.Location = New System.Drawing.Point(443, 49)
        Me.TxtExpDate.Name = "TxtExpDate"
        Me.TxtExpDate.Size = New System.Drawing.Size(31, 15)
        Me.TxtExpDate.TabIndex = 49
        Me.TxtExpDate.Text = "ExpDate"
        Me.TxtExpDate.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'TxtBatchNo
        '
        Me.TxtBatchNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtBatchNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtBatchNo.Location = New System.Drawing.Point(406, 49)
        Me.TxtBatchNo.Name = "TxtBatchNo"
        Me.TxtBatchNo.Size = New System.Drawing.Size(31, 15)
        Me.TxtBatchNo.TabIndex = 48
        Me.TxtBatchNo.Text = "Batch No"
        Me.TxtBatchNo.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'InvNoVLine3
        '
        Me.InvNoVLine3.BackColor = System.Drawing.Color.Black
        Me.InvNoVLine3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvNoVLine3.Location = New System.Drawing.Point(630, 0)
        Me.InvNoVLine3.Name = "InvNoVLine3"
        Me.InvNoVLine3.Size = New System.Drawing.Size(1, 48)
        Me.InvNoVLine3.TabIndex = 121
        '
        'InvNoHLine2
        '
        Me.InvNoHLine2.BackColor = System.Drawing.Color.Black
        Me.InvNoHLine2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.InvNoHLine2.Location = New System.Drawing.Point(464, 31)
        Me.InvNoHLine2.Name = "InvNoHLine2"
        Me.InvNoHLine2.Size = New System.Drawing.Size(270, 1)
        Me.InvNoHLine2.TabIndex = 122
        '
        'TxtOrderNo
        '
        Me.TxtOrderNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtOrderNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtOrderNo.Location = New System.Drawing.Point(470, 17)
        Me.TxtOrderNo.Name = "TxtOrderNo"
        Me.TxtOrderNo.Size = New System.Drawing.Size(58, 14)
        Me.TxtOrderNo.TabIndex = 123
        Me.TxtOrderNo.Text = "Order No"
        Me.TxtOrderNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrderNo1
        '
        Me.OrderNo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OrderNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderNo1.Location = New System.Drawing.Point(536, 17)
        Me.OrderNo1.Name = "OrderNo1"
        Me.OrderNo1.Size = New System.Drawing.Size(90, 14)
        Me.OrderNo1.TabIndex = 124
        Me.OrderNo1.Text = "0"
        Me.OrderNo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'OrderDate1
        '
        Me.OrderDate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.OrderDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OrderDate1.Location = New System.Drawing.Point(636, 17)
        Me.OrderDate1.Name = "OrderDate1"
        Me.OrderDate1.Size = New System.Drawing.Size(95, 14)
        Me.OrderDate1.TabIndex = 125
        Me.OrderDate1.Text = "    /      /"
        Me.OrderDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtDCNo
        '
        Me.TxtDCNo.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtDCNo.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtDCNo.Location = New System.Drawing.Point(470, 33)
        Me.TxtDCNo.Name = "TxtDCNo"
        Me.TxtDCNo.Size = New System.Drawing.Size(58, 14)
        Me.TxtDCNo.TabIndex = 126
        Me.TxtDCNo.Text = "DC No"
        Me.TxtDCNo.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DCNo1
        '
        Me.DCNo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DCNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCNo1.Location = New System.Drawing.Point(536, 33)
        Me.DCNo1.Name = "DCNo1"
        Me.DCNo1.Size = New System.Drawing.Size(90, 14)
        Me.DCNo1.TabIndex = 127
        Me.DCNo1.Text = "0"
        Me.DCNo1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DCDate1
        '
        Me.DCDate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DCDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DCDate1.Location = New System.Drawing.Point(636, 33)
        Me.DCDate1.Name = "DCDate1"
        Me.DCDate1.Size = New System.Drawing.Size(95, 14)
        Me.DCDate1.TabIndex = 128
        Me.DCDate1.Text = "    /      /"
        Me.DCDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TrDate1
        '
        Me.TrDate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TrDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TrDate1.Location = New System.Drawing.Point(636, 1)
        Me.TrDate1.Name = "TrDate1"
        Me.TrDate1.Size = New System.Drawing.Size(95, 14)
        Me.TrDate1.TabIndex = 10
        Me.TrDate1.Text = "    /      /"
        Me.TrDate1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TNO1
        '
        Me.TNO1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TNO1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TNO1.Location = New System.Drawing.Point(536, 1)
        Me.TNO1.Name = "TNO1"
        Me.TNO1.Size = New System.Drawing.Size(90, 14)
        Me.TNO1.TabIndex = 9
        Me.TNO1.Text = "0"
        Me.TNO1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'TxtTNO
        '
        Me.TxtTNO.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.TxtTNO.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TxtTNO.Location = New System.Drawing.Point(470, 1)
        Me.TxtTNO.Name = "TxtTNO"
        Me.TxtTNO.Size = New System.Drawing.Size(58, 14)
        Me.TxtTNO.TabIndex = 8
        Me.TxtTNO.Text = "Inv. No"
        Me.TxtTNO.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'DisAmt1
        '
        Me.DisAmt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DisAmt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisAmt1.Location = New System.Drawing.Point(190, 6)
        Me.DisAmt1.Name = "DisAmt1"
        Me.DisAmt1.Size = New System.Drawing.Size(31, 15)
        Me.DisAmt1.TabIndex = 34
        Me.DisAmt1.Text = "Dis"
        Me.DisAmt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'DisPer1
        '
        Me.DisPer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.DisPer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.DisPer1.Location = New System.Drawing.Point(153, 6)
        Me.DisPer1.Name = "DisPer1"
        Me.DisPer1.Size = New System.Drawing.Size(31, 15)
        Me.DisPer1.TabIndex = 33
        Me.DisPer1.Text = "Dis"
        Me.DisPer1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VATAmt1
        '
        Me.VATAmt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VATAmt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VATAmt1.Location = New System.Drawing.Point(261, 6)
        Me.VATAmt1.Name = "VATAmt1"
        Me.VATAmt1.Size = New System.Drawing.Size(31, 15)
        Me.VATAmt1.TabIndex = 36
        Me.VATAmt1.Text = "VAT"
        Me.VATAmt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Amount1
        '
        Me.Amount1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Amount1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Amount1.Location = New System.Drawing.Point(668, 6)
        Me.Amount1.Name = "Amount1"
        Me.Amount1.Size = New System.Drawing.Size(55, 15)
        Me.Amount1.TabIndex = 31
        Me.Amount1.Text = "100"
        Me.Amount1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Rate1
        '
        Me.Rate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Rate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Rate1.Location = New System.Drawing.Point(584, 6)
        Me.Rate1.Name = "Rate1"
        Me.Rate1.Size = New System.Drawing.Size(41, 15)
        Me.Rate1.TabIndex = 30
        Me.Rate1.Text = "10"
        Me.Rate1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Section3
        '
        Me.Section3.Controls.Add(Me.FreeQty1)
        Me.Section3.Controls.Add(Me.CompanyName1)
        Me.Section3.Controls.Add(Me.ExpDate1)
        Me.Section3.Controls.Add(Me.BatchNo1)
        Me.Section3.Controls.Add(Me.HLine4)
        Me.Section3.Controls.Add(Me.Total1)
        Me.Section3.Controls.Add(Me.ExpAmt1)
        Me.Section3.Controls.Add(Me.VatPer1)
        Me.Section3.Controls.Add(Me.ExpPer1)
        Me.Section3.Controls.Add(Me.VATAmt1)
        Me.Section3.Controls.Add(Me.DisAmt1)
        Me.Section3.Controls.Add(Me.DisPer1)
        Me.Section3.Controls.Add(Me.Amount1)
        Me.Section3.Controls.Add(Me.Rate1)
        Me.Section3.Controls.Add(Me.Unit1)
        Me.Section3.Controls.Add(Me.Qty1)
        Me.Section3.Controls.Add(Me.ItemName1)
        Me.Section3.Controls.Add(Me.SrNo1)
        Me.Section3.Location = New System.Drawing.Point(0, 183)
        Me.Section3.Name = "Section3"
        Me.Section3.Size = New System.Drawing.Size(740, 24)
        Me.Section3.TabIndex = 59
        '
        'FreeQty1
        '
        Me.FreeQty1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.FreeQty1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FreeQty1.Location = New System.Drawing.Point(537, 5)
        Me.FreeQty1.Name = "FreeQty1"
        Me.FreeQty1.Size = New System.Drawing.Size(38, 15)
        Me.FreeQty1.TabIndex = 53
        Me.FreeQty1.Text = "10"
        Me.FreeQty1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CompanyName1
        '
        Me.CompanyName1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.CompanyName1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CompanyName1.Location = New System.Drawing.Point(125, 6)
        Me.CompanyName1.Name = "CompanyName1"
        Me.CompanyName1.Size = New System.Drawing.Size(59, 15)
        Me.CompanyName1.TabIndex = 78
        Me.CompanyName1.Text = "ABC"
        Me.CompanyName1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ExpDate1
        '
        Me.ExpDate1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpDate1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpDate1.Location = New System.Drawing.Point(443, 5)
        Me.ExpDate1.Name = "ExpDate1"
        Me.ExpDate1.Size = New System.Drawing.Size(31, 15)
        Me.ExpDate1.TabIndex = 42
        Me.ExpDate1.Text = "ExpDate"
        Me.ExpDate1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'BatchNo1
        '
        Me.BatchNo1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.BatchNo1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.BatchNo1.Location = New System.Drawing.Point(406, 6)
        Me.BatchNo1.Name = "BatchNo1"
        Me.BatchNo1.Size = New System.Drawing.Size(31, 15)
        Me.BatchNo1.TabIndex = 41
        Me.BatchNo1.Text = "BatchNo"
        Me.BatchNo1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HLine4
        '
        Me.HLine4.BackColor = System.Drawing.Color.Black
        Me.HLine4.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HLine4.Location = New System.Drawing.Point(3, 2)
        Me.HLine4.Name = "HLine4"
        Me.HLine4.Size = New System.Drawing.Size(735, 1)
        Me.HLine4.TabIndex = 40
        '
        'Total1
        '
        Me.Total1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.Total1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Total1.Location = New System.Drawing.Point(631, 6)
        Me.Total1.Name = "Total1"
        Me.Total1.Size = New System.Drawing.Size(31, 15)
        Me.Total1.TabIndex = 39
        Me.Total1.Text = "Total"
        Me.Total1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpAmt1
        '
        Me.ExpAmt1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpAmt1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpAmt1.Location = New System.Drawing.Point(335, 6)
        Me.ExpAmt1.Name = "ExpAmt1"
        Me.ExpAmt1.Size = New System.Drawing.Size(31, 15)
        Me.ExpAmt1.TabIndex = 38
        Me.ExpAmt1.Text = "Exp"
        Me.ExpAmt1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'VatPer1
        '
        Me.VatPer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.VatPer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.VatPer1.Location = New System.Drawing.Point(227, 6)
        Me.VatPer1.Name = "VatPer1"
        Me.VatPer1.Size = New System.Drawing.Size(31, 15)
        Me.VatPer1.TabIndex = 35
        Me.VatPer1.Text = "VAT"
        Me.VatPer1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ExpPer1
        '
        Me.ExpPer1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ExpPer1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExpPer1.Location = New System.Drawing.Point(298, 6)
        Me.ExpPer1.Name = "ExpPer1"
        Me.ExpPer1.Size = New System.Drawing.Size(31, 15)
        Me.ExpPer1.TabIndex = 37
        Me.ExpPer1.Text = "Exp"
        Me.ExpPer1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'ITemsVLine12
        '
        Me.ITemsVLine12.BackColor = System.Drawing.Color.Black
        Me.ITemsVLine12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ITemsVLine12.Location = New System.Drawing.Point(629, 165)
        Me.ITemsVLine12.Name = "ITemsVLine12"
        Me.ITemsVLine12.Size = New System.Drawing.Size(1, 45)
        Me.ITemsVLine12.TabIndex = 76
        '
        'PartyCode1
        '
        Me.PartyCode1.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PartyCode1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PartyCode1.Location = New System.Drawing.Point(47, 1)
        Me.PartyCode1.Name = "PartyCode1"
        Me.PartyCode1.Size = New System.Drawing.Size(80, 15)
        Me.PartyCode1.TabIndex = 78
        Me.PartyCode1.Text = "Party Code"
        Me.PartyCode1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'FrmPrintSetting
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(915, 466)
        Me.Controls.Add(Me.ITemsVLine12)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ItemsVLine11)
        Me.Controls.Add(Me.ItemsVLine10)
        Me.Controls.Add(Me.ItemsVLine9)
        Me.Controls.Add(Me.ItemsVLine8)
        Me.Controls.Add(Me.ItemsVLine7)
        Me.Controls.Add(Me.ItemsVLine6)
        Me.Controls.Add(Me.ItemsVLine5)
        Me.Controls.Add(Me.ItemsVLine4)
        Me.Controls.Add(Me.ItemsVLine3)
        Me.Controls.Add(Me.ItemsVLine2)
        Me.Controls.Add(Me.ItemsVLine1)
        Me.Controls.Add(Me.LblSettingFor)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Section2)
        Me.Controls.Add(Me.GroupHeaderSection1)
        Me.Controls.Add(Me.Section3)
        Me.Controls.Add(Me.Section5)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmPrintSetting"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Full Page Print Setting"
        CType(Me.CmbFontSize, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbHeight, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CmbLeft, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Section5.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.CmbTop, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Section2.ResumeLayout(False)
        Me.GroupHeaderSection1.ResumeLayout(False)
        Me.Section3.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TxtFirmName1 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd11 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd21 As System.Windows.Forms.Label
    Friend WithEvents TxtAdd31 As System.Windows.Forms.Label
    Friend WithEvents TxtRptTitle1 As System.Windows.Forms.Label
    Friend WithEvents GroupHeaderSection1 As System.Windows.Forms.Panel
    Friend WithEvents OrderDate1 As System.Windows.Forms.Label
    Friend WithEvents OrderNo1 As System.Windows.Forms.Label
    Friend WithEvents TxtOrderNo As System.Windows.Forms.Label
    Friend WithEvents TrDate1 As System.Windows.Forms.Label
    Friend WithEvents TNO1 As System.Windows.Forms.Label
    Friend WithEvents TxtTNO As System.Windows.Forms.Label
    Friend WithEvents PartyAddress1 As System.Windows.Forms.Label
    Friend WithEvents PartyName1 As System.Windows.Forms.Label
    Friend WithEvents TxtTo As System.Windows.Forms.Label
    Friend WithEvents DCDate1 As System.Windows.Forms.Label
    Friend WithEvents DCNo1 As System.Windows.Forms.Label
    Friend WithEvents TxtDCNo As System.Windows.Forms.Label
    Friend WithEvents TxtItemName As System.Windows.Forms.Label
    Friend WithEvents TxtSrNo As System.Windows.Forms.Label
    Friend WithEvents TxtAmount As System.Windows.Forms.Label
    Friend WithEvents TxtRate As System.Windows.Forms.Label
    Friend WithEvents TxtUnit As System.Windows.Forms.Label
    Friend WithEvents TxtQty As System.Windows.Forms.Label
    Friend WithEvents Section3 As System.Windows.Forms.Panel
    Friend WithEvents Amount1 As System.Windows.Forms.Label
    Friend WithEvents Rate1 As System.Windows.Forms.Label
    Friend WithEvents Unit1 As System.Windows.Forms.Label
    Friend WithEvents Qty1 As System.Windows.Forms.Label
    Friend WithEvents ItemName1 As System.Windows.Forms.Label
    Friend WithEvents SrNo1 As System.Windows.Forms.Label
    Friend WithEvents Section5 As System.Windows.Forms.Panel
    Friend WithEvents TxtLicenNo1 As System.Windows.Forms.Label
    Friend WithEvents TxtLicenNos As System.Windows.Forms.Label
    Friend WithEvents TxtTermsCondi As System.Windows.Forms.Label
    Friend WithEvents TxtCashReceived As System.Windows.Forms.Label
    Friend WithEvents TermsConditions1 As System.Windows.Forms.Label
    Friend WithEvents Cash1 As System.Windows.Forms.Label
    Friend WithEvents AmountInText1 As System.Windows.Forms.Label
    Friend WithEvents TxtAmountInWord As System.Windows.Forms.Label
    Friend WithEvents TxtDeclearation1 As System.Windows.Forms.Label
    Friend WithEvents TxtReceiverSign As System.Windows.Forms.Label
    Friend WithEvents TxtAuthorisedSign As System.Windows.Forms.Label
    Friend WithEvents TxtForSign1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CmbControls As System.Windows.Forms.ComboBox
    Friend WithEvents LblText As System.Windows.Forms.Label
    Friend WithEvents CmbWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblWidth As System.Windows.Forms.Label
    Friend WithEvents CmbHeight As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblHeight As System.Windows.Forms.Label
    Friend WithEvents CmbLeft As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblLeft As System.Windows.Forms.Label
    Friend WithEvents CmbTop As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblTop As System.Windows.Forms.Label
    Friend WithEvents CmbDisplay As System.Windows.Forms.ComboBox
    Friend WithEvents LblDisplay As System.Windows.Forms.Label
    Friend WithEvents CmbFont As System.Windows.Forms.ComboBox
    Friend WithEvents LblFont As System.Windows.Forms.Label
    Friend WithEvents CmbAlign As System.Windows.Forms.ComboBox
    Friend WithEvents LblAlign As System.Windows.Forms.Label
    Friend WithEvents TxtText As System.Windows.Forms.TextBox
    Friend WithEvents CmbItalic As System.Windows.Forms.ComboBox
    Friend WithEvents LblItalic As System.Windows.Forms.Label
    Friend WithEvents CmbBold As System.Windows.Forms.ComboBox
    Friend WithEvents LblBold As System.Windows.Forms.Label
    Friend WithEvents CmbFontSize As System.Windows.Forms.NumericUpDown
    Friend WithEvents LblFontSize As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents LblSettingFor As System.Windows.Forms.Label
    Friend WithEvents BtnSave As System.Windows.Forms.Button
    Friend WithEvents CompanyLogo1 As System.Windows.Forms.Label
    Friend WithEvents Section2 As System.Windows.Forms.Panel
    Friend WithEvents TxtDis As System.Windows.Forms.Label
    Friend WithEvents TxtDisPer As System.Windows.Forms.Label
    Friend WithEvents TxtVATPer As System.Windows.Forms.Label
    Friend WithEvents TxtTotal As System.Windows.Forms.Label
    Friend WithEvents TxtExp As System.Windows.Forms.Label
    Friend WithEvents TxtExpPer As System.Windows.Forms.Label
    Friend WithEvents TxtVAT As System.Windows.Forms.Label
    Friend WithEvents Total1 As System.Windows.Forms.Label
    Friend WithEvents ExpAmt1 As System.Windows.Forms.Label
    Friend WithEvents VatPer1 As System.Windows.Forms.Label
    Friend WithEvents ExpPer1 As System.Windows.Forms.Label
    Friend WithEvents VATAmt1 As System.Windows.Forms.Label
    Friend WithEvents DisAmt1 As System.Windows.Forms.Label
    Friend WithEvents DisPer1 As System.Windows.Forms.Label
    Friend WithEvents HLine1 As System.Windows.Forms.Label
    Friend WithEvents HLine2 As System.Windows.Forms.Label
    Friend WithEvents HLine3 As System.Windows.Forms.Label
    Friend WithEvents HLine4 As System.Windows.Forms.Label
    Friend WithEvents HLine5 As System.Windows.Forms.Label
    Friend WithEvents InvNoHLine1 As System.Windows.Forms.Label
    Friend WithEvents HLine8 As System.Windows.Forms.Label
    Friend WithEvents HLine7 As System.Windows.Forms.Label
    Friend WithEvents HLine6 As System.Windows.Forms.Label
    Friend WithEvents InvNoHLine2 As System.Windows.Forms.Label
    Friend WithEvents InvNoVLine3 As System.Windows.Forms.Label
    Friend WithEvents InvNoVLine2 As System.Windows.Forms.Label
    Friend WithEvents InvNoVLine1 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine1 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine2 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine3 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine4 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine5 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine6 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine7 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine8 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine9 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine10 As System.Windows.Forms.Label
    Friend WithEvents ItemsVLine11 As System.Windows.Forms.Label
    Friend WithEvents ITemsVLine12 As System.Windows.Forms.Label
    Friend WithEvents TxtBatchNo As System.Windows.Forms.Label
    Friend WithEvents TxtExpDate As System.Windows.Forms.Label
    Friend WithEvents ExpDate1 As System.Windows.Forms.Label
    Friend WithEvents BatchNo1 As System.Windows.Forms.Label
    Friend WithEvents TxtFreeQty As System.Windows.Forms.Label
    Friend WithEvents FreeQty1 As System.Windows.Forms.Label
    Friend WithEvents TxtCompanyName As System.Windows.Forms.Label
    Friend WithEvents CompanyName1 As System.Windows.Forms.Label
    Friend WithEvents PartyCode1 As System.Windows.Forms.Label
End Class
