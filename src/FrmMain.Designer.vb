Partial Class FrmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents MnuCashPurc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCashSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCreditSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuAcReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTrialBalance As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuTradingAc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuBS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRptTR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPORpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPurcDCRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCreditPurcRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCashPurcRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem5 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuQuotationRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSaleOrderRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuSaleDCRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCashSaleRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuCreditSaleRpt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRPTVATTotal As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenralAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SupplierToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExpenseToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BankLoanAccountToolStripMenuItem1 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents UnsecuredLoanToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EmployeeAccountToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRptPL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuRptPlWithTr As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetting As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FullPageSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetPO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetPDC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HalfPageSettingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetCrPurc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetCshPurc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetPurcRtn As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem6 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MnuPrintSetSO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetSDc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetQt As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetCshSale As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MnuPrintSetCrSale As System.Windows.Forms.ToolStripMenuItem

End Class
