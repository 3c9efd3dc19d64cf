' Turns the bill on the form into double-entry lines in the grid DGVAc, each line an account id, a
' name and an amount in a DR or CR column. CalAcValue reads the item grid DGV1, the bill-level
' adjustment grid DGVDis, the tax grid DGVTax and the cash, round-off, gross-amount and party text
' boxes. It also looks up the account id of each non-VAT tax by name in AcMaster.
' LblTransactionType decides whether the bill is a return, and AcUpdateFor decides purchase or
' sale. Together they pick one of four blocks that post the same kinds of line on different sides.
Partial Class FrmTranPesticide
    Inherits System.Windows.Forms.Form
#Region "Record Accounting Data"

    ''' <summary>
    ''' Rebuilds the whole voucher from the current grids and text boxes and keeps no state between
    ''' calls, so it can be run again after any edit. Every cell it reads with .Value.ToString must
    ''' hold a value, since ToString on a Nothing value throws a NullReferenceException. Every
    ''' number is read with Val, which takes only the leading numeric part of the text, so empty or
    ''' non-numeric text counts as 0.
    ''' </summary>
    Private Sub CalAcValue()
        Dim DisAmount As Double
        Dim TotalDis As Double, TotalTax As Double, TotalExp As Double
        Dim VatAmount As Double, I As Integer, IsReturn As Boolean
        ' DisPer, DRTotal and CRTotal each hold the goods-account amount for one block. DisRs
        ' holds gross amount minus cash and only decides whether party lines are written.
        Dim DisPer As Double, DisRs As Double
        Dim DRTotal As Double, CRTotal As Double
        ' Clearing both rows and columns first means a second call replaces the previous lines
        ' instead of adding to them.
        With DGVAc
            .Rows.Clear()
            .Columns.Clear()
            ' The column order is fixed because every write below addresses cells by index: 0 for
            ' Ac_ID, 1 for Ac_Name, 2 for DR and 3 for CR.
            .Columns.Add("Ac_ID", "Ac_ID")
            .Columns.Add("Ac_Name", "Ac_Name")
            .Columns.Add("DR", "DR")
            .Columns.Add("CR", "CR")
        End With
        TotalDis = TotalTax = VatAmount = TotalExp = DisAmount = 0
        With DGV1
            ' Sums four item columns over the rows of DGV1. These totals are the same whichever
            ' block runs; the blocks only choose the side each one is posted on.
            For I = 0 To .RowCount - 1
                ' The line's amount (18) is net of its discount (21), which is posted on its own.
                TotalDis += Val(DGV1.Rows(I).Cells(18).Value.ToString) + Val(DGV1.Rows(I).Cells(21).Value.ToString)
                ' TotalTax is the sum of column 21 alone, and every block posts it to a discount
                ' account. It is also inside TotalDis, so the goods account carries the amount
                ' before discount while the discount sits on the other side. For example, an item
                ' of 90 in column 18 with 10 in column 21 gives TotalDis 100 and TotalTax 10, so a
                ' purchase posts Purchase DR 100 and Discount CR 10.
                TotalTax += Val(DGV1.Rows(I).Cells(21).Value.ToString)
                ' VatAmount starts as the items' VAT from column 23. Each block later adds or
                ' subtracts the DGVTax rows named VAT and then posts a single VAT line.
                VatAmount += Val(DGV1.Rows(I).Cells(23).Value.ToString)
                ' Column 25 totals the per-item expense, which is posted to the inward or outward
                ' expense account.
                TotalExp += Val(DGV1.Rows(I).Cells(25).Value.ToString)
            Next
        End With
        With DGVDis
            For I = 0 To .Rows.Count - 1
                ' Only the exact text "+" adds, and any other sign text, including blank,
                ' subtracts. For example, rows "+" 50 and "-" 20 give DisAmount 30.
                If .Rows(I).Cells(2).Value.ToString = "+" Then
                    DisAmount += Val(.Rows(I).Cells(5).Value.ToString)
                Else
                    DisAmount -= Val(.Rows(I).Cells(5).Value.ToString)
                End If
            Next
        End With
        With DGVAc
            IsReturn = False
            ' Only these two exact label texts mark a return. Any other text, including a
            ' different letter case, is treated as a plain purchase or sale.
            If LblTransactionType.Text = "Sale Return" Then IsReturn = True
            If LblTransactionType.Text = "Purchase Return" Then IsReturn = True
            ' Inside each outer block AcUpdateFor must be "P" or "S". Any other value leaves DGVAc
            ' with its four columns and no rows.
            If IsReturn = False Then
                If AcUpdateFor = "P" Then
                    ' The items' amounts before their discounts plus the net bill-level adjustment. For example,
                    ' 900 from the items and +30 from DGVDis posts 930 to Purchase Account.
                    DisPer = TotalDis + DisAmount
                    ' A zero amount writes no line, so a bill with no items and no adjustments
                    ' posts nothing to Purchase Account. The amount is stored as text formatted to
                    ' two decimals, e.g. 930 becomes "930.00".
                    If DisPer <> 0 Then
                        .Rows.Add()
                        ' Ids for the fixed accounts come from GlobalData. Only the tax lines and
                        ' the party lines take their ids from elsewhere.
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.PurcAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Purchase Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(DisPer, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' In a purchase, the expense total is debited to InwardExpAc.
                    If TotalExp <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(TotalExp, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Each DGVTax row named VAT is folded into VatAmount and posted later as one
                    ' line. Every other row gets its own debit line at once, in grid order, so the
                    ' tax lines appear before the VAT line.
                    For I = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(I).Cells(0).Value.ToString = "VAT" Then
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                VatAmount += Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                VatAmount -= Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        Else
                            .Rows.Add()
                            ' The tax name from column 0 is looked up in AcMaster by Account_Name.
                            ' Apostrophes in the name are doubled so that it stays inside the
                            ' quoted SQL literal.
                            .Rows(.Rows.Count - 1).Cells(0).Value = HPLib.DBHandel.ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(I).Cells(0).Value.ToString.Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(I).Cells(0).Value.ToString
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(2).Value = Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                ' A tax row whose sign is not "+" is stored as text with a leading
                                ' minus, e.g. amount 12.5 becomes "-12.5". A "+" row stores the
                                ' Double returned by Val.
                                .Rows(.Rows.Count - 1).Cells(2).Value = "-" & Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        End If
                    Next
                    ' Example: item VAT 40, a DGVTax VAT row "+" 10 and another "-" 5 give 45,
                    ' which is debited to InputVatAc as "45.00".
                    If VatAmount <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(VatAmount, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Round-off is posted with the sign it was typed with, so -0.40 stays a
                    ' negative amount in the DR column. It is stored as a raw Double without the
                    ' two-decimal format.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtRoundOf.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' In the purchase block, the item discounts summed from column 21 are credited
                    ' to DisRecAc.
                    If TotalTax <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisRecAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = TotalTax
                    End If
                    ' A cash or bank line is written only when TxtCash is non-zero, and in a
                    ' purchase it goes to the CR column.
                    If Val(TxtCash.Text) <> 0 Then
                        ' Only the exact text "BANK" selects the bank account; any other selection
                        ' is treated as cash. Cash and bank stand opposite the party's paid line.
                        If CmbCashBank.Text = "BANK" Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "BANK"
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "Cash A/c"
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                    ' Party lines depend on what is still owed. Gross 1000 and cash 400 give DisRs
                    ' 600, so the party gets 1000 in DR plus a second line with 400 in CR. Cash 0
                    ' gives a single line of 1000, and cash equal to the gross gives DisRs 0 and
                    ' no party line at all.
                    DisRs = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If DisRs <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        ' This test is > 0 while the cash line above tests <> 0. A negative cash
                        ' value therefore still writes the cash or bank line but no second party
                        ' line.
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                ElseIf AcUpdateFor = "S" Then
                    DisPer = TotalDis + DisAmount
                    If DisPer <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.SaleAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Sale Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(DisPer, "0.00")
                    End If
                    If TotalExp <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(TotalExp, "0.00")
                    End If
                    ' Non-VAT sale taxes are credited, each with its AcMaster id, while VAT rows
                    ' again only adjust VatAmount.
                    For I = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(I).Cells(0).Value.ToString = "VAT" Then
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                VatAmount += Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                VatAmount -= Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = HPLib.DBHandel.ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(I).Cells(0).Value.ToString.Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(I).Cells(0).Value.ToString
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(3).Value = Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                .Rows(.Rows.Count - 1).Cells(3).Value = "-" & Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        End If
                    Next
                    ' Total sale VAT, items plus DGVTax VAT rows, is credited to OutwardVatAc.
                    If VatAmount <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(VatAmount, "0.00")
                    End If
                    ' In a sale, round-off goes to the CR column, again as a raw signed Double.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtRoundOf.Text)
                    End If
                    ' In a sale, the column 21 total is debited to DisGiveAc rather than credited
                    ' to DisRecAc.
                    If TotalTax <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisGiveAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = TotalTax
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    If Val(TxtCash.Text) <> 0 Then
                        ' Sale cash or bank lands in the DR column, opposite the party's paid line
                        ' in CR.
                        If CmbCashBank.Text = "BANK" Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "BANK"
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "Cash A/c"
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                        End If
                    End If
                    ' The party lines are written exactly as in the purchase block, with gross in
                    ' DR and cash paid in CR.
                    DisRs = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If DisRs <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                End If
            End If
            ' This is a second If rather than an Else. IsReturn is a Boolean, so exactly one of
            ' the two outer blocks runs, and inside each block the P and S branches exclude each
            ' other.
            If IsReturn = True Then
                If AcUpdateFor = "P" Then
                    ' A purchase return credits Purchase Account with the same total a purchase
                    ' would debit, e.g. 930 becomes a CR of "930.00".
                    DRTotal = TotalDis + DisAmount
                    If DRTotal <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.PurcAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Purchase Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(DRTotal, "0.00")
                    End If
                    ' Inward expense is credited on a purchase return.
                    If TotalExp <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(TotalExp, "0.00")
                    End If
                    ' Return bills read the tax amount from DGVTax column 5, as the other branches do.
                    For I = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(I).Cells(0).Value.ToString = "VAT" Then
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                VatAmount += Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                VatAmount -= Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = HPLib.DBHandel.ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(I).Cells(0).Value.ToString.Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(I).Cells(0).Value.ToString
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(3).Value = Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                .Rows(.Rows.Count - 1).Cells(3).Value = "-" & Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        End If
                    Next
                    ' Purchase-return VAT is credited to InputVatAc, the reverse of the purchase
                    ' debit.
                    If VatAmount <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(VatAmount, "0.00")
                    End If
                    ' On a purchase return, round-off moves to the CR column.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtRoundOf.Text)
                    End If
                    ' DisRecAc is debited on a purchase return, the reverse of the purchase block.
                    If TotalTax <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisRecAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = TotalTax
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' On a purchase return, the cash or bank amount is debited.
                    If Val(TxtCash.Text) <> 0 Then
                        If CmbCashBank.Text = "BANK" Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "BANK"
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "Cash A/c"
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                        End If
                    End If
                    ' The party lines keep the same sides as in every other block, gross in DR and
                    ' cash in CR. Only the non-party lines are reversed for a return.
                    DisRs = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If DisRs <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                ElseIf AcUpdateFor = "S" Then
                    ' CRTotal is written to the DR column. A sale return debits Sale Account with
                    ' the amount a sale would credit.
                    CRTotal = TotalDis + DisAmount
                    If CRTotal <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.SaleAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Sale Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(CRTotal, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' The outward expense is debited on a sale return.
                    If TotalExp <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(TotalExp, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Sale-return tax rows go on the debit side.
                    For I = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(I).Cells(0).Value.ToString = "VAT" Then
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                VatAmount += Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                VatAmount -= Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = HPLib.DBHandel.ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(I).Cells(0).Value.ToString.Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(I).Cells(0).Value.ToString
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            If DGVTax.Rows(I).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(2).Value = Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            Else
                                .Rows(.Rows.Count - 1).Cells(2).Value = "-" & Val(DGVTax.Rows(I).Cells(5).Value.ToString)
                            End If
                        End If
                    Next
                    ' Sale-return VAT is debited to OutwardVatAc.
                    If VatAmount <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(VatAmount, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' On a sale return, round-off moves to the DR column.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtRoundOf.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' DisGiveAc is credited on a sale return, the reverse of the sale block.
                    If TotalTax <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisGiveAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = TotalTax
                    End If
                    ' Cash or bank is credited on a sale return, in the same column as the party's
                    ' paid line.
                    If Val(TxtCash.Text) <> 0 Then
                        If CmbCashBank.Text = "BANK" Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "BANK"
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                            .Rows(.Rows.Count - 1).Cells(1).Value = "Cash A/c"
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                    ' The party-line rule is the same as in the other blocks: with gross 500 and
                    ' cash 500, DisRs is 0 and nothing is written here.
                    DisRs = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If DisRs <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCash.Text)
                        End If
                    End If
                End If
            End If
        End With
    End Sub

#End Region
End Class
