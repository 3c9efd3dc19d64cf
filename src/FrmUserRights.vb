''' <summary>
''' Lets the operator pick a user of the current company, tick which menu entries that user may
''' reach, and store the ticked set in the UserRights table. Load fills the user combo from
''' UserMaster and builds a fixed two-level tree whose node keys are menu names. Choosing a user
''' clears every box and re-ticks the keys found in that user's stored rows. Save replaces that
''' user's rows with one row per ticked node key. Reads and writes filter by short name and CmpName
''' together, so rights are kept per user per company.
''' </summary>
Public Class FrmUserRights

    ''' <summary>
    ''' Disposing here means a closed instance cannot be shown again, so a new form object is needed
    ''' each time.
    ''' </summary>
    Private Sub FrmUserRights_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmUserRights_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, which then disposes itself through the closing handler.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmUserRights_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Quotes in CmpName are doubled so the value stays inside the SQL literal; the combo then
        ' holds ShortName values, which the rights queries use as the user key.
        Call OtherDBModule.AddComboFromOtherDB("Select ShortName from UserMaster where CmpCode='" & Replace(CmpName, "'", "''") & "'", Me.CmbUser, MainDBCnStr)

        ' Each Add(key, text) sets the node's Name to the key, and that Name is exactly what is
        ' stored in and matched against UserRights.Rights, so renaming a key leaves existing
        ' stored rights unmatched. Groups are addressed by position 0 to 6, so each group's
        ' children must follow its own Add, and inserting a new group shifts every later index.
        With Me.TVRights
            .Nodes.Add("MnuMaster", "Master")
            .Nodes.Item(0).Nodes.Add("MnuItemMaster", "Item Master")
            .Nodes.Item(0).Nodes.Add("MnuACMaster", "Account Master")
            .Nodes.Item(0).Nodes.Add("MnuGENMaster", "Genral Fields Master")
            .Nodes.Item(0).Nodes.Add("MnuGroupMaster", "Group Master")
            .Nodes.Item(0).Nodes.Add("MnuAssetMaster", "Asset Master")
            .Nodes.Item(0).Nodes.Add("MnuBOM", "Bill of Material")

            .Nodes.Add("MnuTransaction", "Transaction")
            .Nodes.Item(1).Nodes.Add("MnuPO", "Purchase Order")
            .Nodes.Item(1).Nodes.Add("MnuPurcDC", "Purchase DC")
            .Nodes.Item(1).Nodes.Add("MnuCreditPurc", "Credit Purchase")
            .Nodes.Item(1).Nodes.Add("MnuCashPurc", "Cash Purchase")
            .Nodes.Item(1).Nodes.Add("MnuPurcReturn", "Purchase Return")
            .Nodes.Item(1).Nodes.Add("MnuProduction", "Production")
            .Nodes.Item(1).Nodes.Add("MnuQuotation", "Quotation")
            .Nodes.Item(1).Nodes.Add("MnuSaleOrder", "Sale Order")
            .Nodes.Item(1).Nodes.Add("MnuSaleDC", "Sale DC")
            .Nodes.Item(1).Nodes.Add("MnuCashSale", "Cash Sale")
            .Nodes.Item(1).Nodes.Add("MnuCreditSale", "Credit Sale")
            .Nodes.Item(1).Nodes.Add("MnuSaleReturn", "Sale Return")
            .Nodes.Item(1).Nodes.Add("MnuPaymentVoucher", "Payment Voucher")
            .Nodes.Item(1).Nodes.Add("MnuReceiptVoucher", "Receipt Voucher")
            .Nodes.Item(1).Nodes.Add("MnuJournalEntry", "Journal Entry")
            .Nodes.Item(1).Nodes.Add("MnuPettyCash", "Petty Cash")
            .Nodes.Item(1).Nodes.Add("MnuStockTransfer", "Stock Transfer")
            .Nodes.Item(1).Nodes.Add("MnuUnitConvert", "Unit Convert")

            .Nodes.Add("MnuReports", "Reports")
            .Nodes.Item(2).Nodes.Add("MnuRptLedger", "Ledger Report")
            .Nodes.Item(2).Nodes.Add("MnuBankRecoStatement", "Bank Reconciliation Statement")
            .Nodes.Item(2).Nodes.Add("MnuRptDue", "Due Report")
            .Nodes.Item(2).Nodes.Add("MnuRptAcList", "Account List")
            .Nodes.Item(2).Nodes.Add("MnuRptStock", "Stock Report")
            .Nodes.Item(2).Nodes.Add("MnuRptStockDetail", "Stock Detail Report")
            .Nodes.Item(2).Nodes.Add("MnuReOrderLevelStock", "Reorder Level Stock Report")
            .Nodes.Item(2).Nodes.Add("MnuRptProfit", "Profit Report")
            .Nodes.Item(2).Nodes.Add("MnuRptTR", "Transaction Report")
            .Nodes.Item(2).Nodes.Add("MnuRptItemSale", "Item Sale Report")
            .Nodes.Item(2).Nodes.Add("MnuRptVATTotal", "VAT Report")
            .Nodes.Item(2).Nodes.Add("MnuRptSalePurcChart", "Sale Purchase Chart")
            .Nodes.Item(2).Nodes.Add("MnuRptDayEnd", "Day End Posting")
            .Nodes.Item(2).Nodes.Add("MnuRptPriceList", "Price List")
            .Nodes.Item(2).Nodes.Add("MnuProductionRpt", "Production Report")
            .Nodes.Item(2).Nodes.Add("MnuRptPettyCash", "Petty Cash Report")
            .Nodes.Item(2).Nodes.Add("MnuRptBarcode", "Barcode Report")
            .Nodes.Item(2).Nodes.Add("MnuMonthlySP", "Monthly Sale/Purchase Report")
            .Nodes.Item(2).Nodes.Add("MnuStockReg", "Stock Register")


            .Nodes.Add("MnuDailyReport", "Daily Report")
            .Nodes.Item(3).Nodes.Add("MnuDayBook", "Day Book")
            .Nodes.Item(3).Nodes.Add("MnuCashBook", "Cash Book")
            .Nodes.Item(3).Nodes.Add("MnuBankBook", "Bank Book")

            .Nodes.Add("MnuACReports", "Final Ac Report")
            .Nodes.Item(4).Nodes.Add("MnuTrialBalance", "Trial Balance")
            .Nodes.Item(4).Nodes.Add("MnuTradingAc", "Trading Account")
            .Nodes.Item(4).Nodes.Add("MnuPL", "Profit and Loss Ac")
            .Nodes.Item(4).Nodes.Add("MnuBS", "Balance Sheet")
            .Nodes.Item(4).Nodes.Add("MnuIncomeExpChart", "Income Expence Chart")

            .Nodes.Add("MnuAdmin", "Admin")
            .Nodes.Item(5).Nodes.Add("MnuModuleSelection", "Module Selection")
            .Nodes.Item(5).Nodes.Add("MnuFieldSetting", "Fields Setting")
            .Nodes.Item(5).Nodes.Add("MnuPrintSetting", "Print Setting")
            .Nodes.Item(5).Nodes.Add("MnuAcRptSetting", "Account Report Setting")
            .Nodes.Item(5).Nodes.Add("MnuAcForTaxSetting", "Account for Tax Setting")
            .Nodes.Item(5).Nodes.Add("MnuTerms", "Terms and Conditions Setting")
            .Nodes.Item(5).Nodes.Add("MnuCompanyInfo", "Company Info")
            .Nodes.Item(5).Nodes.Add("MnuSMSAPISetting", "SMS API Setting")
            .Nodes.Item(5).Nodes.Add("MnuUserMaster", "User Master")
            .Nodes.Item(5).Nodes.Add("MnuYearEnd", "Year End")
            .Nodes.Item(5).Nodes.Add("MnuFixTaxesSetting", "Fix Taxes Setting")
            .Nodes.Item(5).Nodes.Add("MnuUserLog", "User Log")
            .Nodes.Item(5).Nodes.Add("MnuSystemAc", "System Account")


            .Nodes.Add("MnuUtility", "Utility")
            .Nodes.Item(6).Nodes.Add("MnuReminder", "Reminder")
            .Nodes.Item(6).Nodes.Add("MnuEWM", "Employee Work Managment")
            .Nodes.Item(6).Nodes.Add("MnuBackup", "Backup")
        End With

    End Sub

    Private Sub TVRights_AfterCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles TVRights.AfterCheck
    End Sub
    Private Sub SelectDonw(ByVal iNode As TreeNode, ByVal Check As Boolean)
    End Sub

    Private Sub CmbUser_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbUser.SelectedIndexChanged
        ' Only two levels are cleared because the tree built in Load has only groups and their
        ' direct children.
        For i As Integer = 0 To Me.TVRights.Nodes.Count - 1
            TVRights.Nodes(i).Checked = False
            For j As Integer = 0 To Me.TVRights.Nodes(i).Nodes.Count - 1
                TVRights.Nodes(i).Nodes(j).Checked = False
            Next
        Next

        ' Both values have quotes doubled, so a short name such as AB'C is sent as 'AB''C' and
        ' still matches the stored row.
        Dim Str As String = "Select * from UserRights where ShortName='" & Replace(CmbUser.Text, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'"
        Dim dt As DataTable
        dt = OtherDBModule.ViewTableFromOtherDB(Str, MainDBCnStr)
        ' Each row's Rights column holds one node key, so a user with three stored rights yields
        ' three passes here.
        For i As Integer = 0 To dt.Rows.Count - 1
            Dim Nd As TreeNode
            Try
                ' Find with searchAllChildren set to True matches by node Name at both levels; a
                ' stored key with no matching node gives an empty array, indexing it throws, and
                ' the empty catch skips that row.
                Nd = TVRights.Nodes.Find(dt.Rows(i).Item("Rights").ToString, True)(0)
                Nd.Checked = True
            Catch ex As Exception
            End Try

        Next

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' An empty user name stops before anything is deleted, so existing rights stay intact.
        If CmbUser.Text = "" Then
            MsgBox("Select User", MsgBoxStyle.Critical, Me.Text)
            CmbUser.Focus()
        Else
            ' Deleting first and then inserting makes the save a full replace: any right not
            ' ticked now disappears, and saving twice does not produce duplicate rows.
            Dim str As String = "Delete from UserRights where ShortName='" & Replace(CmbUser.Text, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'"
            OtherDBModule.ExecuteCMDfromOtherDB(str, MainDBCnStr)
            For i As Integer = 0 To TVRights.Nodes.Count - 1
                ' A group node gets its own row independent of its children; ticking Master and
                ' Item Master, for example, stores two rows, MnuMaster and MnuItemMaster, while
                ' ticking only Master stores just MnuMaster.
                If TVRights.Nodes(i).Checked = True Then
                    ' The node Name is inserted without quote doubling because every key comes
                    ' from the fixed literals added in Load.
                    str = "Insert into UserRights(ShortName,Rights,CmpCode)VALUES('" & Replace(CmbUser.Text, "'", "''") & "','" & TVRights.Nodes(i).Name & "','" & Replace(CmpName, "'", "''") & "')"
                    OtherDBModule.ExecuteCMDfromOtherDB(str, MainDBCnStr)
                End If
                ' Children are saved even when their group is unticked, so a child right can exist
                ' without its parent's row.
                For j As Integer = 0 To TVRights.Nodes.Item(i).Nodes.Count - 1
                    If TVRights.Nodes(i).Nodes(j).Checked = True Then
                        str = "Insert into UserRights(ShortName,Rights,CmpCode)VALUES('" & Replace(CmbUser.Text, "'", "''") & "','" & TVRights.Nodes(i).Nodes(j).Name & "','" & Replace(CmpName, "'", "''") & "')"
                        OtherDBModule.ExecuteCMDfromOtherDB(str, MainDBCnStr)
                    End If
                Next
            Next
            ' The log entry names the edited user, giving text like User Rights-ADMIN for a user
            ' whose short name is ADMIN.
            UpdateLog("UPDATE", "User Rights" & "-" & CmbUser.Text, 0)
            MsgBox("Rights Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        End If
    End Sub
End Class
