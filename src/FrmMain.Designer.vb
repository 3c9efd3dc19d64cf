<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FrmMain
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.MnuMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuMaster", .Text = "Master", .Enabled = False}
        Me.MnuItemMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuItemMaster", .Text = "Item Master", .Enabled = False}
        Me.ItemMasterForPestisizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ItemMasterForPestisizeToolStripMenuItem", .Text = "Item Master for Pestisize"}
        Me.MnuAcMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAcMaster", .Text = "Account Master", .Enabled = False}
        Me.MnuGenralAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuGenralAc", .Text = "Genral Account"}
        Me.MnuCustAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCustAc", .Text = "Customer"}
        Me.MnuSupAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSupAc", .Text = "Supplier"}
        Me.MnuExpAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuExpAc", .Text = "Expense Account"}
        Me.MnuBankAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBankAc", .Text = "Bank Account"}
        Me.BankLoanAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "BankLoanAccountToolStripMenuItem", .Text = "Bank Loan Account"}
        Me.MnuUnSecuredLoanAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUnSecuredLoanAc", .Text = "Unsecured Loan"}
        Me.MnuEmpAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuEmpAc", .Text = "Employee Account"}
        Me.MnuGenMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuGenMaster", .Text = "Genral Fields Master", .Enabled = False}
        Me.MnuAreaMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAreaMast", .Text = "Area Master"}
        Me.MnuBrandNameMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBrandNameMast", .Text = "Brand Name Master"}
        Me.MnuCmpMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCmpMast", .Text = "Company Name Master"}
        Me.MnuGodownMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuGodownMast", .Text = "Godown Master"}
        Me.MnuItemTypeMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuItemTypeMast", .Text = "Item Type Master"}
        Me.MnuUnitMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUnitMast", .Text = "Unit Master"}
        Me.MnuAssetTypeMast = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAssetTypeMast", .Text = "Asset Type Master"}
        Me.CustomerTypeMasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CustomerTypeMasterToolStripMenuItem", .Text = "Customer Type Master"}
        Me.MnuGroupMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuGroupMaster", .Text = "Group Master", .Enabled = False}
        Me.MnuAssetMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAssetMaster", .Text = "Asset Master", .Enabled = False}
        Me.MnuBOM = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBOM", .Text = "Bill of Material", .Enabled = False}
        Me.MnuTransaction = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuTransaction", .Text = "Transaction", .Enabled = False}
        Me.MnuPO = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPO", .Text = "Purchase Order", .Enabled = False}
        Me.MnuPurcDC = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPurcDC", .Text = "Purchase DC", .Enabled = False}
        Me.MnuCreditPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCreditPurc", .Text = "Credit Purchase", .Enabled = False}
        Me.MnuCashPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCashPurc", .Text = "Cash Purchase", .Enabled = False}
        Me.MnuPurcReturn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPurcReturn", .Text = "Purchase Return", .Enabled = False}
        Me.ToolStripMenuItem2 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem2"}
        Me.MnuProduction = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuProduction", .Text = "Production", .Enabled = False}
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem3"}
        Me.MnuQuotation = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuQuotation", .Text = "Quotation", .Enabled = False}
        Me.MnuSaleOrder = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleOrder", .Text = "Sale Order", .Enabled = False}
        Me.MnuSaleDC = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleDC", .Text = "Sale DC", .Enabled = False}
        Me.MnuCashSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCashSale", .Text = "Cash Sale", .Enabled = False}
        Me.MnuCreditSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCreditSale", .Text = "Credit Sale", .Enabled = False}
        Me.SalesWholesaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SalesWholesaleToolStripMenuItem", .Text = "Sales Wholesale"}
        Me.SalePestisizeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SalePestisizeToolStripMenuItem", .Text = "Sale Pestisize"}
        Me.MnuSaleReturn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleReturn", .Text = "Sale Return", .Enabled = False}
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem4"}
        Me.MnuPaymentVoucher = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPaymentVoucher", .Text = "Payment Voucher", .Enabled = False}
        Me.MnuReceiptVoucher = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuReceiptVoucher", .Text = "Receipt Voucher", .Enabled = False}
        Me.MnuJournalEntry = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuJournalEntry", .Text = "Journal Entry", .Enabled = False}
        Me.MnuContraEntry = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuContraEntry", .Text = "Contra Entry"}
        Me.DebitNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "DebitNoteToolStripMenuItem", .Text = "Debit Note"}
        Me.CreditNoteToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CreditNoteToolStripMenuItem", .Text = "Credit Note"}
        Me.BankEntryToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "BankEntryToolStripMenuItem", .Text = "Bank Entry"}
        Me.ToolStripMenuItem8 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem8"}
        Me.MnuPettyCash = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPettyCash", .Text = "Petty Cash", .Enabled = False}
        Me.MnuStockTransfer = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuStockTransfer", .Text = "Stock Transfer", .Enabled = False}
        Me.ToolStripMenuItem11 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem11"}
        Me.MnuUnitConvert = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUnitConvert", .Text = "Unit Convert", .Enabled = False}
        Me.MnuReports = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuReports", .Text = "Reports", .Enabled = False}
        Me.MnuRptLedger = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptLedger", .Text = "Ledger Report", .Enabled = False}
        Me.LedgerReportInterestToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "LedgerReportInterestToolStripMenuItem", .Text = "Ledger Report Interest"}
        Me.MnuBankRecoStatement = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBankRecoStatement", .Text = "Bank Reconciliation Statement", .Enabled = False}
        Me.MnuRptDue = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptDue", .Text = "Due Report", .Enabled = False}
        Me.DaywiseDueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "DaywiseDueReportToolStripMenuItem", .Text = "Daywise Due Report"}
        Me.AmountwiseDueReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "AmountwiseDueReportToolStripMenuItem", .Text = "Amountwise Due Report"}
        Me.MnuOutstanding = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuOutstanding", .Text = "Outstanding Report"}
        Me.MnuRptAcList = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptAcList", .Text = "Account List", .Enabled = False}
        Me.MnuRptStock = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptStock", .Text = "Stock Report", .Enabled = False}
        Me.OpeningStockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "OpeningStockReportToolStripMenuItem", .Text = "Opening Stock Report"}
        Me.ClosingStockReportToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ClosingStockReportToolStripMenuItem", .Text = "Closing Stock Report"}
        Me.MnuExpiryRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuExpiryRpt", .Text = "Expiry Report"}
        Me.MnuRptStockDetail = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptStockDetail", .Text = "Stock Detail Report", .Enabled = False}
        Me.MnuReOrderLevelStock = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuReOrderLevelStock", .Text = "Reorder Level Stock Report", .Enabled = False}
        Me.MnuRptProfit = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptProfit", .Text = "Profit Report", .Enabled = False}
        Me.MnuRptTR = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptTR", .Text = "Transaction Report", .Enabled = False}
        Me.MnuPORpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPORpt", .Text = "Purchase Order"}
        Me.MnuPurcDCRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPurcDCRpt", .Text = "Purchase DC"}
        Me.MnuCreditPurcRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCreditPurcRpt", .Text = "Credit Purchase"}
        Me.MnuCashPurcRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCashPurcRpt", .Text = "Cash Purchase"}
        Me.MnuPurcReturnRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPurcReturnRpt", .Text = "Purchase Return"}
        Me.ToolStripMenuItem5 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem5"}
        Me.MnuQuotationRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuQuotationRpt", .Text = "Quotation"}
        Me.MnuSaleOrderRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleOrderRpt", .Text = "Sale Order"}
        Me.MnuSaleDCRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleDCRpt", .Text = "Sale DC"}
        Me.MnuCashSaleRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCashSaleRpt", .Text = "Cash Sale"}
        Me.MnuCreditSaleRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCreditSaleRpt", .Text = "Credit Sale"}
        Me.MnuSaleReturnRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSaleReturnRpt", .Text = "Sale Return"}
        Me.WholeSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "WholeSaleToolStripMenuItem", .Text = "WholeSale"}
        Me.PesticideSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PesticideSaleToolStripMenuItem", .Text = "Pesticide Sale"}
        Me.MnuRptItemSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptItemSale", .Text = "Item Sale Report", .Enabled = False}
        Me.MnuRPTVATTotal = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRPTVATTotal", .Text = "VAT Report", .Enabled = False}
        Me.MnuRptSalePurcChart = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptSalePurcChart", .Text = "Sale Purchase Chart", .Enabled = False}
        Me.MnuRptDayEnd = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptDayEnd", .Text = "Day End Posting", .Enabled = False}
        Me.MnuRptPriceList = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptPriceList", .Text = "Price List", .Enabled = False}
        Me.MnuProductionRpt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuProductionRpt", .Text = "Production Report", .Enabled = False}
        Me.ToolStripMenuItem9 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem9"}
        Me.MnuRptPettyCash = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptPettyCash", .Text = "Petty Cash Report", .Enabled = False}
        Me.ToolStripMenuItem10 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem10"}
        Me.MnuRptBarcode = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptBarcode", .Text = "Barcode Report", .Enabled = False}
        Me.MnuMonthlySP = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuMonthlySP", .Text = "Monthly Sale/Purchase Report", .Enabled = False}
        Me.MnuStockReg = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuStockReg", .Text = "Stock Register", .Enabled = False}
        Me.MnuDailyReport = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuDailyReport", .Text = "Daily Report", .Enabled = False}
        Me.MnuDayBook = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuDayBook", .Text = "Day Book", .Enabled = False}
        Me.MnuCashBook = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCashBook", .Text = "Cash Book", .Enabled = False}
        Me.MnuBankBook = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBankBook", .Text = "Bank Book", .Enabled = False}
        Me.MnuAcReports = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAcReports", .Text = "Final Ac Report", .Enabled = False}
        Me.MnuTrialBalance = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuTrialBalance", .Text = "Trial Balance", .Enabled = False}
        Me.MnuTradingAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuTradingAc", .Text = "Trading Account", .Enabled = False}
        Me.MnuPL = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPL", .Text = "Profit and Loss Ac", .Enabled = False}
        Me.MnuRptPL = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptPL", .Text = "Profit && Loss"}
        Me.MnuRptPlWithTr = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuRptPlWithTr", .Text = "Profit && Loss with Trading"}
        Me.MnuBS = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBS", .Text = "Balance Sheet", .Enabled = False}
        Me.MnuIncomeExpChart = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuIncomeExpChart", .Text = "Income Expence Chart", .Enabled = False}
        Me.MnuAdmin = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAdmin", .Text = "Admin", .Enabled = False}
        Me.MnuModuleSelection = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuModuleSelection", .Text = "Module Selection", .Enabled = False}
        Me.MnuFieldSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuFieldSetting", .Text = "Fields Setting", .Enabled = False}
        Me.MnuItemMastSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuItemMastSetting", .Text = "Item Master Setting"}
        Me.MnuStockFieldSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuStockFieldSetting", .Text = "Stock Field Setting"}
        Me.MnuAcMastSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAcMastSetting", .Text = "Account Master Setting"}
        Me.GenralAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "GenralAccountToolStripMenuItem", .Text = "Genral Account"}
        Me.CustomerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CustomerToolStripMenuItem", .Text = "Customer"}
        Me.SupplierToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SupplierToolStripMenuItem", .Text = "Supplier"}
        Me.ExpenseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ExpenseToolStripMenuItem", .Text = "Expense"}
        Me.BankAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "BankAccountToolStripMenuItem", .Text = "Bank Account"}
        Me.BankLoanAccountToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "BankLoanAccountToolStripMenuItem1", .Text = "Bank Loan Account"}
        Me.UnsecuredLoanToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "UnsecuredLoanToolStripMenuItem", .Text = "Unsecured Loan"}
        Me.EmployeeAccountToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "EmployeeAccountToolStripMenuItem", .Text = "Employee Account"}
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem1"}
        Me.MnuItemSettingforSP = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuItemSettingforSP", .Text = "Items Setting in Sale/Purchase"}
        Me.ItemMasterSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ItemMasterSettingToolStripMenuItem", .Text = "Item Master Setting (Pestisize)"}
        Me.ItemsSettingInSalePurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ItemsSettingInSalePurchaseToolStripMenuItem", .Text = "Items Setting in Sale/Purchase (Pestisize)"}
        Me.MnuPrintSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetting", .Text = "Print Setting", .Enabled = False}
        Me.FullPageSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "FullPageSettingToolStripMenuItem", .Text = "Full Page Setting"}
        Me.MnuPrintSetPO = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetPO", .Text = "Purchase Order"}
        Me.MnuPrintSetPDC = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetPDC", .Text = "Purchase DC"}
        Me.MnuPrintSetCrPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetCrPurc", .Text = "Credit Purchase"}
        Me.MnuPrintSetCshPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetCshPurc", .Text = "Cash Purchase"}
        Me.MnuPrintSetPurcRtn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetPurcRtn", .Text = "Purchase Return"}
        Me.ToolStripMenuItem6 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem6"}
        Me.MnuPrintSetSO = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetSO", .Text = "Sale Order"}
        Me.MnuPrintSetSDc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetSDc", .Text = "Sale DC"}
        Me.MnuPrintSetQt = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetQt", .Text = "Quotation"}
        Me.MnuPrintSetCshSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetCshSale", .Text = "Cash Sale"}
        Me.MnuPrintSetCrSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetCrSale", .Text = "Credit Sale"}
        Me.MnuPrintSetSaleRtn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuPrintSetSaleRtn", .Text = "Sale Return"}
        Me.WholesaleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "WholesaleToolStripMenuItem1", .Text = "Wholesale"}
        Me.PesticideSaleToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PesticideSaleToolStripMenuItem1", .Text = "Pesticide Sale"}
        Me.HalfPageSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "HalfPageSettingToolStripMenuItem", .Text = "Half Page Setting"}
        Me.MnuHPrintSetPO = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetPO", .Text = "Purchase Order"}
        Me.MnuHPrintSetPDC = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetPDC", .Text = "Purchase DC"}
        Me.MnuHPrintSetCrPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetCrPurc", .Text = "Credit Purchase"}
        Me.MnuHPrintSetCshPurc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetCshPurc", .Text = "Cash Purchase"}
        Me.MnuHPrintSetPurcRtn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetPurcRtn", .Text = "Purchase Return"}
        Me.ToolStripMenuItem7 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem7"}
        Me.MnuHPrintSetSO = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetSO", .Text = "Sale Order"}
        Me.MnuHPrintSetSDC = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetSDC", .Text = "Sale DC"}
        Me.MnuHPrintSetQT = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetQT", .Text = "Quotation"}
        Me.MnuHPrintSetCshSale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetCshSale", .Text = "Cash Sale"}
        Me.MnuHPrintSetCrsale = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetCrsale", .Text = "Credit Sale"}
        Me.MnuHPrintSetSaleRtn = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuHPrintSetSaleRtn", .Text = "Sale Return"}
        Me.MnuAcRptSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAcRptSetting", .Text = "Account Report Setting", .Enabled = False}
        Me.MnuAcForTaxSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuAcForTaxSetting", .Text = "Account for Tax Setting", .Enabled = False}
        Me.MnuTerms = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuTerms", .Text = "Terms and Conditions Setting", .Enabled = False}
        Me.MnuCompanyInfo = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuCompanyInfo", .Text = "Company Info", .Enabled = False}
        Me.MnuSMSApiSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSMSApiSetting", .Text = "SMS API Setting", .Enabled = False}
        Me.SMSWhatsAppSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SMSWhatsAppSettingToolStripMenuItem", .Text = "SMS/WhatsApp Setting"}
        Me.MnuUserMaster = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUserMaster", .Text = "User Master", .Enabled = False}
        Me.MnuYearEnd = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuYearEnd", .Text = "Year End", .Enabled = False}
        Me.MnuFixTaxesSetting = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuFixTaxesSetting", .Text = "Fix Taxes Setting", .Enabled = False}
        Me.MnuUserLog = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUserLog", .Text = "User Log", .Enabled = False}
        Me.MnuSystemAc = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuSystemAc", .Text = "System Account", .Enabled = False}
        Me.MnuUtility = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuUtility", .Text = "Utility", .Enabled = False}
        Me.MnuReminder = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuReminder", .Text = "Reminder", .Enabled = False}
        Me.MnuEWM = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuEWM", .Text = "Employee Work Managment", .Enabled = False}
        Me.MnuBackup = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MnuBackup", .Text = "Backup", .Enabled = False}
        Me.ExportToTallyToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ExportToTallyToolStripMenuItem", .Text = "Export To Tally"}
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "HelpToolStripMenuItem", .Text = "Help"}
        Me.HowToUseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "HowToUseToolStripMenuItem", .Text = "How To Use"}
        Me.AdminToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "AdminToolStripMenuItem", .Text = "Admin"}
        Me.AccountMasterSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "AccountMasterSettingToolStripMenuItem", .Text = "Account Master Setting"}
        Me.CompanyInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CompanyInfoToolStripMenuItem", .Text = "Company Info"}
        Me.DefaultAccountSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "DefaultAccountSettingToolStripMenuItem", .Text = "Default Account Setting"}
        Me.FiledsSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "FiledsSettingToolStripMenuItem", .Text = "Fileds Setting"}
        Me.ItemsSettingInSaleurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ItemsSettingInSaleurchaseToolStripMenuItem", .Text = "Items Setting in Sale/Purchase"}
        Me.ModuleSelectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ModuleSelectionToolStripMenuItem", .Text = "Module Selection"}
        Me.PrintSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PrintSettingToolStripMenuItem", .Text = "Print Setting"}
        Me.SMSAPISettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SMSAPISettingToolStripMenuItem", .Text = "SMS API Setting"}
        Me.TermsConditionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "TermsConditionsToolStripMenuItem", .Text = "Terms && Conditions"}
        Me.UserSettingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "UserSettingToolStripMenuItem", .Text = "User Setting"}
        Me.PurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PurchaseToolStripMenuItem", .Text = "Purchase"}
        Me.CashPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CashPurchaseToolStripMenuItem", .Text = "Cash Purchase"}
        Me.CreditPurchaseToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CreditPurchaseToolStripMenuItem", .Text = "Credit Purchase"}
        Me.PurchaseReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PurchaseReturnToolStripMenuItem", .Text = "Purchase Return"}
        Me.PurchaseDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PurchaseDCToolStripMenuItem", .Text = "Purchase DC"}
        Me.PurchaseORderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PurchaseORderToolStripMenuItem", .Text = "Purchase Order"}
        Me.SaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SaleToolStripMenuItem", .Text = "Sale"}
        Me.CashSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CashSaleToolStripMenuItem", .Text = "Cash Sale"}
        Me.CreditSaleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "CreditSaleToolStripMenuItem", .Text = "Credit Sale"}
        Me.SaleDCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SaleDCToolStripMenuItem", .Text = "Sale DC"}
        Me.SaleOrderToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SaleOrderToolStripMenuItem", .Text = "Sale Order"}
        Me.SaleReturnToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "SaleReturnToolStripMenuItem", .Text = "Sale Return"}
        Me.AcTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "AcTransactionToolStripMenuItem", .Text = "Ac Transaction"}
        Me.PaymentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PaymentToolStripMenuItem", .Text = "Payment"}
        Me.ReceiptToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ReceiptToolStripMenuItem", .Text = "Receipt"}
        Me.JournalToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "JournalToolStripMenuItem", .Text = "Journal"}
        Me.PettyCashToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "PettyCashToolStripMenuItem", .Text = "Petty Cash"}
        Me.OtherTransactionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "OtherTransactionToolStripMenuItem", .Text = "Other Transaction"}
        Me.StockTransferToolStripMenuItem1 = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "StockTransferToolStripMenuItem1", .Text = "Stock Transfer"}
        Me.UnitConversionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "UnitConversionToolStripMenuItem", .Text = "Unit Conversion"}
        Me.BarcodeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "BarcodeToolStripMenuItem", .Text = "Barcode"}
        Me.ProductionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "ProductionToolStripMenuItem", .Text = "Production"}
        Me.MasterToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "MasterToolStripMenuItem", .Text = "Master"}
        Me.UtilityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "UtilityToolStripMenuItem", .Text = "Utility"}
        Me.ToolStripMenuItem12 = New System.Windows.Forms.ToolStripSeparator() With {.Name = "ToolStripMenuItem12"}
        Me.LicenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "LicenToolStripMenuItem", .Text = "License"}
        Me.AboutUsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem() With {.Name = "AboutUsToolStripMenuItem", .Text = "About Us"}
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.StatusLblUser = New System.Windows.Forms.ToolStripStatusLabel() With {.Name = "StatusLblUser"}
        Me.StatusLblDate = New System.Windows.Forms.ToolStripStatusLabel() With {.Name = "StatusLblDate"}
        Me.StatusLblCmp = New System.Windows.Forms.ToolStripStatusLabel() With {.Name = "StatusLblCmp"}
        Me.MenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuMaster, Me.MnuTransaction, Me.MnuReports, Me.MnuDailyReport, Me.MnuAcReports, Me.MnuAdmin, Me.MnuUtility, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.TabIndex = 0
        '
        'MnuMaster
        '
        Me.MnuMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuItemMaster, Me.ItemMasterForPestisizeToolStripMenuItem, Me.MnuAcMaster, Me.MnuGenMaster, Me.MnuGroupMaster, Me.MnuAssetMaster, Me.MnuBOM})
        '
        'MnuAcMaster
        '
        Me.MnuAcMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuGenralAc, Me.MnuCustAc, Me.MnuSupAc, Me.MnuExpAc, Me.MnuBankAc, Me.BankLoanAccountToolStripMenuItem, Me.MnuUnSecuredLoanAc, Me.MnuEmpAc})
        '
        'MnuGenMaster
        '
        Me.MnuGenMaster.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuAreaMast, Me.MnuBrandNameMast, Me.MnuCmpMast, Me.MnuGodownMast, Me.MnuItemTypeMast, Me.MnuUnitMast, Me.MnuAssetTypeMast, Me.CustomerTypeMasterToolStripMenuItem})
        '
        'MnuTransaction
        '
        Me.MnuTransaction.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPO, Me.MnuPurcDC, Me.MnuCreditPurc, Me.MnuCashPurc, Me.MnuPurcReturn, Me.ToolStripMenuItem2, Me.MnuProduction, Me.ToolStripMenuItem3, Me.MnuQuotation, Me.MnuSaleOrder, Me.MnuSaleDC, Me.MnuCashSale, Me.MnuCreditSale, Me.SalesWholesaleToolStripMenuItem, Me.SalePestisizeToolStripMenuItem, Me.MnuSaleReturn, Me.ToolStripMenuItem4, Me.MnuPaymentVoucher, Me.MnuReceiptVoucher, Me.MnuJournalEntry, Me.MnuContraEntry, Me.DebitNoteToolStripMenuItem, Me.CreditNoteToolStripMenuItem, Me.BankEntryToolStripMenuItem, Me.ToolStripMenuItem8, Me.MnuPettyCash, Me.MnuStockTransfer, Me.ToolStripMenuItem11, Me.MnuUnitConvert})
        '
        'MnuReports
        '
        Me.MnuReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuRptLedger, Me.LedgerReportInterestToolStripMenuItem, Me.MnuBankRecoStatement, Me.MnuRptDue, Me.MnuRptAcList, Me.MnuRptStock, Me.MnuExpiryRpt, Me.MnuRptStockDetail, Me.MnuReOrderLevelStock, Me.MnuRptProfit, Me.MnuRptTR, Me.MnuRptItemSale, Me.MnuRPTVATTotal, Me.MnuRptSalePurcChart, Me.MnuRptDayEnd, Me.MnuRptPriceList, Me.MnuProductionRpt, Me.ToolStripMenuItem9, Me.MnuRptPettyCash, Me.ToolStripMenuItem10, Me.MnuRptBarcode, Me.MnuMonthlySP, Me.MnuStockReg})
        '
        'MnuRptDue
        '
        Me.MnuRptDue.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DaywiseDueReportToolStripMenuItem, Me.AmountwiseDueReportToolStripMenuItem, Me.MnuOutstanding})
        '
        'MnuRptStock
        '
        Me.MnuRptStock.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpeningStockReportToolStripMenuItem, Me.ClosingStockReportToolStripMenuItem})
        '
        'MnuRptTR
        '
        Me.MnuRptTR.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPORpt, Me.MnuPurcDCRpt, Me.MnuCreditPurcRpt, Me.MnuCashPurcRpt, Me.MnuPurcReturnRpt, Me.ToolStripMenuItem5, Me.MnuQuotationRpt, Me.MnuSaleOrderRpt, Me.MnuSaleDCRpt, Me.MnuCashSaleRpt, Me.MnuCreditSaleRpt, Me.MnuSaleReturnRpt, Me.WholeSaleToolStripMenuItem, Me.PesticideSaleToolStripMenuItem})
        '
        'MnuDailyReport
        '
        Me.MnuDailyReport.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuDayBook, Me.MnuCashBook, Me.MnuBankBook})
        '
        'MnuAcReports
        '
        Me.MnuAcReports.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuTrialBalance, Me.MnuTradingAc, Me.MnuPL, Me.MnuBS, Me.MnuIncomeExpChart})
        '
        'MnuPL
        '
        Me.MnuPL.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuRptPL, Me.MnuRptPlWithTr})
        '
        'MnuAdmin
        '
        Me.MnuAdmin.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuModuleSelection, Me.MnuFieldSetting, Me.MnuPrintSetting, Me.MnuAcRptSetting, Me.MnuAcForTaxSetting, Me.MnuTerms, Me.MnuCompanyInfo, Me.MnuSMSApiSetting, Me.SMSWhatsAppSettingToolStripMenuItem, Me.MnuUserMaster, Me.MnuYearEnd, Me.MnuFixTaxesSetting, Me.MnuUserLog, Me.MnuSystemAc})
        '
        'MnuFieldSetting
        '
        Me.MnuFieldSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuItemMastSetting, Me.MnuStockFieldSetting, Me.MnuAcMastSetting, Me.ToolStripMenuItem1, Me.MnuItemSettingforSP, Me.ItemMasterSettingToolStripMenuItem, Me.ItemsSettingInSalePurchaseToolStripMenuItem})
        '
        'MnuAcMastSetting
        '
        Me.MnuAcMastSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GenralAccountToolStripMenuItem, Me.CustomerToolStripMenuItem, Me.SupplierToolStripMenuItem, Me.ExpenseToolStripMenuItem, Me.BankAccountToolStripMenuItem, Me.BankLoanAccountToolStripMenuItem1, Me.UnsecuredLoanToolStripMenuItem, Me.EmployeeAccountToolStripMenuItem})
        '
        'MnuPrintSetting
        '
        Me.MnuPrintSetting.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FullPageSettingToolStripMenuItem, Me.HalfPageSettingToolStripMenuItem})
        '
        'FullPageSettingToolStripMenuItem
        '
        Me.FullPageSettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuPrintSetPO, Me.MnuPrintSetPDC, Me.MnuPrintSetCrPurc, Me.MnuPrintSetCshPurc, Me.MnuPrintSetPurcRtn, Me.ToolStripMenuItem6, Me.MnuPrintSetSO, Me.MnuPrintSetSDc, Me.MnuPrintSetQt, Me.MnuPrintSetCshSale, Me.MnuPrintSetCrSale, Me.MnuPrintSetSaleRtn, Me.WholesaleToolStripMenuItem1, Me.PesticideSaleToolStripMenuItem1})
        '
        'HalfPageSettingToolStripMenuItem
        '
        Me.HalfPageSettingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuHPrintSetPO, Me.MnuHPrintSetPDC, Me.MnuHPrintSetCrPurc, Me.MnuHPrintSetCshPurc, Me.MnuHPrintSetPurcRtn, Me.ToolStripMenuItem7, Me.MnuHPrintSetSO, Me.MnuHPrintSetSDC, Me.MnuHPrintSetQT, Me.MnuHPrintSetCshSale, Me.MnuHPrintSetCrsale, Me.MnuHPrintSetSaleRtn})
        '
        'MnuUtility
        '
        Me.MnuUtility.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MnuReminder, Me.MnuEWM, Me.MnuBackup, Me.ExportToTallyToolStripMenuItem})
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.HowToUseToolStripMenuItem, Me.ToolStripMenuItem12, Me.LicenToolStripMenuItem, Me.AboutUsToolStripMenuItem})
        '
        'HowToUseToolStripMenuItem
        '
        Me.HowToUseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AdminToolStripMenuItem, Me.PurchaseToolStripMenuItem, Me.SaleToolStripMenuItem, Me.AcTransactionToolStripMenuItem, Me.OtherTransactionToolStripMenuItem, Me.MasterToolStripMenuItem, Me.UtilityToolStripMenuItem})
        '
        'AdminToolStripMenuItem
        '
        Me.AdminToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AccountMasterSettingToolStripMenuItem, Me.CompanyInfoToolStripMenuItem, Me.DefaultAccountSettingToolStripMenuItem, Me.FiledsSettingToolStripMenuItem, Me.ItemsSettingInSaleurchaseToolStripMenuItem, Me.ModuleSelectionToolStripMenuItem, Me.PrintSettingToolStripMenuItem, Me.SMSAPISettingToolStripMenuItem, Me.TermsConditionsToolStripMenuItem, Me.UserSettingToolStripMenuItem})
        '
        'PurchaseToolStripMenuItem
        '
        Me.PurchaseToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CashPurchaseToolStripMenuItem, Me.CreditPurchaseToolStripMenuItem, Me.PurchaseReturnToolStripMenuItem, Me.PurchaseDCToolStripMenuItem, Me.PurchaseORderToolStripMenuItem})
        '
        'SaleToolStripMenuItem
        '
        Me.SaleToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CashSaleToolStripMenuItem, Me.CreditSaleToolStripMenuItem, Me.SaleDCToolStripMenuItem, Me.SaleOrderToolStripMenuItem, Me.SaleReturnToolStripMenuItem})
        '
        'AcTransactionToolStripMenuItem
        '
        Me.AcTransactionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PaymentToolStripMenuItem, Me.ReceiptToolStripMenuItem, Me.JournalToolStripMenuItem, Me.PettyCashToolStripMenuItem})
        '
        'OtherTransactionToolStripMenuItem
        '
        Me.OtherTransactionToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StockTransferToolStripMenuItem1, Me.UnitConversionToolStripMenuItem, Me.BarcodeToolStripMenuItem, Me.ProductionToolStripMenuItem})

        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.StatusLblUser, Me.StatusLblDate, Me.StatusLblCmp})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 578)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(1024, 22)
        Me.StatusStrip1.TabIndex = 1
        '
        'FrmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1024, 600)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.MenuStrip1)
        Me.IsMdiContainer = True
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "FrmMain"
        Me.Text = "GalnoTix"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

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
