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
