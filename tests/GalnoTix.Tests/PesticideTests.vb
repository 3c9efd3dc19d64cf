Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>The pesticide sale (FrmTranPesticide) on items made in the pesticide item master.</summary>
Public Class PesticideTests

    ''' <summary>Two pesticide items through FrmItemMastPestisize: 10 in stock each in MAIN, 18% GST
    ''' inclusive in the credit sale rate 118; and a debtor, account 14.</summary>
    Private Shared Sub SeedItems()
        ' Each of the two items gets its own form instance, so the two saves do not share form
        ' state; the first letter of the name becomes the item code, giving codes S and D.
        For Each Name As String In {"Spray A", "Dust B"}
            Dim M As New FrmItemMastPestisize
            M.Show()
            M.TxtItemCode.Text = Left(Name, 1) : M.TxtItemName.Text = Name : M.TxtMRKBY.Text = "Agro " & Name : M.CmbUnit.Text = "LTR"
            ' Credit rate 118 with 9% + 9% inside works out to 118 / 1.18 = 100 before tax and 9 +
            ' 9 of GST, which the later tests rely on.
            M.TxtMRP.Text = "120" : M.TxtCreditSaleRate.Text = "118" : M.TxtVatinPer.Text = "9" : M.TxtExpinPer.Text = "9"
            ' Ten inward at rate 80 into MAIN gives each item an opening batch of 10, the starting
            ' figure for every stock assertion below.
            M.CmbMaintainStock.Text = "YES" : M.CmbGodown.Text = "MAIN" : M.TxtInWard.Text = "10" : M.TxtRate.Text = "80"
            DismissingMessages(Sub() M.BtnSave.PerformClick())
            M.Close()
        Next
        ' The debtor is written straight to AcMaster rather than through a form, with a zero DR
        ' opening so ledger sums in the tests come only from the bills.
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(14,'Kisan Kendra','Sundry Debtors',0,'DR')")
    End Sub

    Private Shared Function Stock(Item As Integer) As Double
        ' Val turns the summed quantity into a Double and gives 0 when the sum comes back empty,
        ' so an item with no batch rows reads as zero stock.
        Return Val(ViewSingleRecord("Select Sum(Qty) from SysBatchWiseStock where Item_ID=" & Item))
    End Function

    ''' <summary>Picks the item as the search would, takes its first batch and adds the line.</summary>
    Private Shared Sub AddLine(F As FrmTranPesticide, Item As Integer, Qty As String, Pest As String, Crop As String)
        ' ReturnValue is set just before GetItemInfo so the form picks this item; it has to be set
        ' again before every lookup because the next line reuses the same global.
        ReturnValue = Item
        CallPrivate(F, "GetItemInfo")
        ' Enter on the stock grid takes its current row, which is the first batch shown, as the
        ' batch for the line.
        CallPrivate(F, "DGVStock_KeyDown", F.DGVStock, New KeyEventArgs(Keys.Enter))
        F.TxtQty.Text = Qty : F.txtPest.Text = Pest : F.txtcrop.Text = Crop
        ' Leaving the quantity box is triggered by hand so the line amounts are worked out before
        ' BtnAdd reads them.
        CallPrivate(F, "TxtQty_Leave", F.TxtQty, EventArgs.Empty)
        F.BtnAdd.PerformClick()
    End Sub

    Private Shared Function OpenSale() As FrmTranPesticide
        TransactionType = "Pesticide Sale"
        ' The default form instance from My.Forms is used rather than a new one; TransactionType
        ' is set first so the form opens as a pesticide sale.
        Dim F As FrmTranPesticide = GalnoTix.My.MyProject.Forms.FrmTranPesticide
        F.Show()
        Return F
    End Function

    <Fact>
    Public Sub SaleLowersStockPostsLedgerAndIsChangedOnReopen()
        LogInDemo(Licensed:=True)
        SeedItems()
        Dim F As FrmTranPesticide = OpenSale()
        Try
            F.TxtAcID.Text = "14" : F.TxtAccountName.Text = "Kisan Kendra"
            AddLine(F, 1, "2", "Aphids", "Cotton")
            AddLine(F, 2, "1", "Mites", "Chilli")
            ' Columns 29, 30 and 31 of the first grid row hold the marketed-by text from the item
            ' master and the pest and crop typed for the line.
            Assert.Equal({"Agro Spray A", "Aphids", "Cotton"}, {29, 30, 31}.Select(Function(C) F.DGV1.Rows(0).Cells(C).Value.ToString))
            ' A line with no item is refused.
            Assert.Single(DismissingMessages(Sub() F.BtnAdd.PerformClick()))
            Assert.Equal(2, F.DGV1.Rows.Count)
            DismissingMessages(Sub() F.BtnSave1.PerformClick())

            ' Each item started at 10: 10 - 2 = 8 for the first and 10 - 1 = 9 for the second.
            Assert.Equal(8.0, Stock(1))
            Assert.Equal(9.0, Stock(2))
            ' Party debited 354 (3 x 118), sale 300 and GST 54 credited.
            Assert.Equal("354", ViewSingleRecord("Select Sum(DR) from Ledger where RefNo=1 and Ac_ID=14"))
            ' Sale account credit is 354 / 1.18 = 300, the taxable part of the three units at 118.
            Assert.Equal("300", ViewSingleRecord("Select Sum(CR) from Ledger where RefNo=1 and Ac_ID=" & GlobalData.SaleAc))
            ' Whatever accounts take the GST, total debits and credits for the bill must match.
            Assert.Equal(ViewSingleRecord("Select Sum(DR) from Ledger where RefNo=1"), ViewSingleRecord("Select Sum(CR) from Ledger where RefNo=1"))

            ' Opened again, the first line goes up to 5 and the bill is saved over itself.
            ReturnValue = "1"
            ' ReturnValue "1" makes DisplayRecord load bill 1 back into the same form; the second
            ' line keeps its item as row 1.
            CallPrivate(F, "DisplayRecord")
            Assert.Equal("Agro Dust B", F.DGV1.Rows(1).Cells(29).Value.ToString)
            F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells(2)
            ' F2 on a cell of the first row takes that line back into the entry boxes for editing.
            CallPrivate(F, "DGV1_KeyDown", F.DGV1, New KeyEventArgs(Keys.F2))
            ' Inclusive GST stays ticked, so the rate box takes back the rate with tax.
            Assert.Equal("118", F.TxtRate.Text)
            F.TxtQty.Text = "5"
            CallPrivate(F, "TxtQty_Leave", F.TxtQty, EventArgs.Empty)
            ' Adding again replaces the edited line rather than appending, since the saved bill
            ' still has only two detail rows.
            F.BtnAdd.PerformClick()
            DismissingMessages(Sub() F.BtnSave1.PerformClick())
        Finally
            F.Close()
        End Try
        ' One master row after two saves shows the second save overwrote bill 1 instead of making
        ' bill 2.
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from TransactionMast"))
        Assert.Equal("2", ViewSingleRecord("Select Count(*) from TransactionDetail where UTNO=1"))
        ' Stock falls to 10 - 5 = 5, not 8 - 5 = 3, so the old outward of 2 was dropped when the
        ' bill was saved again.
        Assert.Equal(5.0, Stock(1))
        Assert.Equal(9.0, Stock(2))
        ' 5 x 118 with GST inside and 118 give 708.
        Assert.Equal("708", ViewSingleRecord("Select GrossAmount from TransactionMast where UTNO=1"))
        ' The party debit is rewritten to the new gross, 5 x 118 + 1 x 118 = 708, rather than
        ' added to the old 354.
        Assert.Equal("708", ViewSingleRecord("Select Sum(DR) from Ledger where RefNo=1 and Ac_ID=14"))
    End Sub

    <Fact>
    Public Sub SavingABillLeavesAVoucherOfTheSameNumber()
        LogInDemo(Licensed:=True)
        SeedItems()
        ' LedgerType picks the receipt series for FrmLedgerEntry; the receipt is saved before the
        ' bill so both get number 1 in their own series.
        GlobalData.LedgerType = "RECEIPT"
        Dim V As New FrmLedgerEntry
        V.Show()
        V.TxtAcCode1.Text = "14" : V.TxtAmount1.Text = "100"
        DismissingMessages(Sub() CallPrivate(V, "BtnSave_Click", V, EventArgs.Empty))
        V.Close()
        Dim F As FrmTranPesticide = OpenSale()
        Try
            F.TxtAcID.Text = "14" : F.TxtAccountName.Text = "Kisan Kendra"
            AddLine(F, 1, "1", "", "")
            DismissingMessages(Sub() F.BtnSave1.PerformClick())
        Finally
            F.Close()
        End Try
        ' The receipt posts two ledger rows with RefNo 1, and both must still be there after the
        ' sale with the same number is saved.
        Assert.Equal("2", ViewSingleRecord("Select Count(*) from Ledger where RefNo=1 and EntryType='RECEIPT'"))
        Assert.NotEqual("0", ViewSingleRecord("Select Count(*) from Ledger where RefNo=1 and EntryType='Pesticide Sale'"))
    End Sub

    <Fact>
    Public Sub InclusiveBillWithALineDiscountBalances()
        LogInDemo(Licensed:=True)
        SeedItems()
        Dim F As FrmTranPesticide = OpenSale()
        Try
            F.TxtAcID.Text = "14" : F.TxtAccountName.Text = "Kisan Kendra"
            ' 3 at 1293 with GST inside and 10% off: 3879 in all, split 3287.29 + 295.86 + 295.85.
            ReturnValue = 1
            CallPrivate(F, "GetItemInfo")
            CallPrivate(F, "DGVStock_KeyDown", F.DGVStock, New KeyEventArgs(Keys.Enter))
            ' 3 x 1293 = 3879 gross with tax inside; the rate is typed directly, so no rate-leave
            ' step is run here.
            F.TxtQty.Text = "3" : F.TxtRate.Text = "1293" : F.TxtDisPer.Text = "10"
            F.BtnAdd.PerformClick()
            ' 3879 / 1.18 = 3287.288 gives a taxable 3287.29, leaving 591.71 of GST; halving it at
            ' 295.855 and rounding both would give 591.72, so the second half takes the remainder
            ' 295.85 and the line still totals 3879.
            Assert.Equal({"3287.29", "365.24", "295.86", "295.85"}, {18, 21, 23, 25}.Select(Function(C) F.DGV1.Rows(0).Cells(C).Value.ToString))
            DismissingMessages(Sub() F.BtnSave1.PerformClick())
        Finally
            F.Close()
        End Try
        Dim T As DataRow = ViewRecord("Select Sum(DR), Sum(CR) from Ledger where RefNo=1")
        ' Sums are compared after rounding to two places because floating sums of the split
        ' amounts can differ in the last bits.
        Assert.Equal(Math.Round(CDbl(T(0)), 2), Math.Round(CDbl(T(1)), 2))
        Assert.Equal("3879", ViewSingleRecord("Select Sum(DR) from Ledger where RefNo=1 and Ac_ID=14"))
    End Sub

    <Fact>
    Public Sub InclusiveRateSplitsTheGstAndTheGrossRoundsToRupees()
        LogInDemo(Licensed:=True)
        SeedItems()
        Dim F As FrmTranPesticide = OpenSale()
        Try
            ' 3 at 118 with 9% + 9% inside: 300 before tax, 27 and 27 of GST.
            AddLine(F, 1, "3", "", "")
            ' Columns 16, 18, 23, 25 and 26 are rate, taxable amount, the two GST halves and line
            ' total: 118 / 1.18 = 100, 3 x 100 = 300, 9% of 300 = 27 each, 300 + 54 = 354.
            Assert.Equal({"100.00", "300.00", "27.00", "27.00", "354"}, {16, 18, 23, 25, 26}.Select(Function(C) F.DGV1.Rows(0).Cells(C).Value.ToString))
            ' Without inclusive GST, 3 at 10.55 is 31.65 and 2.85 + 2.85 of GST on top.
            F.ChkInclusiveGST.Checked = False
            ReturnValue = 2
            CallPrivate(F, "GetItemInfo")
            CallPrivate(F, "DGVStock_KeyDown", F.DGVStock, New KeyEventArgs(Keys.Enter))
            F.TxtQty.Text = "3" : F.TxtRate.Text = "10.55"
            CallPrivate(F, "TxtRate_Leave", F.TxtRate, EventArgs.Empty)
            F.BtnAdd.PerformClick()
            ' 3 x 10.55 = 31.65, and 9% of it is 2.8485, rounded to 2.85 per half; 31.65 + 5.70 =
            ' 37.35.
            Assert.Equal({"31.65", "2.85", "2.85", "37.35"}, {18, 23, 25, 26}.Select(Function(C) F.DGV1.Rows(1).Cells(C).Value.ToString))
            Assert.Equal("391.35", F.TxtTotalAmount.Text)
            ' Bill total 354 + 37.35 = 391.35; the round-off of -0.35 brings the gross to whole
            ' rupees, 391.00.
            Assert.Equal("-0.35", F.TxtRoundOf.Text)
            Assert.Equal("391.00", F.TxtGrossAmount.Text)
            ' With 10% off 3 at 10, the GST is on the 27 left after the discount.
            ReturnValue = 2
            CallPrivate(F, "GetItemInfo")
            CallPrivate(F, "DGVStock_KeyDown", F.DGVStock, New KeyEventArgs(Keys.Enter))
            F.TxtQty.Text = "3" : F.TxtRate.Text = "10" : F.TxtDisPer.Text = "10"
            CallPrivate(F, "TxtRate_Leave", F.TxtRate, EventArgs.Empty)
            F.BtnAdd.PerformClick()
            ' 3 x 10 = 30 less 10% discount (3.00) leaves 27; 9% of 27 is 2.43 per half, so the
            ' line is 27 + 4.86 = 31.86.
            Assert.Equal({"27.00", "3.00", "2.43", "2.43", "31.86"}, {18, 21, 23, 25, 26}.Select(Function(C) F.DGV1.Rows(2).Cells(C).Value.ToString))
        Finally
            F.Close()
        End Try
    End Sub

    <Fact>
    Public Sub ABillFromASaleOrderTakesItsQuantityOutOfTheBatchItNames()
        LogInDemo(Licensed:=True)
        SeedItems()
        ' A second batch B3 of 10 is added beside the seeded batch, so item 1 has two batches to
        ' tell apart in the stock grid.
        ExecuteCmd("Insert into ItemStock(SrNo,TrEntryNo,TrEntryType,SubTrNo,SysBatchNo,ITEM_ID,TDate,InWard,OutWard,Rate,Godown,Batch_No) values(9,9,'ITEM_MASTER',0,9,1,#01-Apr-2026#,10,0,80,'MAIN','B3')")
        Dim O As FrmTransaction = TransactionTests.Open("Sale Order")
        O.TxtBatchNo.Text = "B3"
        ' The sale order line takes 3 of item 1 at 100 from batch B3, named in the order's batch
        ' box.
        TransactionTests.AddLine(O, 1, 3, 100)
        TransactionTests.Save(O, 14)
        O.Close()
        Dim F As FrmTranPesticide = OpenSale()
        Try
            F.TxtAcID.Text = "14" : F.TxtAccountName.Text = "Kisan Kendra"
            ' Picking the first order number fills the bill from that order before it is saved.
            F.CmbOrderNo.SelectedIndex = 0
            DismissingMessages(Sub() F.BtnSave1.PerformClick())
            ' The next bill's stock grid shows batch B3 3 lower and the older batch as it was.
            ReturnValue = 1
            CallPrivate(F, "GetItemInfo")
            ' Row 0 is the seeded batch still at 10 and row 1 is B3 at 10 - 3 = 7, so the bill
            ' drew only from the batch the order named.
            Assert.Equal({10.0, 7.0}, {0, 1}.Select(Function(R) Val(F.DGVStock.Rows(R).Cells(1).Value.ToString)))
        Finally
            F.Close()
        End Try
    End Sub
End Class
