' Opens the main window's child windows, modal dialogs and help documents from its menu items.
' Most handlers follow one sequence: close the form's default instance if it is already an MDI
' child, store any mode value in a shared variable, then parent the form to this window and show
' it. Several forms serve more than one menu item: the transaction entry and report forms, the
' ledger entry form, the ledger report and the general master. For these, the handlers differ only
' in the value stored in TransactionType, LedgerType, GenMaster or the ledger-report variables
' before the form is shown. Modal tools use ShowDialog instead. Help items all go through
' OpenHelp, which opens a document under the Help folder beside the executable.
Imports System.Data.OleDb
Imports System.Drawing.Drawing2D
Partial Public Class FrmMain
    Inherits Form

    ''' <summary>
    ''' Closing an open instance disposes it, so the next reference to the default instance builds a
    ''' new form. The report setting window is therefore rebuilt rather than only brought forward.
    ''' Setting MdiParent keeps it inside this window. This close, parent and show sequence repeats
    ''' in most of the handlers below.
    ''' </summary>
    Private Sub MnuAcRptSetting_Click(sender As Object, e As EventArgs) Handles MnuAcRptSetting.Click
        If FrmRptAcSetting.IsMdiChild Then FrmRptAcSetting.Close()
        FrmRptAcSetting.MdiParent = Me
        FrmRptAcSetting.Show()
    End Sub

    Private Sub MnuSMSApiSetting_Click(sender As Object, e As EventArgs) Handles MnuSMSApiSetting.Click
        If FrmSMSSetting.IsMdiChild Then FrmSMSSetting.Close()
        FrmSMSSetting.MdiParent = Me
        FrmSMSSetting.Show()
    End Sub

    Private Sub MnuSalePurcChart_Click(sender As Object, e As EventArgs) Handles MnuRptSalePurcChart.Click
        If FrmRptSalePurcChart.IsMdiChild Then FrmRptSalePurcChart.Close()
        FrmRptSalePurcChart.MdiParent = Me
        FrmRptSalePurcChart.Show()
    End Sub

    Private Sub MnuUserMaster_Click(sender As Object, e As EventArgs) Handles MnuUserMaster.Click
        If FrmUserMaster.IsMdiChild Then FrmUserMaster.Close()
        FrmUserMaster.MdiParent = Me
        FrmUserMaster.Show()
    End Sub

    Private Sub MnuReminder_Click(sender As Object, e As EventArgs) Handles MnuReminder.Click
        If FrmReminder.IsMdiChild Then FrmReminder.Close()
        FrmReminder.MdiParent = Me
        FrmReminder.Show()
    End Sub

    ''' <summary>
    ''' Modal dialog with no MdiParent, since a form shown with ShowDialog has to stay top-level.
    ''' The menu cannot be used until the day-end dialog closes.
    ''' </summary>
    Private Sub DayEndPostingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuRptDayEnd.Click
        FrmDayEnd.ShowDialog()
    End Sub

    Private Sub GroupMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuGroupMaster.Click
        If FrmGroupMaster.IsMdiChild Then FrmGroupMaster.Close()
        FrmGroupMaster.MdiParent = Me
        FrmGroupMaster.Show()
    End Sub

    Private Sub MnuPriceList_Click(sender As Object, e As EventArgs) Handles MnuRptPriceList.Click
        If FrmRptPriceList.IsMdiChild Then FrmRptPriceList.Close()
        FrmRptPriceList.MdiParent = Me
        FrmRptPriceList.Show()
    End Sub

    ''' <summary>
    ''' FrmTransaction serves purchase returns, sale returns and wholesale, and the handlers differ
    ''' only in TransactionType. The old instance is closed before the value changes, so the new
    ''' instance is created by the next reference only after the new mode is stored.
    ''' </summary>
    Private Sub MnuPurcReturn_Click(sender As Object, e As EventArgs) Handles MnuPurcReturn.Click
        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
        TransactionType = "Purchase Return"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Same form as purchase return. Opening it while a purchase return window is open closes that
    ''' window, because there is a single default instance.
    ''' </summary>
    Private Sub MnuSaleReturn_Click(sender As Object, e As EventArgs) Handles MnuSaleReturn.Click
        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
        TransactionType = "Sale Return"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    ''' <summary>
    ''' Report counterpart of the return entries. FrmRptTransaction also serves the wholesale and
    ''' pesticide sale report items further down, each chosen by TransactionType.
    ''' </summary>
    Private Sub RptTrPurcReturn_Click(sender As Object, e As EventArgs) Handles MnuPurcReturnRpt.Click
        If FrmRptTransaction.IsMdiChild Then FrmRptTransaction.Close()
        TransactionType = "Purchase Return"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    Private Sub RptTrSaleReturn_Click(sender As Object, e As EventArgs) Handles MnuSaleReturnRpt.Click
        If FrmRptTransaction.IsMdiChild Then FrmRptTransaction.Close()
        TransactionType = "Sale Return"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    Private Sub MnuAssetMaster_Click(sender As Object, e As EventArgs) Handles MnuAssetMaster.Click
        If FrmAssetMast.IsMdiChild Then FrmAssetMast.Close()
        FrmAssetMast.MdiParent = Me
        FrmAssetMast.Show()
    End Sub

    Private Sub MnuAssetTypeMast_Click(sender As Object, e As EventArgs) Handles MnuAssetTypeMast.Click
        ' GenMaster picks which general master the dialog handles: "Asset Type" here and
        ' "CustomerType" in the customer type item below.
        GenMaster = "Asset Type"
        FrmGenMast.ShowDialog()
    End Sub

    Private Sub MnuBOM_Click(sender As Object, e As EventArgs) Handles MnuBOM.Click
        If FrmBOM.IsMdiChild Then FrmBOM.Close()
        FrmBOM.MdiParent = Me
        FrmBOM.Show()
    End Sub

    Private Sub MnuProduction_Click(sender As Object, e As EventArgs) Handles MnuProduction.Click
        If FrmProduction.IsMdiChild Then FrmProduction.Close()
        FrmProduction.MdiParent = Me
        FrmProduction.Show()
    End Sub

    Private Sub MnuRptProd_Click(sender As Object, e As EventArgs) Handles MnuProductionRpt.Click
        If FrmRptProduction.IsMdiChild Then FrmRptProduction.Close()
        FrmRptProduction.MdiParent = Me
        FrmRptProduction.Show()
    End Sub

    ''' <summary>
    ''' Year end, backup and terms run as modal dialogs, like day end, so other windows cannot be
    ''' used until they close.
    ''' </summary>
    Private Sub MnuYearEnd_Click(sender As Object, e As EventArgs) Handles MnuYearEnd.Click
        FrmYearEnd.ShowDialog()
    End Sub

    Private Sub MnuBackup_Click(sender As Object, e As EventArgs) Handles MnuBackup.Click
        FrmBackUp.ShowDialog()
    End Sub

    Private Sub MnuEWM_Click(sender As Object, e As EventArgs) Handles MnuEWM.Click
        If FrmRptEWM.IsMdiChild Then FrmRptEWM.Close()
        FrmRptEWM.MdiParent = Me
        FrmRptEWM.Show()
    End Sub

    Private Sub MnuTerms_Click(sender As Object, e As EventArgs) Handles MnuTerms.Click
        FrmTermsMast.ShowDialog()
    End Sub

    ''' <summary>
    ''' Outstanding, re-order level, petty cash, tax, user log and chart windows all use the plain
    ''' close, parent and show sequence with no shared value set.
    ''' </summary>
    Private Sub MnuOutstanding_Click(sender As Object, e As EventArgs) Handles MnuOutstanding.Click
        If FrmRptOutstanding.IsMdiChild Then FrmRptOutstanding.Close()
        FrmRptOutstanding.MdiParent = Me
        FrmRptOutstanding.Show()
    End Sub

    Private Sub MnuReOrderLevelStock_Click(sender As Object, e As EventArgs) Handles MnuReOrderLevelStock.Click
        If FrmRptStkReOrderLevel.IsMdiChild Then FrmRptStkReOrderLevel.Close()
        FrmRptStkReOrderLevel.MdiParent = Me
        FrmRptStkReOrderLevel.Show()
    End Sub

    Private Sub MnuPettyCash_Click(sender As Object, e As EventArgs) Handles MnuPettyCash.Click
        If FrmPettyCash.IsMdiChild Then FrmPettyCash.Close()
        FrmPettyCash.MdiParent = Me
        FrmPettyCash.Show()
    End Sub

    Private Sub MnuPettyCashRpt_Click(sender As Object, e As EventArgs) Handles MnuRptPettyCash.Click
        If FrmRptPettyCash.IsMdiChild Then FrmRptPettyCash.Close()
        FrmRptPettyCash.MdiParent = Me
        FrmRptPettyCash.Show()
    End Sub

    Private Sub MnuFixTaxesSetting_Click(sender As Object, e As EventArgs) Handles MnuFixTaxesSetting.Click
        If FrmFixTaxes.IsMdiChild Then FrmFixTaxes.Close()
        FrmFixTaxes.MdiParent = Me
        FrmFixTaxes.Show()
    End Sub

    Private Sub MnuUserLog_Click(sender As Object, e As EventArgs) Handles MnuUserLog.Click
        If FrmUserLog.IsMdiChild Then FrmUserLog.Close()
        FrmUserLog.MdiParent = Me
        FrmUserLog.Show()
    End Sub

    Private Sub MnuIncomeExpChart_Click(sender As Object, e As EventArgs) Handles MnuIncomeExpChart.Click
        If FrmChartIncomeExp.IsMdiChild Then FrmChartIncomeExp.Close()
        FrmChartIncomeExp.MdiParent = Me
        FrmChartIncomeExp.Show()
    End Sub

    Private Sub MnuAcForTaxSetting_Click(sender As Object, e As EventArgs) Handles MnuAcForTaxSetting.Click
        If FrmAcForTaxSetting.IsMdiChild Then FrmAcForTaxSetting.Close()
        FrmAcForTaxSetting.MdiParent = Me
        FrmAcForTaxSetting.Show()
    End Sub
    Private Sub MnuModuleSelection_Click(sender As Object, e As EventArgs) Handles MnuModuleSelection.Click
        If FrmModuleSelection.IsMdiChild Then FrmModuleSelection.Close()
        FrmModuleSelection.MdiParent = Me
        FrmModuleSelection.Show()
    End Sub

    Private Sub LicenToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LicenToolStripMenuItem.Click
        If FrmSerialKey.IsMdiChild Then FrmSerialKey.Close()
        FrmSerialKey.MdiParent = Me
        FrmSerialKey.Show()
    End Sub

    Private Sub OpeningStockReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles OpeningStockReportToolStripMenuItem.Click
        If FrmRptOpStock.IsMdiChild Then FrmRptOpStock.Close()
        FrmRptOpStock.MdiParent = Me
        FrmRptOpStock.Show()
    End Sub

    Private Sub ClosingStockReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ClosingStockReportToolStripMenuItem.Click
        If FrmRptStock.IsMdiChild Then FrmRptStock.Close()
        FrmRptStock.MdiParent = Me
        FrmRptStock.Show()
    End Sub

    Private Sub MnuDayBook_Click(sender As Object, e As EventArgs) Handles MnuDayBook.Click
        If FrmRptDayBook.IsMdiChild Then FrmRptDayBook.Close()
        FrmRptDayBook.MdiParent = Me
        FrmRptDayBook.Show()
    End Sub

    Private Sub MnuCashBook_Click(sender As Object, e As EventArgs) Handles MnuCashBook.Click
        ' The ledger report is shared by the cash book and the bank book. The account is passed as
        ' text through ReturnValue, together with the daily flag and the book title, all set
        ' before Show. An open ledger report is closed first, as its closing clears IsDaily.
        If FrmRptLedger.IsMdiChild Then FrmRptLedger.Close()
        ReturnValue = CStr(CashAc)
        IsDaily = True
        CashBankBook = "CASH BOOK"
        FrmRptLedger.MdiParent = Me
        FrmRptLedger.Show()
    End Sub

    ''' <summary>
    ''' Mirrors the cash book handler, using the bank account and the "BANK BOOK" title. Both share
    ''' FrmRptLedger, so opening the bank book while the cash book is open closes the cash book
    ''' window.
    ''' </summary>
    Private Sub MnuBankBook_Click(sender As Object, e As EventArgs) Handles MnuBankBook.Click
        If FrmRptLedger.IsMdiChild Then FrmRptLedger.Close()
        ReturnValue = CStr(BankAc)
        IsDaily = True
        CashBankBook = "BANK BOOK"
        FrmRptLedger.MdiParent = Me
        FrmRptLedger.Show()
    End Sub
    ''' <summary>
    ''' Here there is no close step. If the system account window is already open, that instance is
    ''' reused with whatever it holds instead of being replaced. If it was closed earlier, its
    ''' disposed default instance is replaced by a new one. The barcode, unit conversion, Tally
    ''' export and later report handlers without a close check behave the same way.
    ''' </summary>
    Private Sub MnuSystemAc_Click(sender As Object, e As EventArgs) Handles MnuSystemAc.Click
        FrmSystemAc.MdiParent = Me
        FrmSystemAc.Show()
    End Sub
    ''' <summary>
    ''' Modal dialog with no MdiParent.
    ''' </summary>
    Private Sub AboutUsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AboutUsToolStripMenuItem.Click
        FrmAboutUs.ShowDialog()
    End Sub

    Private Sub BarcodePrintToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuRptBarcode.Click
        FrmBarcodePrint.MdiParent = Me
        FrmBarcodePrint.Show()
    End Sub

    Private Sub MnuUnitConvert_Click(sender As Object, e As EventArgs) Handles MnuUnitConvert.Click
        FrmUnitConvert.MdiParent = Me
        FrmUnitConvert.Show()
    End Sub

    Private Sub ExportToTallyToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ExportToTallyToolStripMenuItem.Click
        FrmExportTally.MdiParent = Me
        FrmExportTally.Show()
    End Sub

    ''' <summary>
    ''' Each help item passes a path relative to the Help folder, grouped by area into the Admin,
    ''' Purchase, Sale, AcTransaction and Other subfolders.
    ''' </summary>
    Private Sub AccountMasterSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles AccountMasterSettingToolStripMenuItem.Click
        OpenHelp("Admin\AcMasterSetting.pdf")
    End Sub

    Private Sub CompanyInfoToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CompanyInfoToolStripMenuItem.Click
        OpenHelp("Admin\CompanyInfo.pdf")
    End Sub

    Private Sub DefaultAccountSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DefaultAccountSettingToolStripMenuItem.Click
        OpenHelp("Admin\DefaultAccountSetting.pdf")
    End Sub

    Private Sub FiledsSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FiledsSettingToolStripMenuItem.Click
        OpenHelp("Admin\FieldsSetting.pdf")
    End Sub
    ''' <summary>
    ''' Pt is appended to the startup directory plus "\Help\". For example, "Admin\UserSetting.pdf"
    ''' becomes StartupPath\Help\Admin\UserSetting.pdf, and Process.Start is asked to open that
    ''' document. Any exception is caught and shown as a critical message box titled with this
    ''' window's caption, so a help failure does not escape the click handler. Examples are a
    ''' missing file or no program able to open it.
    ''' </summary>
    Private Sub OpenHelp(ByVal Pt As String)
        Try
            ' The path is built by plain concatenation with no existence check, so a missing file
            ' shows up only as the exception caught below.
            Process.Start(Application.StartupPath + "\Help\" + Pt)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub
    Private Sub ItemsSettingInSaleurchaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsSettingInSaleurchaseToolStripMenuItem.Click
        OpenHelp("Admin\ItemSettingForSalePurchase.pdf")
    End Sub

    Private Sub ModuleSelectionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ModuleSelectionToolStripMenuItem.Click
        OpenHelp("Admin\ModuleSelection.pdf")
    End Sub

    Private Sub PrintSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PrintSettingToolStripMenuItem.Click
        OpenHelp("Admin\PrintSetting.pdf")
    End Sub

    Private Sub SMSAPISettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSAPISettingToolStripMenuItem.Click
        OpenHelp("Admin\SMSAPISetting.pdf")
    End Sub

    Private Sub TermsConditionsToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles TermsConditionsToolStripMenuItem.Click
        OpenHelp("Admin\TermsAndConditionsSetting.pdf")
    End Sub

    Private Sub UserSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UserSettingToolStripMenuItem.Click
        OpenHelp("Admin\UserSetting.pdf")
    End Sub

    ''' <summary>
    ''' Purchase help documents sit under the Purchase subfolder. The file names are passed exactly
    ''' as they exist on disk.
    ''' </summary>
    Private Sub CashPurchaseToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CashPurchaseToolStripMenuItem.Click
        OpenHelp("Purchase\CashPurchase.pdf")
    End Sub

    Private Sub CreditPurchaseToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CreditPurchaseToolStripMenuItem.Click
        OpenHelp("Purchase\CreditPurchase.pdf")
    End Sub

    Private Sub PurchaseReturnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PurchaseReturnToolStripMenuItem.Click
        OpenHelp("Purchase\PurchaseReturn.pdf")
    End Sub

    Private Sub PurchaseDCToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PurchaseDCToolStripMenuItem.Click
        OpenHelp("Purchase\PurchaseDC.pdf")
    End Sub

    Private Sub PurchaseORderToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles PurchaseORderToolStripMenuItem.Click
        OpenHelp("Purchase\PurchaseOrder.pdf")
    End Sub

    ''' <summary>
    ''' Sale help documents sit under the Sale subfolder. The delivery challan item opens
    ''' "SaleDilevery.pdf", so the file name must match that spelling.
    ''' </summary>
    Private Sub CashSaleToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CashSaleToolStripMenuItem.Click
        OpenHelp("Sale\CashSale.pdf")
    End Sub

    Private Sub CreditSaleToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles CreditSaleToolStripMenuItem.Click
        OpenHelp("Sale\CreditSale.pdf")
    End Sub

    Private Sub SaleDCToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SaleDCToolStripMenuItem.Click
        OpenHelp("Sale\SaleDilevery.pdf")
    End Sub

    Private Sub SaleOrderToolStripMenuItem_Click_1(sender As Object, e As EventArgs) Handles SaleOrderToolStripMenuItem.Click
        OpenHelp("Sale\SaleOrder.pdf")
    End Sub

    Private Sub SaleReturnToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SaleReturnToolStripMenuItem.Click
        OpenHelp("Sale\SaleReturn.pdf")
    End Sub

    ''' <summary>
    ''' Account transaction help sits under AcTransaction. The receipt item opens "Reciept.pdf",
    ''' spelled exactly as the file on disk.
    ''' </summary>
    Private Sub PaymentToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PaymentToolStripMenuItem.Click
        OpenHelp("AcTransaction\Payment.pdf")
    End Sub

    Private Sub ReceiptToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ReceiptToolStripMenuItem.Click
        OpenHelp("AcTransaction\Reciept.pdf")
    End Sub

    Private Sub JournalToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles JournalToolStripMenuItem.Click
        OpenHelp("AcTransaction\Journal.pdf")
    End Sub

    Private Sub PettyCashToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PettyCashToolStripMenuItem.Click
        OpenHelp("AcTransaction\PettyCash.pdf")
    End Sub

    ''' <summary>
    ''' Stock transfer, unit conversion, barcode, production, master and utility help all sit under
    ''' the Other subfolder.
    ''' </summary>
    Private Sub StockTransferToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles StockTransferToolStripMenuItem1.Click
        OpenHelp("Other\StockTransfer.pdf")
    End Sub

    Private Sub UnitConversionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UnitConversionToolStripMenuItem.Click
        OpenHelp("Other\UnitConverter.pdf")
    End Sub

    Private Sub BarcodeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BarcodeToolStripMenuItem.Click
        OpenHelp("Other\Barcode.pdf")
    End Sub

    Private Sub ProductionToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ProductionToolStripMenuItem.Click
        OpenHelp("Other\Production.pdf")
    End Sub

    Private Sub MasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MasterToolStripMenuItem.Click
        OpenHelp("Other\Master.pdf")
    End Sub

    Private Sub UtilityToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles UtilityToolStripMenuItem.Click
        OpenHelp("Other\Utility.pdf")
    End Sub

    ''' <summary>
    ''' Like the system account handler, this reuses an open monthly report instance rather than
    ''' closing and rebuilding it. The stock register, bank reconciliation, item sale, expiry and
    ''' contra entry handlers below do the same.
    ''' </summary>
    Private Sub MonthlySalePurchaseReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuMonthlySP.Click
        FrmRptMonthlySP.MdiParent = Me
        FrmRptMonthlySP.Show()
    End Sub

    Private Sub MnuStockReg_Click(sender As Object, e As EventArgs) Handles MnuStockReg.Click
        FrmRptStkReg.MdiParent = Me
        FrmRptStkReg.Show()
    End Sub

    Private Sub MnuBankRecoStatement_Click(sender As Object, e As EventArgs) Handles MnuBankRecoStatement.Click
        FrmRptBankReco.MdiParent = Me
        FrmRptBankReco.Show()
    End Sub

    Private Sub ItemSaleReportToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles MnuRptItemSale.Click
        FrmRptItemSale.MdiParent = Me
        FrmRptItemSale.Show()
    End Sub

    Private Sub MnuExpiryRpt_Click(sender As Object, e As EventArgs) Handles MnuExpiryRpt.Click
        FrmRptExpiry.MdiParent = Me
        FrmRptExpiry.Show()
    End Sub

    Private Sub MnuContraEntry_Click(sender As Object, e As EventArgs) Handles MnuContraEntry.Click
        FrmContraEntry.MdiParent = Me
        FrmContraEntry.Show()
    End Sub

    Private Sub CustomerTypeMasterToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CustomerTypeMasterToolStripMenuItem.Click
        ' A form that is an MDI child cannot be shown modally. Closing it leaves the next
        ' reference to create a new top-level instance. GenMaster is stored before ShowDialog so
        ' that instance opens as the customer type master.
        If FrmGenMast.IsMdiChild Then FrmGenMast.Close()
        GenMaster = "CustomerType"
        FrmGenMast.ShowDialog()
    End Sub

    Private Sub DebitNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles DebitNoteToolStripMenuItem.Click
        ' FrmLedgerEntryNew serves both debit and credit notes through LedgerType, which is set
        ' after any open instance is closed. Switching from one note type to the other closes the
        ' open window first.
        If FrmLedgerEntryNew.IsMdiChild Then FrmLedgerEntryNew.Close()
        LedgerType = "DebitNote"
        FrmLedgerEntryNew.MdiParent = Me
        FrmLedgerEntryNew.Show()
    End Sub

    Private Sub CreditNoteToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles CreditNoteToolStripMenuItem.Click
        If FrmLedgerEntryNew.IsMdiChild Then FrmLedgerEntryNew.Close()
        LedgerType = "CreditNote"
        FrmLedgerEntryNew.MdiParent = Me
        FrmLedgerEntryNew.Show()
    End Sub

    Private Sub BankEntryToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles BankEntryToolStripMenuItem.Click
        If FrmBankEntry.IsMdiChild Then FrmBankEntry.Close()
        ' Bank entry has its own form but still stores "BankEntry" in LedgerType, the same shared
        ' variable the debit and credit note handlers set.
        LedgerType = "BankEntry"
        FrmBankEntry.MdiParent = Me
        FrmBankEntry.Show()
    End Sub

    Private Sub SalesWholesaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalesWholesaleToolStripMenuItem.Click
        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
        ' Wholesale uses the same FrmTransaction as the return entries. Opening it therefore
        ' closes any open return window and replaces its mode with "WholeSale".
        TransactionType = "WholeSale"
        FrmTransaction.MdiParent = Me
        FrmTransaction.Show()
    End Sub

    Private Sub ItemMasterForPestisizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemMasterForPestisizeToolStripMenuItem.Click
        ' The pesticide item master has its own form and uses the plain close, parent and show
        ' sequence with no shared value.
        If FrmItemMastPestisize.IsMdiChild Then FrmItemMastPestisize.Close()
        FrmItemMastPestisize.MdiParent = Me
        FrmItemMastPestisize.Show()
    End Sub
    Private Sub ItemMasterSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemMasterSettingToolStripMenuItem.Click
        ' As in the customer type handler, an MDI child instance is closed before ShowDialog.
        ' TransactionType here carries a setting name, not a transaction kind, and it is set
        ' before the dialog is created.
        If FrmFieldsSeting.IsMdiChild Then FrmFieldsSeting.Close()
        TransactionType = "Item Master Setting for Pestisize"
        FrmFieldsSeting.ShowDialog()
    End Sub

    Private Sub SalePestisizeToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SalePestisizeToolStripMenuItem.Click
        If FrmTranPesticide.IsMdiChild Then FrmTranPesticide.Close()
        ' Pesticide sale entry uses its own form, FrmTranPesticide. The same "Pesticide Sale"
        ' value is reused by the pesticide report and direct print items below.
        TransactionType = "Pesticide Sale"
        FrmTranPesticide.MdiParent = Me
        FrmTranPesticide.Show()
    End Sub
    Private Sub ItemsSettingInSalePurchaseToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ItemsSettingInSalePurchaseToolStripMenuItem.Click
        ' Modal item setting dialog. Nothing is stored beforehand.
        FrmSettingItemPesticide.ShowDialog()
    End Sub

    Private Sub WholeSaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles WholeSaleToolStripMenuItem.Click
        ' Wholesale report on the shared FrmRptTransaction. Any open transaction report is closed
        ' first, whichever mode it was opened for.
        If FrmRptTransaction.IsMdiChild Then FrmRptTransaction.Close()
        TransactionType = "WholeSale"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    Private Sub PesticideSaleToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles PesticideSaleToolStripMenuItem.Click
        ' Same shared report form, opened in pesticide sale mode.
        If FrmRptTransaction.IsMdiChild Then FrmRptTransaction.Close()
        TransactionType = "Pesticide Sale"
        FrmRptTransaction.MdiParent = Me
        FrmRptTransaction.Show()
    End Sub

    Private Sub WholesaleToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles WholesaleToolStripMenuItem1.Click
        ' The direct print dialog is shared by wholesale and pesticide sale. TransactionType is
        ' set before ShowDialog, which does not return until the dialog closes.
        TransactionType = "WholeSale"
        FrmPrintDirect.ShowDialog()
    End Sub

    Private Sub PesticideSaleToolStripMenuItem1_Click(sender As Object, e As EventArgs) Handles PesticideSaleToolStripMenuItem1.Click
        ' Same print dialog, opened after storing "Pesticide Sale".
        TransactionType = "Pesticide Sale"
        FrmPrintDirect.ShowDialog()
    End Sub

    Private Sub FullPageSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles FullPageSettingToolStripMenuItem.Click

    End Sub

    Private Sub LedgerReportInterestToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles LedgerReportInterestToolStripMenuItem.Click
        ' The interest ledger report is a separate form from FrmRptLedger. It uses none of the
        ' cash and bank book variables.
        If FrmRptLedgerInterest.IsMdiChild Then FrmRptLedgerInterest.Close()
        FrmRptLedgerInterest.MdiParent = Me
        FrmRptLedgerInterest.Show()
    End Sub

    Private Sub SMSWhatsAppSettingToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles SMSWhatsAppSettingToolStripMenuItem.Click
        ' Opens FrmSMS_WH as a modal dialog. The SMS API setting item instead opens FrmSMSSetting
        ' as a child window.
        FrmSMS_WH.ShowDialog()
    End Sub
End Class
