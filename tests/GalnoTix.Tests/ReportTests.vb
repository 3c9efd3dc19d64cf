Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>Reports and final accounts, run on entries written as the voucher and document forms write them.</summary>
Public Class ReportTests

    ''' <summary>Capital 200 Cr against opening stock 10 of item 1 at 20; supplier 15 sells us 5 at 20 + 18 GST;
    ''' debtor 14 buys 3 at 50 + 27 GST on credit and pays 50 in cash; 20 goes from cash to the bank;
    ''' petty cash 25. All dated today.</summary>
    Public Shared Sub SeedEntries()
        ' D is today's date as an Access literal in the form #dd-MMM-yyyy#, joined straight into
        ' the SQL.
        Dim D As String = "#" & Format(Now.Date, "dd-MMM-yyyy") & "#"
        ExecuteCmd("Insert into AcGroupMaster(Group_Name,Under) values('Capital','Capital Account')")
        ' The Capital group gets a credit-side row on the balance sheet.
        ExecuteCmd("Insert into AcRptSetting(ID,RptName,GroupName,CRDR) values(100,'Balance Sheet','Capital','CR')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(16,'Owner Capital','Capital',200,'CR')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR,Mobile,Credit_Limit_Days,Credit_Limit_Amount) values(14,'Ram Traders','Sundry Debtors',0,'DR','9800000000',0,0)")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR,Credit_Limit_Days,Credit_Limit_Amount) values(15,'Shyam Supply','Sundry Creditors',0,'CR',0,0)")
        ExecuteCmd("Insert into ItemMast(ITEM_ID,Item_Code,Item_Name,Unit,MRP,Cash_Sale_Rate,Credit_Sale_Rate,WholeSale_Rate,Maintain_Stock,Reorder_Level_Stock,Item_Type,Exempted) values(1,'S1','Soap','PCS',60,55,50,45,'YES',5,'','')")
        ' Opening stock is dated on the first day of the year, built from the starting year in
        ' CurrentYear: 10 at 20 = 200.
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown,Batch_No) values(1,1,'ITEM_MASTER',1,1,#01-Apr-" & Left(GlobalData.CurrentYear, 4) & "#,10,0,20,'Main','')")
        ExecuteCmd("Insert into TransactionMast(UTNO,TNO,Tr_Type,TrDate,Ac_ID,Ac_Name,Party_Name,TotalAmount,NetAmount,GrossAmount,Godown) values(1,1,'Credit Purchase'," & D & ",15,'Shyam Supply','Shyam Supply',100,118,118,'Main')")
        ' Purchase line: 5 × 20 = 100, plus 9 + 9 GST = 118, in system batch 2.
        ExecuteCmd("Insert into TransactionDetail(UENo,UTNO,SrNo,ITEM_ID,Qty,Rate,Amount,ExpPer,ExpAmt,VATPer,VATAmt,Total,SysBatchNo) values(1,1,1,1,5,20,100,9,9,9,9,118,2)")
        ' The purchase adds stock as batch 2.
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown,Batch_No) values(2,1,'Credit Purchase',2,1," & D & ",5,0,20,'Main','')")
        ExecuteCmd("Insert into TransactionMast(UTNO,TNO,Tr_Type,TrDate,Ac_ID,Ac_Name,Party_Name,TotalAmount,NetAmount,GrossAmount,Godown) values(2,1,'Credit Sale'," & D & ",14,'Ram Traders','Ram Traders',150,177,177,'Main')")
        ' Sale line: 3 × 50 = 150, plus 13.5 + 13.5 GST = 177, taken from batch 1.
        ExecuteCmd("Insert into TransactionDetail(UENo,UTNO,SrNo,ITEM_ID,Qty,Rate,Amount,ExpPer,ExpAmt,VATPer,VATAmt,Total,SysBatchNo) values(2,2,1,1,3,50,150,9,13.5,9,13.5,177,1)")
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown,Batch_No) values(3,2,'Credit Sale',1,1," & D & ",0,3,50,'Main','')")
        ' Each array is {Ac_ID, DR, CR}: 100 + 18 Dr against 118 Cr to the supplier.
        Ledger(1, "Credit Purchase", D, 1, {1, 100, 0}, {5, 18, 0}, {15, 0, 118})
        ' 177 Dr to the debtor against 150 sales and 27 GST on the credit side.
        Ledger(2, "Credit Sale", D, 2, {14, 177, 0}, {2, 0, 150}, {8, 0, 27})
        Ledger(3, "RECEIPT", D, 3, {3, 50, 0}, {14, 0, 50})
        ' 20 moves from cash, account 3, to the bank, account 12.
        Ledger(4, "Contra", D, 4, {12, 20, 0}, {3, 0, 20})
        ExecuteCmd("Insert into PettyCash(EntryNo,EntryDate,Particular,Amount) values(1," & D & ",'Tea',25)")
    End Sub

    ''' <summary>
    ''' Each array in Lines gives one ledger row with SrNo I + 1, the narration "&lt;type&gt;
    ''' No:&lt;number&gt;", and IsClere set to YES.
    ''' </summary>
    Friend Shared Sub Ledger(EntryNo As Integer, EntryType As String, D As String, RefNo As Integer, ParamArray Lines()() As Double)
        For I As Integer = 0 To Lines.Length - 1
            ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,Narration,IsClere) values(" & EntryNo & "," & (I + 1) & ",'" & EntryType & "'," & D & "," & RefNo & "," & Lines(I)(0) & "," & Lines(I)(1) & "," & Lines(I)(2) & ",'" & EntryType & " No:" & EntryNo & "','YES')")
        Next
    End Sub

    Private Shared Function Column(G As DataGridView, Col As Integer) As List(Of String)
        ' The grid's new-row placeholder is left out, and a null cell reads as "".
        Return G.Rows.Cast(Of DataGridViewRow).Where(Function(R) Not R.IsNewRow).Select(Function(R) If(R.Cells(Col).Value, "").ToString).ToList
    End Function

    Private Shared Function Total(G As DataGridView, Col As Integer) As Double
        ' Val turns each cell's text into a number; a cell with no leading number counts as 0.
        Return Column(G, Col).Sum(Function(S) Val(S))
    End Function

    Private Shared Function Row(G As DataGridView, Col As Integer, Text As String) As DataGridViewRow
        ' First fails if no row's column Col reads Text.
        Return G.Rows.Cast(Of DataGridViewRow).First(Function(R) If(R.Cells(Col).Value, "").ToString = Text)
    End Function

    <Fact>
    Public Sub ComputedColumnKeepsItsPaiseWhenItsFirstValueIsWhole()
        LogInDemo()
        SeedEntries()
        ' The only fractional value comes last, after whole-number credits in the earlier rows.
        Ledger(5, "JOURNAL", "#" & Format(Now.Date, "dd-MMM-yyyy") & "#", 5, {14, 0, 60.75})
        Dim T As DataTable = GridSet("Select iif(CR>0,CR,0) as Cr_Amt from Ledger Order By EntryNo, SrNo")
        ' The iif column must still give 60.75 and not a whole number.
        Assert.Equal(60.75, CDbl(T.Rows(T.Rows.Count - 1)(0)))
    End Sub

    <Fact>
    Public Sub TrialBalanceDebitAndCreditTotalsAgree()
        LogInDemo()
        SeedEntries()
        Dim F As New FrmRptAcTrialBalance
        F.Show()
        ' Every account with a balance, and the opening stock (10 at 20), but no zero rows.
        Assert.Equal(495.0, Total(F.DGV1, 1))
        ' Credit side: capital 200 + supplier 118 + sales 150 + output GST 27 = 495.
        Assert.Equal(495.0, Total(F.DGV1, 2))
        Assert.Equal("127", Row(F.DGV1, 0, "Ram Traders").Cells(1).Value.ToString)
        Assert.DoesNotContain("Round Off", Column(F.DGV1, 0))
        ' Unticking detail shows group totals, which must still balance.
        F.ChkDetail.Checked = False
        F.BtnShow.PerformClick()
        Assert.Equal(Total(F.DGV1, 1), Total(F.DGV1, 2))
        Assert.Contains("Sundry Debtors", Column(F.DGV1, 0))
        F.Close()
    End Sub

    <Fact>
    Public Sub TradingProfitAndLossAndBalanceSheetShowTheAccountsUnderTheirGroups()
        LogInDemo()
        SeedEntries()
        Dim T As New FrmRptAcTrading
        T.Show()
        T.BtnShow.PerformClick()
        ' Sales 150 + closing stock 12 x 20 - opening stock 200 - purchases 100.
        Assert.Equal("90.00", Row(T.DGV1, 1, "Gross Profit").Cells(4).Value.ToString)
        ' The row after a group's heading in column 1 holds an account of that group in column 2.
        Assert.Equal("Purchases Account", T.DGV1.Rows(Column(T.DGV1, 1).IndexOf("Purchase Accounts") + 1).Cells(2).Value.ToString)
        T.Close()
        ' TransactionType "PL" is set before the profit and loss form is opened.
        GlobalData.TransactionType = "PL"
        Dim P As New FrmRptAcPL
        P.Show()
        P.BtnShow.PerformClick()
        ' No expense accounts have balances, so net profit equals the gross profit of 90.
        Assert.Equal("90.00", Row(P.DGV1, 1, "Net Profit").Cells(4).Value.ToString)
        P.Close()
        Dim B As New FrmRptAcBS
        B.Show()
        B.BtnShow.PerformClick()
        Dim Totals = B.DGV1.Rows.Cast(Of DataGridViewRow).Last
        ' The last row holds the totals of both sides, which must match.
        Assert.Equal(Totals.Cells(4).Value.ToString, Totals.Cells(9).Value.ToString)
        ' Capital 200 against opening stock 200 leaves no opening difference.
        Assert.Equal("0.00", Row(B.DGV1, 6, "Didfference In Opening Balance").Cells(9).Value.ToString)
        ' Accounts come after their group heading; on the credit half, groups are in column 6 and
        ' accounts in column 7.
        Assert.Equal("Owner Capital", B.DGV1.Rows(Column(B.DGV1, 6).IndexOf("Capital") + 1).Cells(7).Value.ToString)
        Assert.Equal("Ram Traders", B.DGV1.Rows(Column(B.DGV1, 1).IndexOf("Sundry Debtors") + 1).Cells(2).Value.ToString)
        B.Close()
        ' A credit of 5 on an expense account adds to the gross profit of 90.
        ExecuteCmd("Update AcMaster set Opening_Balance=5, CRDR='CR' where Ac_ID=10")
        B = New FrmRptAcBS
        B.Show()
        B.BtnShow.PerformClick()
        ' 90 + 5 = 95.
        Assert.Equal("95.00", Row(B.DGV1, 6, "Net Profit").Cells(9).Value.ToString)
        B.Close()
        ' A purchase on the first day counts in the period, not in the opening stock.
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown,Batch_No) values(4,3,'Credit Purchase',3,1,#01-Apr-" & Left(GlobalData.CurrentYear, 4) & "#,5,0,20,'Main','')")
        T = New FrmRptAcTrading
        T.Show()
        T.BtnShow.PerformClick()
        ' Opening stock stays 10 × 20 = 200; the 5 bought on the first day are left out of it.
        Assert.Equal("200.00", Row(T.DGV1, 1, "Opening Stock").Cells(4).Value.ToString)
        T.Close()
    End Sub

    <Fact>
    Public Sub BalanceSheetWithMoreRowsOnTheCreditSide()
        LogInDemo()
        SeedEntries()
        ' A net loss (expenses 500), so the credit half starts with no row of its own.
        ExecuteCmd("Update AcMaster set Opening_Balance=500 where Ac_ID=11")
        ' Ten Capital accounts of 1 Cr each make the credit half longer than the debit half.
        For Id As Integer = 20 To 29
            ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(" & Id & ",'Partner " & Id & "','Capital',1,'CR')")
        Next
        Dim B As New FrmRptAcBS
        B.Show()
        B.BtnShow.PerformClick()
        ' The last partner is still listed, so the extra credit rows are not cut off.
        Assert.Contains("Partner 29", Column(B.DGV1, 7))
        B.Close()
    End Sub

    <Fact>
    Public Sub LedgerClosingBalanceEqualsGetAcClBalAndTheBooksListTheDay()
        LogInDemo()
        SeedEntries()
        Dim L As New FrmRptLedger
        L.Show()
        L.TxtAcCode.Text = "14"
        L.BtnShow.PerformClick()
        ' The closing row must equal GetAcClBal taken a day past the end date, which takes in all
        ' of the last day's entries.
        Assert.Equal(FunModule.GetAcClBal(14, L.DTPDate2.Value.AddDays(1)), Val(Row(L.DGV1, 3, "Closing Balance").Cells(4).Value.ToString))
        ' The debtor's only debit is the sale of 177.
        Assert.Equal("177.00", L.LblDrTotal.Text)
        L.Close()
        ' IsDaily and CashBankBook turn the ledger form into the daily cash book.
        GlobalData.IsDaily = True : GlobalData.CashBankBook = "CASH BOOK"
        Dim C As New FrmRptLedger
        C.Show()
        C.TxtAcCode.Text = "3"
        C.BtnShow.PerformClick()
        ' Blank rows are dropped; cash, account 3, has the receipt and the contra.
        Assert.Equal({"RECEIPT", "Contra"}, Column(C.DGV1, 1).Where(Function(S) S <> "").ToArray)
        C.Close()
        Dim Day As New FrmRptDayBook
        Day.Show()
        ' The day book lists the four seeded vouchers in entry order.
        Assert.Equal({"Credit Purchase", "Credit Sale", "RECEIPT", "Contra"}, Column(Day.DGV1, 1).ToArray)
        Day.Close()
    End Sub

    <Fact>
    Public Sub LedgerKeepsACurrentRowWhenShownAgainAfterADrillDown()
        LogInDemo()
        SeedEntries()
        Dim L As New FrmRptLedger
        L.Show()
        L.TxtAcCode.Text = "14"
        L.BtnShow.PerformClick()
        ' Enter on a row reloads the ledger after the document closes, then reads the current row again.
        CallPrivate(L, "ShowLedger")
        Assert.NotNull(L.DGV1.CurrentRow)
        L.Close()
    End Sub

    <Fact>
    Public Sub StockReportsAgreeWithGetItemClBal()
        LogInDemo()
        SeedEntries()
        Dim S As New FrmRptStock
        S.Show()
        ' Soap closing: 10 + 5 − 3 = 12, which must equal GetItemClBal taken the next day.
        Assert.Equal(FunModule.GetItemClBal(1, Now.Date.AddDays(1)), CDbl(Row(S.DGV1, 2, "Soap").Cells(4).Value))
        Assert.Equal(12.0, CDbl(S.DGV1.Rows(0).Cells(4).Value))
        ' No item matches this name, so the grid is empty.
        S.TxtItemName.Text = "Brush"
        S.BtnShow.PerformClick()
        Assert.Empty(Column(S.DGV1, 0))
        S.Close()
    End Sub

    <Fact>
    Public Sub GstItemSaleAndMonthlyReportsShowTheInvoices()
        LogInDemo()
        SeedEntries()
        Dim V As New FrmRptVAT
        V.Show()
        V.CmbVatType.Text = "OUTPUT"
        V.BtnShow.PerformClick()
        Assert.Equal("Ram Traders", V.DGV1.Rows(0).Cells(4).Value.ToString)
        ' 13.5 is one half of the sale's 27 GST.
        Assert.Equal(13.5, CDbl(V.DGV1.Rows(0).Cells(8).Value))
        V.Close()
        Dim I As New FrmRptItemSale
        I.Show()
        I.BtnShow.PerformClick()
        Assert.Equal({"Soap"}, Column(I.DGV1, 2).ToArray)
        I.Close()
        Dim M As New FrmRptMonthlySP
        M.Show()
        M.BtnShow.PerformClick()
        Assert.Equal("12.00", Column(M.DGV1, 11).Last)
        M.Close()
    End Sub

    <Fact>
    Public Sub DueAndOutstandingListTheUnpaidParty()
        LogInDemo()
        SeedEntries()
        Dim D As New FrmRptDue
        D.Show()
        D.TxtAcCode.Text = "14"
        D.BtnShow.PerformClick()
        ' 177 − 50 = 127 still due.
        Assert.Equal(127.0, Val(D.DGV1.Rows(0).Cells(5).Value.ToString))
        D.Close()
        Dim O As New FrmRptOutstanding
        O.Show()
        Assert.Equal({"Ram Traders"}, Column(O.DGV1, 1).ToArray)
        O.Close()
    End Sub

    <Fact>
    Public Sub DaywiseDuesTakeTheOpeningDebitFromTheReceipts()
        LogInDemo()
        Dim D As String = "#" & Format(Now.Date, "dd-MMM-yyyy") & "#"
        ' The debtor opens with 1000 Dr.
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR,Credit_Limit_Days,Credit_Limit_Amount) values(14,'Ram Traders','Sundry Debtors',1000,'DR',0,0)")
        Ledger(1, "Credit Sale", D, 1, {14, 1800, 0})
        Ledger(2, "RECEIPT", D, 2, {14, 0, 1500})
        Ledger(3, "JOURNAL", D, 3, {14, 50, 0})
        Dim F As New FrmRptDue
        F.Show()
        F.TxtAcCode.Text = "14"
        F.BtnShow.PerformClick()
        ' The receipt of 1500 clears the opening 1000 first and then 500 of the sale, leaving 1300
        ' + the journal's 50 = 1350.
        Assert.Equal(1350.0, Total(F.DGV1, 5))
        F.Close()
    End Sub

    <Fact>
    Public Sub ProfitReportPricesTheSaleAgainstItsBatch()
        LogInDemo()
        SeedEntries()
        Dim P As New FrmRptProfit
        P.Show()
        ' The sale's cost is batch 1's rate of 20.
        Assert.Equal(20.0, CDbl(P.DGV1.Rows(0).Cells(7).Value))
        ' 3 × (50 − 20) = 90.
        Assert.Equal("Total Profit: 90.00", P.LblTotal.Text)
        ' Sold from the purchased batch, whose stock rate carries 18% GST: 20 x 1.18 = 23.60.
        ExecuteCmd("Update ItemStock set Rate=23.6 where SysBatchNo=2")
        ' The sale now points at batch 2.
        ExecuteCmd("Update TransactionDetail set SysBatchNo=2 where UTNO=2")
        P.BtnShow.PerformClick()
        ' Profit stays 90, so the GST part of the batch rate is not counted as cost: 23.60 / 1.18
        ' = 20.
        Assert.Equal("90.00", P.DGV1.Rows(0).Cells(8).FormattedValue)
        P.Close()
    End Sub

    <Fact>
    Public Sub PriceListShowsTheItemRates()
        LogInDemo()
        SeedEntries()
        Dim P As New FrmRptPriceList
        P.Show()
        ' Columns 1 to 7 hold code, name, unit, MRP and the cash, credit and wholesale rates as
        ' seeded.
        Assert.Equal({"S1", "Soap", "PCS", "60", "55", "50", "45"}, Enumerable.Range(1, 7).Select(Function(C) P.DGV1.Rows(0).Cells(C).Value.ToString).ToArray)
        P.Close()
    End Sub

    <Fact>
    Public Sub PettyCashReportListsTheDayAndAnEmptyRangeGivesAnEmptyGrid()
        LogInDemo()
        SeedEntries()
        Dim P As New FrmRptPettyCash
        P.Show()
        Assert.Equal({"Tea"}, Column(P.DGV1, 2).ToArray)
        Assert.Equal("Total: 25.00", P.LblTotal.Text)
        ' A range from ten to five days ago holds no entries.
        P.DTPDate1.Value = Now.Date.AddDays(-10)
        P.DTPDate2.Value = Now.Date.AddDays(-5)
        ' An empty range raises no message and leaves the grid empty.
        Assert.Empty(DismissingMessages(Sub() P.BtnShow.PerformClick()))
        Assert.Empty(Column(P.DGV1, 0))
        P.Close()
    End Sub

    <Fact>
    Public Sub BankReconciliationClearsThePaymentAndNotABankEntryOfTheSameNumber()
        LogInDemo()
        Dim D As String = "#" & Format(Now.Date, "dd-MMM-yyyy") & "#"
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(15,'Shyam Supply','Sundry Creditors',0,'CR')")
        ' The bank entry's rows come first, as after the payment was reopened and saved again.
        Ledger(2, "BankEntry", D, 2, {GlobalData.BankAc, 1000, 0}, {3, 0, 1000})
        ' The payment has number 2, the same number as the bank entry that comes before it.
        Ledger(2, "PAYMENT", D, 2, {15, 400, 0}, {GlobalData.BankAc, 0, 400})
        ' Every row starts uncleared.
        ExecuteCmd("Update Ledger set IsClere='NO'")
        Dim F As New FrmRptBankReco
        F.Show()
        F.BtnShow.PerformClick()
        F.DGV1.CurrentCell = Row(F.DGV1, 1, "PAYMENT").Cells(0)
        ' A repaint keeps the chosen row.
        F.Refresh()
        ' Ctrl+L with "Yes" loads the chosen row into the clearing boxes.
        DismissingMessages(Sub() CallPrivate(F, "DGV1_KeyDown", F.DGV1, New KeyEventArgs(Keys.Control Or Keys.L)), "Yes")
        ' The boxes show the payment's type, account and amount, not the bank entry's.
        Assert.Equal({"PAYMENT", "15", "400"}, {F.LblVouType.Text, F.TxtAcCode1.Text, F.TxtAmount1.Text})
        DismissingMessages(Sub() F.BtnClereEntry.PerformClick())
        Assert.Equal("YES", ViewSingleRecord("Select IsClere from Ledger where EntryType='PAYMENT'"))
        ' The bank entry with the same number stays uncleared.
        Assert.Equal("NO", ViewSingleRecord("Select IsClere from Ledger where EntryType='BankEntry'"))
        F.Close()
    End Sub
End Class
