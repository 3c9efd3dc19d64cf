Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>Purchase and sale documents through FrmTransaction's own save.</summary>
Public Class TransactionTests

    ''' <summary>
    ''' Sets the shared transaction type before the form is shown, so the form has it in place when
    ''' it loads. The inclusive-GST box is then cleared, so every rate is taken as exclusive unless
    ''' a test checks it again.
    ''' </summary>
    Friend Shared Function Open(TrType As String) As FrmTransaction
        GlobalData.TransactionType = TrType
        Dim F As FrmTransaction = GalnoTix.My.MyProject.Forms.FrmTransaction
        F.Show()
        F.ChkInclusiveGST.Checked = False
        Return F
    End Function

    ''' <summary>
    ''' Logs in as demo but then clears the demo flag. It adds one godown, items 1 and 2, and
    ''' accounts 101 (creditor), 102 (debtor) and 103 (an indirect expense that the freight charge
    ''' lines name).
    ''' </summary>
    Private Sub LogInWithMasters()
        LogInDemo()
        GlobalData.IsDemo = False
        ExecuteCmd("Insert into GodownMast(Godown) values('Main')")
        ExecuteCmd("Insert into ItemMast(ITEM_ID,Item_Code,Item_Name,Unit) values(1,'P1','Pen','NOS')")
        ExecuteCmd("Insert into ItemMast(ITEM_ID,Item_Code,Item_Name,Unit) values(2,'B1','Book','NOS')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(101,'Supplier','Sundry Creditors',0,'CR')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(102,'Customer','Sundry Debtors',0,'DR')")
        ExecuteCmd("Insert into AcMaster(Ac_ID,Account_Name,Under,Opening_Balance,CRDR) values(103,'Freight','Indirect Expenses',0,'DR')")
    End Sub

    ''' <summary>
    ''' Enters one item line the way the screen does. The same GstHalf goes into both the VAT and
    ''' the Exp percent boxes, so 9 here means 18% in all. The line total comes from the form's own
    ''' private CalculateTotal and is formatted to two places before Add is pressed, with any
    ''' message boxes dismissed.
    ''' </summary>
    Friend Shared Sub AddLine(F As FrmTransaction, Item As Integer, Qty As Double, Rate As Double, Optional GstHalf As Double = 0)
        F.TxtITemID.Text = Item
        F.TxtQty.Text = Qty
        F.TxtRate.Text = Rate
        F.TxtVATPer.Text = GstHalf
        F.TxtExpPer.Text = GstHalf
        F.TxtTotal.Text = Format(CallPrivate(F, "CalculateTotal"), "0.00")
        DismissingMessages(Sub() F.BtnAdd.PerformClick())
    End Sub

    ''' <summary>A line of the charge panel, as typed and entered.</summary>
    Private Sub AddCharge(F As FrmTransaction, Btn As Button, Name As String, PM As String, Taxable As String, Per As String)
        ' The panel's add button is clicked first, so the fields typed below belong to a new
        ' charge line.
        Btn.PerformClick()
        F.CmbTax.Text = Name
        F.CmbPM.Text = PM
        ' The taxable figure goes into both the taxable and the amount boxes. The leave handler of
        ' the percent box and an Enter key press on the amount box then work out and enter the
        ' line, as they would for a user.
        F.txttaxAmt.Text = Taxable
        F.TxtPer.Text = Per
        F.TxtAmt.Text = Taxable
        CallPrivate(F, "TxtPer_Leave", F.TxtPer, EventArgs.Empty)
        CallPrivate(F, "TxtAmt_KeyPress", F.TxtAmt, New KeyPressEventArgs(Chr(13)))
    End Sub

    ''' <summary>
    ''' Sets the party by ID, with the name read from AcMaster, and presses the form's own save. The
    ''' highest UTNO is returned, which is the new bill, or the same number when a reopened bill is
    ''' saved over itself.
    ''' </summary>
    Friend Shared Function Save(F As FrmTransaction, AcID As Integer) As Integer
        F.TxtAcID.Text = AcID
        F.TxtAccountName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & AcID)
        DismissingMessages(Sub() F.BtnSave1.PerformClick())
        Return Val(ViewSingleRecord("Select Max(UTNO) from TransactionMast"))
    End Function

    ''' <summary>
    ''' Net stock of an item across every ItemStock row in every godown: inward less outward.
    ''' </summary>
    Private Function Stock(Item As Integer) As Double
        Return Val(ViewSingleRecord("Select Sum(InWard)-Sum(OutWard) from ItemStock where ITEM_ID=" & Item))
    End Function

    ''' <summary>
    ''' Net posting of one account on one document: positive is a debit and negative is a credit.
    ''' </summary>
    Private Function Posted(UTNO As Integer, AcID As Integer) As Double
        Return Val(ViewSingleRecord("Select Sum(DR)-Sum(CR) from Ledger where RefNo=" & UTNO & " and Ac_ID=" & AcID))
    End Function

    ''' <summary>
    ''' Every ledger row of the document must net to zero. Rounding to two places absorbs
    ''' floating-point remainders.
    ''' </summary>
    Private Sub AssertBalanced(UTNO As Integer)
        Assert.Equal(0.0, Math.Round(Val(ViewSingleRecord("Select Sum(DR)-Sum(CR) from Ledger where RefNo=" & UTNO)), 2))
    End Sub

    <Fact>
    Public Sub CreditPurchaseWithATaxLineRaisesStockAndPostsTheLedger()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50, 9)
        AddLine(F, 2, 5, 100, 9)
        AddCharge(F, F.BtnTaxAdd, "Freight", "+", "100", "18")
        Dim UTNO = Save(F, 101)
        F.Close()
        ' 10×50 + 5×100 = 1000, plus 18% = 1180. Freight of 100 at 18% adds 118, which gives 1298.
        Assert.Equal(1298.0, Val(ViewSingleRecord("Select GrossAmount from TransactionMast where UTNO=" & UTNO)))
        Assert.Equal("2", ViewSingleRecord("Select Count(*) from TransactionDetail where UTNO=" & UTNO))
        Assert.Equal(118.0, Val(ViewSingleRecord("Select Amount from TransactionTaxes where TaxDIs='TAX' and UTNO=" & UTNO)))
        Assert.Equal(10.0, Stock(1))
        Assert.Equal(5.0, Stock(2))
        ' The supplier is credited the whole gross of 1298, and the freight account is debited its
        ' 118.
        Assert.Equal(-1298.0, Posted(UTNO, 101))
        Assert.Equal(118.0, Posted(UTNO, 103))
        AssertBalanced(UTNO)
    End Sub

    <Fact>
    Public Sub CreditSaleWithADiscountAndASaleReturnMoveStockAndPostTheLedger()
        LogInWithMasters()
        ' A purchase of 10 is saved first, so the sale has stock to draw on.
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        Save(F, 101)
        F.Close()

        F = Open("Credit Sale")
        F.ChkInclusiveGST.Checked = False
        AddLine(F, 1, 4, 60)
        AddCharge(F, F.BtnDisAdd, "Discount", "-", "20", "")
        Dim Sale = Save(F, 102)
        F.Close()
        ' 4×60 = 240, less the flat discount of 20, gives 220. Stock falls from 10 to 6.
        Assert.Equal(220.0, Val(ViewSingleRecord("Select GrossAmount from TransactionMast where UTNO=" & Sale)))
        Assert.Equal(6.0, Stock(1))
        Assert.Equal(220.0, Posted(Sale, 102))
        AssertBalanced(Sale)

        F = Open("Sale Return")
        AddLine(F, 1, 1, 60)
        Dim Ret = Save(F, 102)
        F.Close()
        ' Returning 1 brings stock back to 7. The customer is credited the 60.
        Assert.Equal(7.0, Stock(1))
        Assert.Equal(-60.0, Posted(Ret, 102))
        AssertBalanced(Ret)
    End Sub

    <Fact>
    Public Sub SaleOrderIsTakenIntoACreditSaleThroughItsNumber()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 2, 5, 100)
        Save(F, 101)
        F.Close()
        F = Open("Sale Order")
        AddLine(F, 2, 2, 120)
        Dim Order = Save(F, 102)
        F.Close()
        ' Saving the order leaves stock at 5, so an order moves no stock.
        Assert.Equal(5.0, Stock(2))

        F = Open("Credit Sale")
        F.TxtAcID.Text = 102
        ' Choosing the party's first order number fills the grid with that order's one line.
        F.CmbOrderNo.SelectedIndex = 0
        Assert.Equal(1, F.DGV1.Rows.Count)
        Dim Sale = Save(F, 102)
        F.Close()
        Assert.Equal("1", ViewSingleRecord("Select OrderNo from TransactionMast where UTNO=" & Sale))
        ' The sale takes 2 of the 5, leaving 3. The customer is debited 2×120 = 240, and the order
        ' row still exists afterwards.
        Assert.Equal(3.0, Stock(2))
        Assert.Equal(240.0, Posted(Sale, 102))
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from TransactionMast where Tr_Type='Sale Order'"))
        ' A quotation whose item has left the item master is still taken in with Ctrl+Q.
        F = Open("Quotation")
        AddLine(F, 1, 4, 10)
        Dim Quote = Save(F, 102)
        F.Close()
        ' The item is deleted after the quotation is saved, so the quotation line refers to an
        ' item that is no longer in ItemMast.
        ExecuteCmd("Delete from ItemMast where ITEM_ID=1")
        F = Open("Credit Sale")
        MasterTests.Picking(Of FrmList)(Sub() CallPrivate(F, "FrmTransaction_KeyDown", F, New KeyEventArgs(Keys.Control Or Keys.Q)), 0, CStr(Quote))
        ' Cells 1 and 14 of the taken line hold "1" and "4", the item ID and the quantity of the
        ' quotation line.
        Assert.Equal({"1", "4"}, {1, 14}.Select(Function(c) F.DGV1.Rows(0).Cells(c).Value.ToString))
        F.Close()
    End Sub

    <Fact>
    Public Sub ASavedBillFoundThroughFrmListReopensChangesAndSavesOverItself()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        Dim UTNO = Save(F, 101)
        F.Close()
        GlobalData.SearchType = "Credit Purchase"
        Dim L As New FrmList
        L.Show()
        ' Enter on the list's first row puts that bill's UTNO into the shared ReturnValue. The
        ' next Open then loads that bill instead of a blank one.
        CallPrivate(L, "DGV1_KeyDown", L.DGV1, New KeyEventArgs(Keys.Enter))
        Assert.Equal(CStr(UTNO), GlobalData.ReturnValue)
        F = Open("Credit Purchase")
        Assert.Equal(1, F.DGV1.Rows.Count)
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells(1)
        ' F2 on the line takes it back into the entry boxes. The quantity is changed to 12 and the
        ' line is added again.
        CallPrivate(F, "DGV1_KeyDown", F.DGV1, New KeyEventArgs(Keys.F2))
        F.TxtQty.Text = "12"
        F.TxtTotal.Text = Format(CallPrivate(F, "CalculateTotal"), "0.00")
        DismissingMessages(Sub() F.BtnAdd.PerformClick())
        AddLine(F, 2, 3, 100)
        Save(F, 101)
        F.Close()
        ' One bill row and a gross of 12×50 + 3×100 = 900 show that the save replaced the bill
        ' instead of adding a second one. A stock of 12 rather than 22 shows that the old stock
        ' rows went too.
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from TransactionMast"))
        Assert.Equal(900.0, Val(ViewSingleRecord("Select GrossAmount from TransactionMast where UTNO=" & UTNO)))
        Assert.Equal(12.0, Stock(1))
        Assert.Equal(3.0, Stock(2))
        Assert.Equal(-900.0, Posted(UTNO, 101))
    End Sub

    <Fact>
    Public Sub CashOrBankPaidOnABillBalancesAgainstTheParty()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        F.CmbCashBank.Text = "BANK"
        F.TxtCash.Text = "200"
        Dim Purc = Save(F, 101)
        F.Close()
        ' Paying 200 by bank credits the bank account with 200, out of the 500 bill.
        Assert.Equal(-200.0, Posted(Purc, GlobalData.BankAc))
        AssertBalanced(Purc)

        F = Open("Credit Sale")
        AddLine(F, 1, 4, 60)
        F.TxtCash.Text = "100"
        Dim Sale = Save(F, 102)
        F.Close()
        ' Of the 240 sale, 100 is debited to cash, so the customer keeps a net debit of 140.
        Assert.Equal(100.0, Posted(Sale, GlobalData.CashAc))
        Assert.Equal(140.0, Posted(Sale, 102))
        AssertBalanced(Sale)
    End Sub

    <Fact>
    Public Sub AfterASaveTheNextBillStartsWithEmptyTotals()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        Save(F, 101)
        ' After a save, the form moves to the next number and clears its totals for a new bill.
        Assert.Equal("2", F.TxtTNo.Text)
        Assert.Equal("", F.TxtTotalAmount.Text)
        Assert.Equal("", F.TxtGrossAmount.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub ALineWithNoItemIsRefused()
        LogInWithMasters()
        Dim F = Open("Cash Sale")
        F.TxtQty.Text = "1"
        ' With a quantity but no item, Add shows exactly one message and adds no row.
        Dim Msgs = DismissingMessages(Sub() F.BtnAdd.PerformClick())
        Assert.Equal(1, Msgs.Count)
        Assert.Equal(0, F.DGV1.Rows.Count)
        F.Close()
    End Sub

    <Fact>
    Public Sub ChargeAmountIsTheTaxablePlusItsGstAndGrossRoundsToRupees()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        F.TxtTotalAmount.Text = "1000.40"
        ' Charge lines are put straight into the grids. The freight is 100 taxable at 18% on the
        ' net amount, and the discount is a flat 50 off the total amount.
        F.DGVTax.Rows.Add("Freight", "Net Amount", "+", "100.00", "18.00", "0", "")
        F.DGVDis.Rows.Add("Discount", "Total Amount", "-", "50.00", "0.00", "50.00", "")
        CallPrivate(F, "CalculatePer")
        CallPrivate(F, "CalculateGrossAmount")
        ' 100 plus 18% gives a charge amount of 118.00.
        Assert.Equal("118.00", F.DGVTax.Rows(0).Cells(5).Value)
        ' The net is 1000.40 − 50 = 950.40. Adding the 118 gives 1068.40, which is rounded to
        ' 1068.00 with a round-off of −0.40.
        Assert.Equal("950.40", F.TxtNetAmount.Text)
        Assert.Equal("-0.40", F.TxtRoundOf.Text)
        Assert.Equal("1068.00", F.TxtGrossAmount.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub ALineDiscountIsPostedWithTheGrossSoTheBillBalances()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        F.TxtDisPer.Text = "10"
        AddLine(F, 1, 10, 100)
        Dim UTNO = Save(F, 101)
        F.Close()
        ' 10×100 = 1000 less 10% gives 900 owed to the supplier. The purchase account is still
        ' debited the full 1000, and the ledger still balances.
        Assert.Equal(-900.0, Posted(UTNO, 101))
        Assert.Equal(1000.0, Posted(UTNO, GlobalData.PurcAc))
        AssertBalanced(UTNO)
        ' A Dis % typed and left takes the GST on the amount after it: 9% of 90.
        F = Open("Credit Purchase")
        ' 2×50 = 100, less 10%, gives 90, and 9% of that is 8.10.
        F.TxtQty.Text = "2" : F.TxtRate.Text = "50" : F.TxtVATPer.Text = "9" : F.TxtDisPer.Text = "10"
        CallPrivate(F, "TxtDisPer_Leave", F.TxtDisPer, EventArgs.Empty)
        Assert.Equal("8.10", F.TxtVAT.Text)
        ' A total typed before any rate leaves the rate empty.
        F.TxtRate.Text = "" : F.TxtTotal.Text = "100"
        CallPrivate(F, "TxtTotal_Leave", F.TxtTotal, EventArgs.Empty)
        Assert.Equal("", F.TxtRate.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub AWholesaleBillAndReturnsPostTheirIgst()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        Save(F, 101)
        F.Close()
        ' Stock is bought first, so the wholesale bill has something to sell.
        F = Open("WholeSale")
        F.txtIGSTPer.Text = "12"
        AddLine(F, 1, 2, 100)
        Dim UTNO = Save(F, 102)
        F.Close()
        ' 2×100 = 200 plus 12% IGST gives 224, debited to the customer.
        Assert.Equal(224.0, Posted(UTNO, 102))
        AssertBalanced(UTNO)
        F = Open("Purchase Return")
        F.txtIGSTPer.Text = "12"
        AddLine(F, 1, 2, 50)
        UTNO = Save(F, 101)
        F.Close()
        ' 2×50 = 100 plus 12% gives 112, debited back to the supplier on the purchase return.
        Assert.Equal(112.0, Posted(UTNO, 101))
        AssertBalanced(UTNO)
        ' A sale return debits it to the outward tax account, as it does VAT.
        F = Open("Sale Return")
        F.txtIGSTPer.Text = "12"
        AddLine(F, 1, 2, 50)
        UTNO = Save(F, 102)
        F.Close()
        ' The IGST of 12% on 100 is 12, debited to the outward tax account.
        Assert.Equal(12.0, Posted(UTNO, GlobalData.OutwardVatAc))
        AssertBalanced(UTNO)
    End Sub

    <Fact>
    Public Sub ASaleReturnPostsTheAmountOfItsChargeLine()
        LogInWithMasters()
        Dim F = Open("Sale Return")
        AddLine(F, 1, 1, 60)
        AddCharge(F, F.BtnTaxAdd, "Freight", "+", "100", "18")
        Dim UTNO = Save(F, 102)
        F.Close()
        ' The return's freight line of 100 plus 18% posts its 118 as a debit to the freight
        ' account.
        Assert.Equal(118.0, Posted(UTNO, 103))
        AssertBalanced(UTNO)
    End Sub

    <Fact>
    Public Sub InclusiveGstPartsAddUpToTheLineTotal()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        ' The box is checked only after Open, which clears it, so the rates on these lines are
        ' taken as included in the totals.
        F.ChkInclusiveGST.Checked = True
        AddLine(F, 1, 1, 100, 9)
        ' The IGST percent is set after the first line, so only the second line carries it.
        F.txtIGSTPer.Text = "12"
        AddLine(F, 2, 1, 480)
        ' 100 including 18% gives a base of 100/1.18 = 84.75. The 15.25 of tax is split 7.63 and
        ' 7.62, so the parts add back to exactly 100.
        Assert.Equal({"84.75", "7.63", "7.62", "100"}, {18, 23, 25, 28}.Select(Function(c) F.DGV1.Rows(0).Cells(c).Value.ToString))
        ' 480 including 12% IGST gives a base of 480/1.12 = 428.57 and IGST of 51.43.
        Assert.Equal({"428.57", "51.43", "480"}, {18, 27, 28}.Select(Function(c) F.DGV1.Rows(1).Cells(c).Value.ToString))
        ' A line taken back with F2 and added again keeps its total.
        F.DGV1.CurrentCell = F.DGV1.Rows(0).Cells(1)
        CallPrivate(F, "DGV1_KeyDown", F.DGV1, New KeyEventArgs(Keys.F2))
        F.TxtTotal.Text = Format(CallPrivate(F, "CalculateTotal"), "0.00")
        DismissingMessages(Sub() F.BtnAdd.PerformClick())
        ' A line taken back with F2 and added again still totals 100, so its GST is not added on
        ' top a second time.
        Assert.Equal("100", F.DGV1.Rows(0).Cells(28).Value.ToString)
        Dim UTNO = Save(F, 101)
        F.Close()
        AssertBalanced(UTNO)
    End Sub

    <Fact>
    Public Sub ABillTakenFromADcKeepsItsDcNumberWhenReopenedAndSavedAndMovesStockOnce()
        LogInWithMasters()
        Dim F = Open("Credit Purchase")
        AddLine(F, 1, 10, 50)
        Save(F, 101)
        F.Close()
        ' The challan takes 3 of the 10 bought.
        F = Open("Sale Delivery Challan")
        AddLine(F, 1, 3, 60)
        Save(F, 102)
        F.Close()
        F = Open("Credit Sale")
        F.TxtAcID.Text = 102
        ' The party's first challan fills the sale.
        F.CmbDCNo.SelectedIndex = 0
        Dim Sale = Save(F, 102)
        F.Close()
        ' Setting ReturnValue to the sale's number makes the next Open reload that sale.
        GlobalData.ReturnValue = Sale
        F = Open("Credit Sale")
        Assert.Equal("1", F.CmbDCNo.Text)
        Save(F, 102)
        F.Close()
        Assert.Equal("1", ViewSingleRecord("Select DCNo from TransactionMast where UTNO=" & Sale))
        ' A stock of 7 after the sale and its re-save means the challan's 3 left stock only once.
        Assert.Equal(7.0, Stock(1))
    End Sub

    <Fact>
    Public Sub FixedTaxesOfTheTypeAndItemTypeApplyToANewBill()
        LogInWithMasters()
        ExecuteCmd("Insert into ItemTypeMast(ItemType) values('General')")
        ' Both fixed charges apply to Cash Purchase bills of item type General: a 2% discount on
        ' the total and a 5% tax on the net.
        ExecuteCmd("Insert into FixTaxes(SrNo,Particular,ParticularOn,PM,Per,Amount,TaxDIs,TaxDisFor,ItemType) values(1,'Festival Disc','Total Amount','-',2,0,'DIS','Cash Purchase','General')")
        ExecuteCmd("Insert into FixTaxes(SrNo,Particular,ParticularOn,PM,Per,Amount,TaxDIs,TaxDisFor,ItemType) values(2,'GST Received','Net Amount','+',5,0,'TAX','Cash Purchase','General')")
        Dim F = Open("Cash Purchase")
        AddLine(F, 1, 1, 150)
        ' 2% of 150 is 3.00. The tax is 5% of the net of 147, which is 7.35.
        Assert.Equal("3.00", F.DGVDis.Rows(0).Cells(5).Value)
        Assert.Equal("7.35", F.DGVTax.Rows(0).Cells(5).Value)
        ' Taking the round-off back out of the gross leaves 150 − 3 + 7.35 = 154.35.
        Assert.Equal(154.35, Val(F.TxtGrossAmount.Text) - Val(F.TxtRoundOf.Text), 2)
        F.Close()
    End Sub

    <Fact>
    Public Sub ABillLeavesNoItemTypeForAnotherSearch()
        LogInWithMasters()
        ExecuteCmd("Insert into ItemTypeMast(ItemType) values('General')")
        Dim F = Open("Credit Sale")
        ' Choosing an item type and closing the bill must leave the shared ItemType empty.
        ' Otherwise a later search would still be filtered by it.
        F.CmbItemType.SelectedIndex = 0
        F.Close()
        Assert.Equal("", GlobalData.ItemType)
    End Sub
End Class
