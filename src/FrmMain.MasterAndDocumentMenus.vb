' Routes the main window's menu commands to the entry, master, report and settings forms, choosing
' the variant of a shared form by writing a mode string into GlobalData (AcMastType,
' TransactionType, GenMaster or LedgerType) before the form opens. Every form is reached through
' its Visual Basic default instance. Handlers that open an MDI child first close any instance
' already docked here, then set the mode, assign this window as parent and show it. Dialog forms
' are opened with ShowDialog instead and hold the menu until they are dismissed. The same
' TransactionType strings are shared by the entry, report and print-setting handlers, so one
' document type has one spelling across them.
Partial Public Class FrmMain

    ''' <summary>
    ''' Opens the account master as an MDI child for unsecured loans. Reading IsMdiChild on the
    ''' default instance creates the form if none exists. If it is already docked here, Close
    ''' disposes it, so the Show below works on a new default instance that appears after AcMastType
    ''' has been changed.
    ''' </summary>
    Private Sub MnuUnSecuredLoanAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUnSecuredLoanAc.Click
        If FrmAcMaster.IsMdiChild = True Then
            FrmAcMaster.Close()
        End If
        ' The mode is written before Show so that the value is already in GlobalData when the
        ' window opens.
        GlobalData.AcMastType = "Unsecured Loan"
        ' MdiParent must be assigned before Show so the form opens inside this window rather than
        ' as a separate top-level window.
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    ''' <summary>
    ''' Same close, set, show sequence with "Employee" as the account type. For example, with the
    ''' unsecured loan master open, a click here closes that window and opens the account master
    ''' again for employees, so there is only ever one account master window, because there is one
    ''' default instance.
    ''' </summary>
    Private Sub MnuEmpAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuEmpAc.Click
        If FrmAcMaster.IsMdiChild = True Then
            FrmAcMaster.Close()
        End If
        GlobalData.AcMastType = "Employee"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    ''' <summary>
    ''' Opens the shared transaction entry form for purchase orders. The purchase and sale entry
    ''' handlers that follow differ only in the TransactionType string, so a new document type needs
    ''' a new handler in this pattern with its own string.
    ''' </summary>
    Private Sub PurchaseOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPO.Click
        ' Closing here replaces any transaction window of another type. If a sale order window is
        ' open and this item is chosen, the sale order window is closed before the purchase order
        ' mode is set.
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Purchase Order"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Purchase delivery challans use the full string "Purchase Delivery Challan", which the report
    ''' and print handlers below also use.
    ''' </summary>
    Private Sub MnuPurcDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPurcDC.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Purchase Delivery Challan"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Credit purchases use the same single transaction window as every other document type.
    ''' </summary>
    Private Sub MnuCrditPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCreditPurc.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Credit Purchase"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Cash purchase entry. Only the TransactionType value differs from the credit purchase handler
    ''' above.
    ''' </summary>
    Private Sub MnuCashPurchase_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCashPurc.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Cash Purchase"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Opens item master field settings as a modal dialog instead of a child window. The IsMdiChild
    ''' check comes first because ShowDialog throws on a form that is an MDI child, so an instance
    ''' docked here has to be closed before the modal call.
    ''' </summary>
    Private Sub MnuItemMastSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemMastSetting.Click
        If FrmFieldsSeting.IsMdiChild = True Then
            FrmFieldsSeting.Close()
        End If
        ' The settings dialog shares TransactionType with the transaction form. A settings value
        ' such as this one overwrites whatever document type was last chosen.
        GlobalData.TransactionType = "Item Master Setting"
        ' ShowDialog blocks until the dialog is dismissed, so no other menu command runs in the
        ' meantime.
        FrmFieldsSeting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Quotations are entered in the same transaction form, and the purchase and sale items share
    ''' its one window.
    ''' </summary>
    Private Sub MnuQuotation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuQuotation.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Quotation"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Sale order entry. Choosing it while a quotation window is open closes that window first.
    ''' </summary>
    Private Sub SaleOrderToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaleOrder.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Sale Order"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Sale delivery challan entry uses "Sale Delivery Challan", which mirrors the purchase challan
    ''' string.
    ''' </summary>
    Private Sub MnuSaleDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaleDC.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Sale Delivery Challan"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Cash sale entry, with the same close, set and show order as the other document handlers.
    ''' </summary>
    Private Sub MnuCashSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCashSale.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Cash Sale"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Credit sale entry. The value must match the one in the credit sale report and print handlers
    ''' for the same document.
    ''' </summary>
    Private Sub MnuCreditSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCreditSale.Click
        If FrmTransaction.IsMdiChild = True Then
            FrmTransaction.Close()
        End If
        GlobalData.TransactionType = "Credit Sale"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Opens the general master dialog for areas. Here GenMaster is set before the close check,
    ''' while the other general master handlers set it after. Either order works because both come
    ''' before ShowDialog.
    ''' </summary>
    Private Sub MnuAreaMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuAreaMast.Click
        GlobalData.GenMaster = "Area"
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        ' A form shown with ShowDialog is hidden rather than disposed when it closes, so later
        ' calls can reuse the same default instance. The new GenMaster value is set before each
        ' showing.
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' Brand names use the same general master dialog with a different GenMaster value.
    ''' </summary>
    Private Sub MnuBrandNameMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBrandNameMast.Click
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        GlobalData.GenMaster = "Brand Name"
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' The company name master follows the same sequence with "Company Name".
    ''' </summary>
    Private Sub MnuCmpMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCmpMast.Click
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        GlobalData.GenMaster = "Company Name"
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' Godown master, using the shared general master dialog again.
    ''' </summary>
    Private Sub MnuGodownMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuGodownMast.Click
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        GlobalData.GenMaster = "Godown"
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' The item type master sets "Item Type" before the modal call.
    ''' </summary>
    Private Sub MnuItemTypeMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemTypeMast.Click
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        GlobalData.GenMaster = "Item Type"
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' Unit master. This is the last of the GenMaster handlers.
    ''' </summary>
    Private Sub MnuUnitMast_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUnitMast.Click
        If FrmGenMast.IsMdiChild = True Then
            FrmGenMast.Close()
        End If
        GlobalData.GenMaster = "Unit"
        FrmGenMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' Payment and receipt vouchers share FrmLedgerEntry and differ only in LedgerType. For
    ''' example, with a receipt window open, a click here closes it, sets LedgerType to "PAYMENT"
    ''' and shows a new instance inside this window.
    ''' </summary>
    Private Sub MnuPaymentVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPaymentVoucher.Click
        If FrmLedgerEntry.IsMdiChild = True Then
            FrmLedgerEntry.Close()
        End If
        ' LedgerType values are upper case, unlike the mixed-case TransactionType strings, so any
        ' comparison against them has to use this exact spelling.
        GlobalData.LedgerType = "PAYMENT"
        FrmLedgerEntry.MdiParent = Me
        FrmLedgerEntry.Show()
    End Sub

    ''' <summary>
    ''' Receipt voucher entry, the counterpart of the payment handler with "RECEIPT".
    ''' </summary>
    Private Sub MnuReceiptVoucher_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuReceiptVoucher.Click
        If FrmLedgerEntry.IsMdiChild = True Then
            FrmLedgerEntry.Close()
        End If
        GlobalData.LedgerType = "RECEIPT"
        FrmLedgerEntry.MdiParent = Me
        FrmLedgerEntry.Show()
    End Sub

    ''' <summary>
    ''' Journal entries open a different form, FrmLedger, but still set LedgerType. Because the
    ''' close check here is only on FrmLedger, an open payment or receipt window stays open next to
    ''' it.
    ''' </summary>
    Private Sub MnuJournalEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuJournalEntry.Click
        If FrmLedger.IsMdiChild = True Then
            FrmLedger.Close()
        End If
        GlobalData.LedgerType = "JOURNAL"
        FrmLedger.MdiParent = Me
        FrmLedger.Show()
    End Sub

    ''' <summary>
    ''' Report handlers from here on set no mode. Each report has its own default instance, so
    ''' closing and showing again only replaces that report's own window.
    ''' </summary>
    Private Sub LedgerReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptLedger.Click
        If FrmRptLedger.IsMdiChild = True Then
            FrmRptLedger.Close()
        End If
        FrmRptLedger.MdiParent = Me
        FrmRptLedger.Show()
    End Sub

    ''' <summary>
    ''' The day-wise due report uses the same close-and-reshow sequence with FrmRptDue.
    ''' </summary>
    Private Sub DaywiseDueReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DaywiseDueReportToolStripMenuItem.Click
        If FrmRptDue.IsMdiChild = True Then
            FrmRptDue.Close()
        End If
        FrmRptDue.MdiParent = Me
        FrmRptDue.Show()
    End Sub

    ''' <summary>
    ''' The amount-wise due report is a separate form from the day-wise one, so both can be docked
    ''' at once.
    ''' </summary>
    Private Sub AmountwiseDueReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AmountwiseDueReportToolStripMenuItem.Click
        If FrmRptDueAmt.IsMdiChild = True Then
            FrmRptDueAmt.Close()
        End If
        FrmRptDueAmt.MdiParent = Me
        FrmRptDueAmt.Show()
    End Sub

    ''' <summary>
    ''' Account list report.
    ''' </summary>
    Private Sub AccountListToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptAcList.Click
        If FrmRptAc.IsMdiChild = True Then
            FrmRptAc.Close()
        End If
        FrmRptAc.MdiParent = Me
        FrmRptAc.Show()
    End Sub

    ''' <summary>
    ''' Stock detail report.
    ''' </summary>
    Private Sub StockDetailReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptStockDetail.Click
        If FrmRptStkDetail.IsMdiChild = True Then
            FrmRptStkDetail.Close()
        End If
        FrmRptStkDetail.MdiParent = Me
        FrmRptStkDetail.Show()
    End Sub

    ''' <summary>
    ''' Stock transfer is an entry form but takes no mode. It opens as an MDI child like the
    ''' reports.
    ''' </summary>
    Private Sub StockTransferToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuStockTransfer.Click
        If FrmStockTransfer.IsMdiChild = True Then
            FrmStockTransfer.Close()
        End If
        FrmStockTransfer.MdiParent = Me
        FrmStockTransfer.Show()
    End Sub

    ''' <summary>
    ''' Profit report.
    ''' </summary>
    Private Sub ProfitReportToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptProfit.Click
        If FrmRptProfit.IsMdiChild = True Then
            FrmRptProfit.Close()
        End If
        FrmRptProfit.MdiParent = Me
        FrmRptProfit.Show()
    End Sub

    ''' <summary>
    ''' A second route to the account master, in bank loan mode. It closes any account master window
    ''' docked here, whatever type it shows.
    ''' </summary>
    Private Sub BankLoanAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankLoanAccountToolStripMenuItem.Click
        If FrmAcMaster.IsMdiChild = True Then
            FrmAcMaster.Close()
        End If
        GlobalData.AcMastType = "Bank Loan"
        FrmAcMaster.MdiParent = Me
        FrmAcMaster.Show()
    End Sub

    ''' <summary>
    ''' Trial balance report.
    ''' </summary>
    Private Sub MnuTrialBalance_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTrialBalance.Click
        If FrmRptAcTrialBalance.IsMdiChild = True Then
            FrmRptAcTrialBalance.Close()
        End If
        FrmRptAcTrialBalance.MdiParent = Me
        FrmRptAcTrialBalance.Show()
    End Sub

    ''' <summary>
    ''' Trading account report.
    ''' </summary>
    Private Sub MnuTradingAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuTradingAc.Click
        If FrmRptAcTrading.IsMdiChild = True Then
            FrmRptAcTrading.Close()
        End If
        FrmRptAcTrading.MdiParent = Me
        FrmRptAcTrading.Show()
    End Sub

    Private Sub BalanceSheetToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If FrmRptAcBS.IsMdiChild = True Then
            FrmRptAcBS.Close()
        End If
        FrmRptAcBS.MdiParent = Me
        FrmRptAcBS.Show()
    End Sub

    ''' <summary>
    ''' Report counterparts of the entry handlers. FrmRptTransaction receives the same
    ''' TransactionType strings as the entry form, so a document type is named the same way in entry
    ''' and reporting.
    ''' </summary>
    Private Sub PurchaseOrderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPORpt.Click
        ' Because FrmRptTransaction has a single default instance, only one transaction report can
        ' be docked at a time. Choosing another type closes the current one.
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Purchase Order"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Purchase delivery challan report.
    ''' </summary>
    Private Sub PurchaseDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPurcDCRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Purchase Delivery Challan"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Credit purchase report.
    ''' </summary>
    Private Sub CreditPurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCreditPurcRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Credit Purchase"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Cash purchase report.
    ''' </summary>
    Private Sub CashPurchaseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCashPurcRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Cash Purchase"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Quotation report.
    ''' </summary>
    Private Sub QuotationToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuQuotationRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Quotation"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Sale order report.
    ''' </summary>
    Private Sub SaleOrderToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaleOrderRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Sale Order"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Sale delivery challan report.
    ''' </summary>
    Private Sub SaleDCToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuSaleDCRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Sale Delivery Challan"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Cash sale report.
    ''' </summary>
    Private Sub CashSaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCashSaleRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Cash Sale"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    ''' <summary>
    ''' Credit sale report. This is the last of the transaction report handlers.
    ''' </summary>
    Private Sub CreditSaleToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCreditSaleRpt.Click
        If FrmRptTransaction.IsMdiChild = True Then
            FrmRptTransaction.Close()
        End If
        GlobalData.TransactionType = "Credit Sale"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()

    End Sub

    ''' <summary>
    ''' The VAT total report opens with no mode set.
    ''' </summary>
    Private Sub MnuVATTotal_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRPTVATTotal.Click
        If FrmRptVAT.IsMdiChild = True Then
            FrmRptVAT.Close()
        End If
        FrmRptVAT.MdiParent = Me
        FrmRptVAT.Show()
    End Sub

    ''' <summary>
    ''' Stock field settings reuse FrmFieldsSeting modally with "Stock Setting" as the
    ''' TransactionType value, after closing any docked instance so that ShowDialog can run.
    ''' </summary>
    Private Sub MnuStockFieldSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuStockFieldSetting.Click
        If FrmFieldsSeting.IsMdiChild = True Then
            FrmFieldsSeting.Close()
        End If
        GlobalData.TransactionType = "Stock Setting"
        FrmFieldsSeting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Field settings for general accounts set two globals. AcMastType names the account type and
    ''' TransactionType marks the request as account master settings. Both are set before the
    ''' blocking ShowDialog.
    ''' </summary>
    Private Sub GenralAccountToolStripMenuItem_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles GenralAccountToolStripMenuItem.Click
        If FrmFieldsSeting.IsMdiChild = True Then
            FrmFieldsSeting.Close()
        End If
        GlobalData.AcMastType = "GENRAL"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
    End Sub

    Private Sub CustomerToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CustomerToolStripMenuItem.Click
        ' Customer account settings. This handler skips the IsMdiChild check that the general
        ' account handler makes.
        GlobalData.AcMastType = "Customer"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
    End Sub


    ''' <summary>
    ''' Supplier account settings follow the two-global pattern and then clear AcMastType.
    ''' </summary>
    Private Sub SupplierToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SupplierToolStripMenuItem.Click
        GlobalData.AcMastType = "Supplier"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        ' ShowDialog returns only after the dialog closes, so AcMastType is cleared after the
        ' settings have been edited, not while the dialog is open.
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Expense account settings, with the same set, show and clear order as the supplier handler.
    ''' </summary>
    Private Sub ExpenseToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ExpenseToolStripMenuItem.Click
        GlobalData.AcMastType = "Expense"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Bank account settings.
    ''' </summary>
    Private Sub BankAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankAccountToolStripMenuItem.Click
        GlobalData.AcMastType = "Bank"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Bank loan account settings. It uses the same "Bank Loan" string as the bank loan account
    ''' master handler.
    ''' </summary>
    Private Sub BankLoanAccountToolStripMenuItem1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BankLoanAccountToolStripMenuItem1.Click
        GlobalData.AcMastType = "Bank Loan"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Unsecured loan account settings. Its AcMastType value matches the one written by the
    ''' unsecured loan master handler.
    ''' </summary>
    Private Sub UnsecuredLoanToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles UnsecuredLoanToolStripMenuItem.Click
        GlobalData.AcMastType = "Unsecured Loan"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Employee account settings. Like the others in this group, AcMastType is reset to an empty
    ''' string once the dialog is dismissed.
    ''' </summary>
    Private Sub EmployeeAccountToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EmployeeAccountToolStripMenuItem.Click
        GlobalData.AcMastType = "Employee"
        GlobalData.TransactionType = "Account Master"
        FrmFieldsSeting.ShowDialog()
        GlobalData.AcMastType = ""
    End Sub

    ''' <summary>
    ''' Opens another settings dialog modally without writing any GlobalData mode first.
    ''' </summary>
    Private Sub MnuItemSettingforSP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuItemSettingforSP.Click
        FrmSettingItem.ShowDialog()
    End Sub

    ''' <summary>
    ''' Profit and loss reports share FrmRptAcPL, and TransactionType is the only difference between
    ''' the plain form, "PL", and "PLWTR". Switching between them closes the open report and shows
    ''' it again with the new value.
    ''' </summary>
    Private Sub MnuRptPL_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptPL.Click
        If FrmRptAcPL.IsMdiChild = True Then
            FrmRptAcPL.Close()
        End If
        GlobalData.TransactionType = "PL"
        FrmRptAcPL.MdiParent = Me
        FrmRptAcPL.Show()
    End Sub

    ''' <summary>
    ''' The second variant of the profit and loss report, with the same close, set and show order.
    ''' </summary>
    Private Sub MnuRptPlWithTr_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuRptPlWithTr.Click
        If FrmRptAcPL.IsMdiChild = True Then
            FrmRptAcPL.Close()
        End If
        GlobalData.TransactionType = "PLWTR"
        FrmRptAcPL.MdiParent = Me
        FrmRptAcPL.Show()
    End Sub

    ''' <summary>
    ''' Balance sheet report.
    ''' </summary>
    Private Sub MnuBS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuBS.Click
        If FrmRptAcBS.IsMdiChild = True Then
            FrmRptAcBS.Close()
        End If
        FrmRptAcBS.MdiParent = Me
        FrmRptAcBS.Show()

    End Sub

    ''' <summary>
    ''' Print settings for each document type open FrmPrintDirect modally with TransactionType set
    ''' first. No IsMdiChild check is made because this form is only ever opened with ShowDialog
    ''' here.
    ''' </summary>
    Private Sub MnuPrintSetPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetPO.Click
        GlobalData.TransactionType = "Purchase Order"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for purchase delivery challans.
    ''' </summary>
    Private Sub MnuPrintSetPDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetPDC.Click
        GlobalData.TransactionType = "Purchase Delivery Challan"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for credit purchases.
    ''' </summary>
    Private Sub MnuPrintSetCrPurc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetCrPurc.Click
        GlobalData.TransactionType = "Credit Purchase"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for cash purchases.
    ''' </summary>
    Private Sub MnuPrintSetCshPurc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetCshPurc.Click
        GlobalData.TransactionType = "Cash Purchase"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' "Purchase Return" appears only in the print-setting handlers. No entry or report handler in
    ''' this class sets it.
    ''' </summary>
    Private Sub MnuPrintSetPurcRtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetPurcRtn.Click
        GlobalData.TransactionType = "Purchase Return"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for sale orders.
    ''' </summary>
    Private Sub MnuPrintSetSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetSO.Click
        GlobalData.TransactionType = "Sale Order"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for sale delivery challans.
    ''' </summary>
    Private Sub MnuPrintSetSDc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetSDc.Click
        GlobalData.TransactionType = "Sale Delivery Challan"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for quotations.
    ''' </summary>
    Private Sub MnuPrintSetQt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetQt.Click
        GlobalData.TransactionType = "Quotation"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for cash sales.
    ''' </summary>
    Private Sub MnuPrintSetCshSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetCshSale.Click
        GlobalData.TransactionType = "Cash Sale"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' Print settings for credit sales.
    ''' </summary>
    Private Sub MnuPrintSetCrSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetCrSale.Click
        GlobalData.TransactionType = "Credit Sale"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' "Sale Return", like "Purchase Return", is set only by the two groups of print-setting
    ''' handlers.
    ''' </summary>
    Private Sub MnuPrintSetSaleRtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuPrintSetSaleRtn.Click
        GlobalData.TransactionType = "Sale Return"
        FrmPrintDirect.ShowDialog()
    End Sub

    ''' <summary>
    ''' A second print-settings dialog, FrmPrintHalfSetting, takes the same TransactionType strings
    ''' as FrmPrintDirect, and its handlers list the document types in the same order.
    ''' </summary>
    Private Sub MnuHPrintSetPO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetPO.Click
        GlobalData.TransactionType = "Purchase Order"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Purchase delivery challan, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetPDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetPDC.Click
        GlobalData.TransactionType = "Purchase Delivery Challan"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Credit purchase, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetCrPurc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetCrPurc.Click
        GlobalData.TransactionType = "Credit Purchase"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cash purchase, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetCshPurc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetCshPurc.Click
        GlobalData.TransactionType = "Cash Purchase"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Purchase return, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetPurcRtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetPurcRtn.Click
        GlobalData.TransactionType = "Purchase Return"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sale order, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetSO_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetSO.Click
        GlobalData.TransactionType = "Sale Order"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sale delivery challan, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetSDC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetSDC.Click
        GlobalData.TransactionType = "Sale Delivery Challan"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Quotation, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetQT_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetQT.Click
        GlobalData.TransactionType = "Quotation"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Cash sale, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetCshSale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetCshSale.Click
        GlobalData.TransactionType = "Cash Sale"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Credit sale, for the second print-settings dialog.
    ''' </summary>
    Private Sub MnuHPrintSetCrsale_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetCrsale.Click
        GlobalData.TransactionType = "Credit Sale"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Sale return, the last of the second print-settings handlers.
    ''' </summary>
    Private Sub MnuHPrintSetSaleRtn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuHPrintSetSaleRtn.Click
        GlobalData.TransactionType = "Sale Return"
        FrmPrintHalfSetting.ShowDialog()
    End Sub

    ''' <summary>
    ''' Company information opens as an MDI child with no mode, using the same close-and-reshow
    ''' sequence as the report forms.
    ''' </summary>
    Private Sub MnuCompanyInfo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuCompanyInfo.Click
        If FrmCompanyInfo.IsMdiChild = True Then
            FrmCompanyInfo.Close()
        End If
        FrmCompanyInfo.MdiParent = Me
        FrmCompanyInfo.Show()
    End Sub

End Class
