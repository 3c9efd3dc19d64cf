Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>Vouchers, bank, petty cash and stock movements, each through its own screen and save path.</summary>
Public Class VoucherTests

    Private Shared Function Rows(Sql As String) As DataTable
        Return GridSet(Sql)
    End Function

    ''' <summary>
    ''' Runs the form's private save handler directly, with message boxes dismissed. It works for
    ''' any screen that has a BtnSave_Click.
    ''' </summary>
    Private Shared Sub Save(F As Form)
        DismissingMessages(Sub() CallPrivate(F, "BtnSave_Click", F, EventArgs.Empty))
    End Sub

    ''' <summary>A supplier (Ac_ID 20) and a customer (Ac_ID 21) besides the system accounts.</summary>
    Private Shared Sub Parties()
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(20,'Ravi Traders','Sundry Creditors',0,'CR')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(21,'Sita Stores','Sundry Debtors',0,'DR')")
    End Sub

    ''' <summary>Items 1 and 2, with an opening stock of 100 of item 1 in MAIN (system batch 1).</summary>
    Friend Shared Sub Items()
        ' Item 1 gets an opening stock of 100 at rate 50 in MAIN under batch 1. SeriesMast's batch
        ' counter is set to 1 to match that row. SHOP is added as a second godown for transfers.
        ExecuteCmd("Insert into ItemMast(ITEM_ID,Item_Code,Item_Name,Unit) values(1,'A1','Sugar Bag','NOS')")
        ExecuteCmd("Insert into ItemMast(ITEM_ID,Item_Code,Item_Name,Unit) values(2,'A2','Sugar','KG')")
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SubTrNo,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown) values(1,1,'ITEM_MASTER',0,1,1,#01-Apr-2026#,100,0,50,'MAIN')")
        ExecuteCmd("Update SeriesMast set SysBatchNo=1")
        ExecuteCmd("Insert into GodownMast(Godown) values('SHOP')")
    End Sub

    <Fact>
    Public Sub PaymentVoucherDebitsThePartyAndCreditsCash()
        LogInDemo(Licensed:=True)
        Parties()
        GlobalData.LedgerType = "PAYMENT"
        Dim F As New FrmLedgerEntry
        F.Show()
        F.TxtAcCode1.Text = "20" : F.TxtAmount1.Text = "500"
        Save(F)
        ' Rows are ordered by SrNo, so the party's debit comes before the cash credit.
        Dim T = Rows("Select Ac_ID, DR, CR from Ledger where EntryType='PAYMENT' Order By SrNo")
        Assert.Equal(2, T.Rows.Count)
        ' Each value is converted with CDbl, so the row can be compared as plain numbers.
        Assert.Equal({20.0, 500.0, 0.0}, T.Rows(0).ItemArray.Select(Function(V) CDbl(V)))
        Assert.Equal({3.0, 0.0, 500.0}, T.Rows(1).ItemArray.Select(Function(V) CDbl(V)))
        ' Balances are taken as of tomorrow so that today's entries are included.
        Assert.Equal(500.0, FunModule.GetAcClBal(20, Now.Date.AddDays(1)))
        Assert.Equal(-500.0, FunModule.GetAcClBal(3, Now.Date.AddDays(1)))
        F.Close()
    End Sub

    <Fact>
    Public Sub APaymentAndADebitNoteOfTheSameNumberEachReopenAndPrintTheirOwnRows()
        LogInDemo(Licensed:=True)
        Parties()
        GlobalData.LedgerType = "PAYMENT"
        Dim F As New FrmLedgerEntry
        F.Show()
        F.TxtAcCode1.Text = "20" : F.TxtAmount1.Text = "500"
        Save(F)
        GlobalData.LedgerType = "DebitNote"
        Dim N As New FrmLedgerEntryNew
        N.Show()
        ' The debit note also gets number 1 but is of a different type. Its rows name account 20
        ' against account 1 for 75.
        N.TxtAcCode1.Text = "20" : N.TxtAcCode2.Text = "1" : N.TxtAmount1.Text = "75"
        Save(N)
        N.Close()
        ' An edit saves the payment's rows again, after the note's.
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        F.TxtAmount1.Text = "600"
        Save(F)
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        ' The reloaded payment shows its own accounts 20 and 3 and the new 600, not the note's
        ' account 1 or its 75.
        Assert.Equal({"20", "600", "3"}, {F.TxtAcCode1.Text, F.TxtAmount1.Text, F.TxtAcCode2.Text})
        GlobalData.ReturnValue = "1" : GlobalData.LedgerType = "PAYMENT"
        Dim P As New FrmRptPrintLedger
        P.Show()
        Dim Doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = P.CRV1.ReportSource
        ' The voucher print gets just the one row for the payment and an amount of 600. The note's
        ' rows with the same number are left out.
        Assert.Equal(1, Doc.DataSource.Rows.Count)
        Assert.Equal(600.0, CDbl(Doc.ParameterValues("TxtLedgerAmount")))
        P.Close() : F.Close()
        ' ReturnValue and LedgerType are shared across tests, so they are cleared afterwards.
        GlobalData.ReturnValue = "" : GlobalData.LedgerType = ""
    End Sub

    <Fact>
    Public Sub AReceiptOpenedFromTheLedgerReportLeavesThePaymentFinderWorking()
        LogInDemo(Licensed:=True)
        Parties()
        ' Receipt 1 and payment 2 are written straight into the ledger, so there are two voucher
        ' types for the report to tell apart.
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'RECEIPT',#01-May-2026#,1,21,0,300,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,2,'RECEIPT',#01-May-2026#,1,3,300,0,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(2,1,'PAYMENT',#02-May-2026#,2,20,600,0,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(2,2,'PAYMENT',#02-May-2026#,2,3,0,600,'YES')")
        ' ReturnValue holds the account whose ledger report is opened: the customer, 21.
        GlobalData.ReturnValue = "21"
        Dim L As New FrmRptLedger
        L.Show()
        L.DGV1.CurrentCell = L.DGV1(0, 1)
        Dim Opened As String = ""
        ' The timer runs while the Enter handler is still in progress. Every 50 ms it reads each
        ' open FrmLedgerEntry and closes it, so the handler can return and the test can check what
        ' was opened.
        Dim T As New Windows.Forms.Timer With {.Interval = 50}
        AddHandler T.Tick, Sub()
                               For Each D In Application.OpenForms.OfType(Of FrmLedgerEntry).ToList
                                   Opened = D.LblVouType.Text & " " & D.TxtAmount1.Text : D.Close()
                               Next
                           End Sub
        T.Start()
        CallPrivate(L, "DGV1_KeyDown", L.DGV1, New KeyEventArgs(Keys.Enter))
        T.Stop()
        ' The row opened the receipt with its 300, not the payment.
        Assert.Equal("RECEIPT 300", Opened)
        L.Close()
        GlobalData.LedgerType = "PAYMENT"
        Dim F As New FrmLedgerEntry
        F.Show()
        GlobalData.ReturnValue = "2"
        CallPrivate(F, "DisplayRecord")
        ' After the report has used the entry screen, a fresh payment screen still reloads payment
        ' 2 with accounts 20 and 3 and its 600.
        Assert.Equal({"20", "600", "3"}, {F.TxtAcCode1.Text, F.TxtAmount1.Text, F.TxtAcCode2.Text})
        F.Close()
    End Sub

    <Fact>
    Public Sub EditingAPaymentLeavesABankEntryOfTheSameNumber()
        LogInDemo(Licensed:=True)
        Parties()
        GlobalData.LedgerType = "PAYMENT"
        Dim F As New FrmLedgerEntry
        F.Show()
        F.TxtAcCode1.Text = "20" : F.TxtAmount1.Text = "500"
        Save(F)
        ' A bank entry with the same number 1 is written straight into the ledger before the
        ' payment is edited.
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'BankEntry',#01-May-2026#,1,12,0,70,'YES')")
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        F.TxtAmount1.Text = "600"
        Save(F)
        ' A balance of 600 rather than 1100 shows that the edit replaced the payment's rows. The
        ' count shows that the bank entry's row was left alone.
        Assert.Equal(600.0, FunModule.GetAcClBal(20, Now.Date.AddDays(1)))
        Assert.Equal(1, CInt(ViewSingleRecord("Select Count(*) from Ledger where EntryType='BankEntry'")))
        F.Close()
    End Sub

    <Fact>
    Public Sub JournalPostsWhenDebitsEqualCreditsAndIsRefusedOtherwise()
        LogInDemo(Licensed:=True)
        Parties()
        GlobalData.LedgerType = "JOURNAL"
        Dim F As New FrmLedger
        F.Show()
        ' Each triple is an account, a side (1 or 2) and an amount. Side 1 totals 300 + 200 = 500
        ' and side 2 totals 400, so the first save is refused.
        For Each L In {({"20", "1", "300"}), ({"11", "1", "200"}), ({"21", "2", "400"})}
            Dim S As String = L(1)
            ' The boxes and add handlers are found by name, so one loop can fill either side.
            F.Controls.Find("TxtAcCode" & S, True)(0).Text = L(0)
            F.Controls.Find("TxtAmount" & S, True)(0).Text = L(2)
            CallPrivate(F, "BtnAdd" & S & "_Click", F, EventArgs.Empty)
        Next
        Save(F)
        Assert.Equal(0, CInt(ViewSingleRecord("Select Count(*) from Ledger")))
        ' Another 100 on side 2 brings it to 500, equal to side 1, and the save then posts four
        ' rows.
        F.TxtAcCode2.Text = "7" : F.TxtAmount2.Text = "100"
        CallPrivate(F, "BtnAdd2_Click", F, EventArgs.Empty)
        Save(F)
        Assert.Equal(4, CInt(ViewSingleRecord("Select Count(*) from Ledger where EntryType='JOURNAL'")))
        Assert.Equal(500.0, CDbl(ViewSingleRecord("Select Sum(DR) from Ledger where EntryType='JOURNAL'")))
        Assert.Equal(500.0, CDbl(ViewSingleRecord("Select Sum(CR) from Ledger where EntryType='JOURNAL'")))
        F.Close()
    End Sub

    <Fact>
    Public Sub BankDepositIsNumberedPerTypeAndReopensWithItsCashAccount()
        LogInDemo(Licensed:=True)
        ' A payment numbered 1 is already in the ledger, so the bank deposit's own number 1 shows
        ' that numbering is counted per entry type.
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'PAYMENT',#01-May-2026#,1,11,10,0,'YES')")
        GlobalData.LedgerType = "BankEntry"
        Dim F As New FrmBankEntry
        F.Show()
        F.CmbCashBank.Text = "DEPOSIT"
        F.TxtAcCode1.Text = "12" : F.TxtAmount1.Text = "1000"
        Save(F)
        Dim B = Rows("Select Ac_ID, Amount, TrascType from BankEntry where EntryType='BankEntry'")
        Assert.Equal(1, B.Rows.Count)
        Assert.Equal("DEPOSIT", B.Rows(0)("TrascType"))
        Assert.Equal(2, CInt(ViewSingleRecord("Select Count(*) from Ledger where EntryNo=1 and EntryType='BankEntry'")))
        ' Depositing 1000 credits account 3 and debits account 12 by the same amount.
        Assert.Equal(-1000.0, FunModule.GetAcClBal(3, Now.Date.AddDays(1)))
        Assert.Equal(1000.0, FunModule.GetAcClBal(12, Now.Date.AddDays(1)))
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        ' The reopened deposit shows account 12 on side 1 and account 3 on side 2.
        Assert.Equal({"12", "3"}, {F.TxtAcCode1.Text, F.TxtAcCode2.Text})
        ' A withdrawal shows the account 2 group that a deposit hides.
        F.CmbCashBank.Text = "WITHDRAWAL"
        Assert.True(F.GBToBy.Visible)
        F.Close()
    End Sub

    <Fact>
    Public Sub ContraMovesMoneyAndAReopenedOneIsChangedInPlace()
        LogInDemo(Licensed:=True)
        Dim F As New FrmContraEntry
        F.Show()
        ' Saved with no accounts chosen, it is refused and nothing is posted.
        F.TxtAmount1.Text = "250"
        ' Saving with only an amount returns the "Select Account 1" message, and the ledger stays
        ' empty.
        Assert.Contains("Select Account 1", DismissingMessages(Sub() CallPrivate(F, "BtnSave_Click", F, EventArgs.Empty)))
        Assert.False(RowStatus("Select * from Ledger"))
        F.TxtAcCode1.Text = "3" : F.TxtAcCode2.Text = "12" : F.TxtAmount1.Text = "250"
        Save(F)
        Assert.Equal(-250.0, FunModule.GetAcClBal(3, Now.Date.AddDays(1)))
        Assert.Equal(250.0, FunModule.GetAcClBal(12, Now.Date.AddDays(1)))
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        F.TxtAmount1.Text = "300"
        Save(F)
        ' After the edit to 300 there are still two contra rows, and account 12 stands at 300, not
        ' 550.
        Assert.Equal(2, CInt(ViewSingleRecord("Select Count(*) from Ledger where EntryNo=1 and EntryType='CONTRA'")))
        Assert.Equal(300.0, FunModule.GetAcClBal(12, Now.Date.AddDays(1)))
        F.Close()
    End Sub

    <Fact>
    Public Sub DebitNotePostsAndReopens()
        LogInDemo(Licensed:=True)
        Parties()
        GlobalData.LedgerType = "DebitNote"
        Dim F As New FrmLedgerEntryNew
        F.Show()
        F.TxtAcCode1.Text = "20" : F.TxtAcCode2.Text = "1" : F.TxtAmount1.Text = "75"
        Save(F)
        ' The note debits the supplier 75 and credits account 1 the same 75.
        Assert.Equal(75.0, FunModule.GetAcClBal(20, Now.Date.AddDays(1)))
        Assert.Equal(-75.0, FunModule.GetAcClBal(1, Now.Date.AddDays(1)))
        GlobalData.ReturnValue = "1"
        CallPrivate(F, "DisplayRecord")
        Assert.Equal("20", F.TxtAcCode1.Text)
        Assert.Equal("75", F.TxtAmount1.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub PettyCashOfTwoParticularsPostsEachAndCreditsCash()
        LogInDemo(Licensed:=True)
        Dim F As New FrmPettyCash
        F.Show()
        ' Each pair is a particular and an amount. Every one is added as its own line before the
        ' single save.
        For Each P In {({"Tea", "40"}), ({"Stamps", "60"})}
            F.CmbParticular.Text = P(0) : F.TxtAmount1.Text = P(1)
            CallPrivate(F, "BtnAdd1_Click", F, EventArgs.Empty)
        Next
        Save(F)
        Assert.Equal(2, Rows("Select * from PettyCash where EntryNo=1").Rows.Count)
        ' Two particulars give two debit rows and one cash credit row, which makes three.
        Assert.Equal(3, Rows("Select * from Ledger where EntryType='PETTY CASH' and RefNo=1").Rows.Count)
        Assert.Equal(-100.0, FunModule.GetAcClBal(3, Now.Date.AddDays(1)))
        ' Both particulars post to the MissExp account, so it holds 40 + 60 = 100 and cash is
        ' credited 100.
        Assert.Equal(100.0, FunModule.GetAcClBal(GlobalData.MissExp, Now.Date.AddDays(1)))
        F.Close()
    End Sub

    <Fact>
    Public Sub StockTransferMovesStockBetweenGodowns()
        LogInDemo(Licensed:=True)
        Items()
        Dim F As New FrmStockTransfer
        F.Show()
        F.CmbFromGodown.Text = "MAIN" : F.CmbToGodown.Text = "SHOP"
        ' The current-stock label is set by hand to 100, the opening stock in MAIN.
        F.TxtITemID.Text = "1" : F.TxtQty.Text = "30" : F.LblCrStock.Text = "100" : F.TxtRate.Text = "50" : F.TxtSysBatchNo.Text = "1"
        DismissingMessages(Sub() CallPrivate(F, "BtnAdd_Click", F, EventArgs.Empty))
        Save(F)
        Assert.Equal(1, Rows("Select * from ItemTransfer where FromGodown='MAIN' and ToGodown='SHOP'").Rows.Count)
        ' Moving 30 leaves 70 in MAIN and puts 30 in SHOP.
        Assert.Equal(70.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "MAIN"))
        Assert.Equal(30.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "SHOP"))
        ' Two lines of 40 against the 70 left: each passes alone, and all 80 move.
        F.CmbFromGodown.Text = "MAIN" : F.CmbToGodown.Text = "SHOP"
        For Each Qty In {"40", "40"}
            F.TxtITemID.Text = "1" : F.TxtQty.Text = Qty : F.LblCrStock.Text = "70" : F.TxtRate.Text = "50" : F.TxtSysBatchNo.Text = "1"
            DismissingMessages(Sub() CallPrivate(F, "BtnAdd_Click", F, EventArgs.Empty))
        Next
        Save(F)
        ' Both lines pass against the 70 shown, so all 80 move: MAIN goes to −10 and SHOP to 110.
        Assert.Equal(-10.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "MAIN"))
        Assert.Equal(110.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "SHOP"))
        F.Close()
    End Sub

    <Fact>
    Public Sub ABatchSentBackCountsInFullAndASaleBeyondTheBatchesIsBookedWhole()
        LogInDemo(Licensed:=True)
        Items()
        Parties()
        ' Each triple is a from godown, a to godown and a quantity: 30 goes to SHOP, then 5 comes
        ' back.
        For Each T In {({"MAIN", "SHOP", "30"}), ({"SHOP", "MAIN", "5"})}
            Dim F As New FrmStockTransfer
            F.Show()
            F.CmbFromGodown.Text = T(0) : F.CmbToGodown.Text = T(1)
            F.TxtITemID.Text = "1" : F.TxtQty.Text = T(2) : F.LblCrStock.Text = "100" : F.TxtRate.Text = "50" : F.TxtSysBatchNo.Text = "1"
            DismissingMessages(Sub() CallPrivate(F, "BtnAdd_Click", F, EventArgs.Empty))
            Save(F)
            F.Close()
        Next
        ' MAIN's batch quantity is 100 − 30 + 5 = 75. The 5 sent back counts in full.
        Assert.Equal("75", ViewSingleRecord("Select Qty from SysBatchWiseStock where Godown='MAIN'"))
        ' Two lines of 40 against 75: each passes alone, and all 80 are booked out.
        Dim S As FrmTransaction = TransactionTests.Open("Credit Sale")
        TransactionTests.AddLine(S, 1, 40, 60)
        TransactionTests.AddLine(S, 1, 40, 60)
        TransactionTests.Save(S, 21)
        S.Close()
        ' Two sale lines of 40 are both booked against the 75, so MAIN drops 80 to −5.
        Assert.Equal(-5.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "MAIN"))
    End Sub

    <Fact>
    Public Sub UnitConvertTakesOneItemOutAndBringsTheOtherIn()
        LogInDemo(Licensed:=True)
        Items()
        Dim F As New FrmUnitConvert
        F.Show()
        F.TxtITemID.Text = "1" : F.TxtQty.Text = "2" : F.TxtRate.Text = "50" : F.TxtSysBatchNo.Text = "1"
        F.TxtItemIDTo.Text = "2" : F.TxtQtyTo.Text = "100"
        Save(F)
        ' Two of item 1 go out and 100 of item 2 come in.
        Assert.Equal(98.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "MAIN"))
        Assert.Equal(100.0, FunModule.GetItemClBal(2, Now.Date.AddDays(1), "MAIN"))
        ' The incoming rate is the outgoing value spread over the new quantity: 2×50 / 100 = 1.
        Assert.Equal(1.0, CDbl(ViewSingleRecord("Select Rate from ItemStock where ITEM_ID=2")))
        F.Close()
    End Sub

    <Fact>
    Public Sub ProductionConsumesItsBillOfMaterialsAndStocksTheProduct()
        LogInDemo(Licensed:=True)
        Items()
        ' Each unit of item 2 needs 3 of item 1.
        ExecuteCmd("Insert into BOM(ForItemID,SrNo,ItemID,Qty) values(2,1,1,3)")
        ExecuteCmd("Insert into AssetMast(AssetCode,AssetName) values(1,'Mixer')")
        Dim F As New FrmProduction
        F.Show()
        F.TxtItemID1.Text = "2" : F.TxtProduceQty.Text = "10" : F.TxtMCode.Text = "1" : F.TxtOpCode.Text = "11"
        ' Works out the raw material lines from the BOM before the save.
        CallPrivate(F, "CalculateRowMaterial")
        Save(F)
        ' Producing 10 uses 10×3 = 30 of item 1, leaving 70, and puts 10 of item 2 into stock.
        Assert.Equal(70.0, FunModule.GetItemClBal(1, Now.Date.AddDays(1), "MAIN"))
        Assert.Equal(10.0, FunModule.GetItemClBal(2, Now.Date.AddDays(1), "MAIN"))
        F.Close()
    End Sub

    <Fact>
    Public Sub VoucherPrintHandsTheRowsToTheViewer()
        LogInDemo(Licensed:=True)
        Parties()
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'RECEIPT',#01-May-2026#,1,21,0,800,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,2,'RECEIPT',#01-May-2026#,1,3,800,0,'YES')")
        GlobalData.ReturnValue = "1" : GlobalData.LedgerType = "RECEIPT"
        Dim F As New FrmRptPrintLedger
        F.Show()
        Dim Doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = F.CRV1.ReportSource
        ' The viewer's first data row carries the customer's name from AcMaster, and the amount
        ' parameter carries the 800.
        Assert.Equal("Sita Stores", Doc.DataSource.Rows(0)("Account_Name"))
        Assert.Equal(800.0, CDbl(Doc.ParameterValues("TxtLedgerAmount")))
        F.Close()
        GlobalData.ReturnValue = "" : GlobalData.LedgerType = ""
    End Sub

    <Fact>
    Public Sub BankEntryPrintLeavesOutOtherVouchersOfTheSameNumber()
        LogInDemo(Licensed:=True)
        ' A payment with the same number 1 is written beside the two bank entry rows.
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'PAYMENT',#01-May-2026#,1,11,600,0,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,1,'BankEntry',#01-May-2026#,1,12,1000,0,'YES')")
        ExecuteCmd("Insert into Ledger(EntryNo,SrNo,EntryType,EntryDate,RefNo,Ac_ID,DR,CR,IsClere) values(1,2,'BankEntry',#01-May-2026#,1,3,0,1000,'YES')")
        GlobalData.ReturnValue = "1" : GlobalData.LedgerType = "BankEntry"
        Dim F As New FrmRptPrintLedger
        F.Show()
        Dim Doc As CrystalDecisions.CrystalReports.Engine.ReportDocument = F.CRV1.ReportSource
        ' Only the two bank entry rows reach the viewer, with an amount of 1000.
        Assert.Equal(2, Doc.DataSource.Rows.Count)
        Assert.Equal(1000.0, CDbl(Doc.ParameterValues("TxtLedgerAmount")))
        F.Close()
        GlobalData.ReturnValue = "" : GlobalData.LedgerType = ""
    End Sub
End Class
