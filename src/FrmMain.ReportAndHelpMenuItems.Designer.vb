Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuIncomeExpChart As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAcForTaxSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuModuleSelection As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LicenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutUsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StatusLblDate As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents StatusLblCmp As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents OpeningStockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ClosingStockReportToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDailyReport As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuDayBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCashBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBankBook As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSystemAc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem10 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuRptBarcode As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem11 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuUnitConvert As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExportToTallyToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HowToUseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AdminToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AccountMasterSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CompanyInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DefaultAccountSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FiledsSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ItemsSettingInSaleurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ModuleSelectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PrintSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SMSAPISettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TermsConditionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UserSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashPurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditPurchaseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseReturnToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseDCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PurchaseORderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CashSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CreditSaleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleDCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaleOrderToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
End Class
