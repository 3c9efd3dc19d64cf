' Builds the ledger preview in DGVAc from the item grid (DGV1), the adjustment grid (DGVDis), the
' tax grid (DGVTax), and the round-off, cash, gross and party text boxes. CalAcValue first totals
' the item-level gross, discount, VAT, expense and IGST, and adds up the signed DGVDis
' adjustments. It then picks a purchase or sale posting set by AcUpdateFor ("P" or "S") and posts
' each nonzero total as one debit or credit row. A return type in LblTransactionType swaps every
' debit and credit within the chosen set. Fixed account IDs come from GlobalData, and each non-VAT
' tax row is resolved to an account ID through a ViewSingleRecord query.
Imports HPLib.DBHandel
Imports HPLib.clsHelper
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rebuilds DGVAc from scratch on each call, so it can be rerun whenever the grids or totals
    ''' change. Each row it adds puts the amount in one of DR or CR and an empty string in the
    ''' other. Amounts are stored in mixed forms: some are Format strings with two decimals, some
    ''' are raw Doubles from Val, and non-"+" tax rows are text with a leading minus.
    ''' </summary>
    Private Sub CalAcValue()
        ' Cash here is the signed total of the DGVDis rows, not the amount paid; the paid amount
        ' is read from TxtCash further down.
        Dim Cash, Disc, ExpOnInwards, VAT, IGST As Double
        With DGVAc
            ' Rows are cleared before columns, and the four columns are recreated on every call,
            ' so cell indexes 0 to 3 below always mean Ac_ID, Ac_Name, DR and CR.
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("Ac_ID", "Ac_ID")
            .Columns.Add("Ac_Name", "Ac_Name")
            .Columns.Add("DR", "DR")
            .Columns.Add("CR", "CR")

        End With
        Dim Gross As Double
        Gross = Disc = VAT = ExpOnInwards = Cash = 0
        IGST = 0
        ' Item grid columns: 18 amount after discount, 21 discount (the two make the gross), 23 VAT,
        ' 25 expense on inwards, 27 IGST. Every row needs a value in each of these cells, because
        ' calling ToString on an empty cell fails. Val reads only leading numeric text, so "12abc" gives 12 and "" gives 0.
        For i As Integer = 0 To DGV1.RowCount - 1
            ' Gross adds the discount back, so it is the pre-discount amount: a row with 900 after
            ' discount and 100 discount adds 1000 to Gross and 100 to Disc.
            Gross += Val(DGV1.Rows(i).Cells(18).Value.ToString()) + Val(DGV1.Rows(i).Cells(21).Value.ToString())
            Disc += Val(DGV1.Rows(i).Cells(21).Value.ToString())
            VAT += Val(DGV1.Rows(i).Cells(23).Value.ToString())
            ExpOnInwards += Val(DGV1.Rows(i).Cells(25).Value.ToString())
            IGST += Val(DGV1.Rows(i).Cells(27).Value.ToString())
        Next
        'For Tansfer Stock

        For i As Integer = 0 To DGVDis.Rows.Count - 1
            ' Each DGVDis row is signed by its column 2 text. Exactly "+" adds the column 5
            ' amount, and any other text, blank included, subtracts it. Rows of +20 and -5 leave
            ' Cash at 15.
            If DGVDis.Rows(i).Cells(2).Value.ToString = "+" Then
                Cash += Val(DGVDis.Rows(i).Cells(5).Value.ToString())
            Else : Cash -= Val(DGVDis.Rows(i).Cells(5).Value.ToString())
            End If

        Next
        'Calculation For Account Section
        With DGVAc
            ' flag marks a return and only reverses sides, while AcUpdateFor alone picks the
            ' accounts, so a "Sale Return" with AcUpdateFor "P" takes the reversed purchase set.
            ' The label text must match exactly, case included.
            Dim flag As Boolean = False
            If LblTransactionType.Text = "Sale Return" Then
                flag = True
            End If
            If LblTransactionType.Text = "Purchase Return" Then
                flag = True
            End If

            ' Normal bill: each posting below sits on its ordinary side, and every line is skipped
            ' when its total is zero. Any AcUpdateFor other than "P" or "S" posts nothing, which
            ' leaves DGVAc with columns only.
            If flag = False Then
                'Purchase
                If AcUpdateFor = "P" Then
                    ' The purchase line carries the pre-discount gross plus the DGVDis
                    ' adjustments: Gross 1000 and Cash 15 give net 1015, and the DR cell gets the
                    ' string "1015.00".
                    Dim net As Double = Gross + Cash
                    If net <> 0 Then
                        ' Each posting appends a row and then fills it through .Rows.Count - 1, so
                        ' the row written to is always the one just added.
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.PurcAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Purchase Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(net, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Item-level expense gets its own debit line under GlobalData.InwardExpAc
                    ' instead of being added into the purchase line.
                    If ExpOnInwards <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(ExpOnInwards, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' DGVTax rows named exactly "VAT" are not posted here. They are folded into
                    ' the item VAT total and posted as one line after the loop, so the VAT line
                    ' must stay after this loop. Every other tax row becomes its own debit line.
                    For i As Integer = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(i).Cells(0).Value.ToString() = "VAT" Then
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                VAT += Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : VAT -= Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                        Else
                            .Rows.Add()
                            ' The tax row's name is looked up in AcMaster to get its Ac_ID, and
                            ' single quotes in the name are doubled so it stays inside the SQL
                            ' string literal. The cell takes whatever ViewSingleRecord returns for
                            ' that query.
                            .Rows(.Rows.Count - 1).Cells(0).Value = ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(i).Cells(0).Value.ToString().Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(i).Cells(0).Value.ToString()
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                ' A "+" row posts its amount as a number. Any other sign posts the
                                ' text "-" followed by the amount, so a row of 18 with sign "-"
                                ' shows "-18" in the DR column instead of moving to CR.
                                .Rows(.Rows.Count - 1).Cells(2).Value = Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : .Rows(.Rows.Count - 1).Cells(2).Value = "-" & Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If

                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                        End If
                    Next
                    ' VAT now holds the item VAT plus the signed "VAT" rows from DGVTax: item VAT
                    ' 50 and a "+" VAT row of 10 give one "60.00" debit.
                    If VAT <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(VAT, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Item IGST is debited to GlobalData.InputVatAc, the same account as VAT, but
                    ' on its own row so the two stay apart in the grid.
                    If IGST <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "IGST"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(IGST, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Round-off is posted as entered, sign included, and always on the debit side
                    ' here; a round-off of -0.40 appears as a debit of -0.4.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtRoundOf.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' The item discount is credited to GlobalData.DisRecAc, which offsets the
                    ' discount included in the purchase line's gross.
                    If Disc <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisRecAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Disc
                    End If
                    ' Any combo text other than "BANK", including empty, posts to the cash
                    ' account. Cash and bank paid are credited, as the party is debited what is paid.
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
                    ' The party gets lines only when the bill is not fully paid. For example,
                    ' gross 1180 and cash 500 give Net1 680, so the party is credited 1180 and
                    ' debited 500. With cash 1180, Net1 is 0 and no party line is added.
                    Dim Net1 As Double = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If Net1 <> 0 Then
                        .Rows.Add()
                        ' Party rows take the account ID and name straight from TxtAcID and
                        ' TxtAccountName as text, with no lookup.
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        ' The second party line needs a positive cash amount. With a negative
                        ' TxtCash, Net1 is still nonzero, so only the gross line is posted, while
                        ' the cash line above still carries the negative value.
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                        End If

                    End If
                ElseIf AcUpdateFor = "S" Then
                    ' The sale set uses the sale, outward expense, outward VAT and discount-given
                    ' accounts, and every side is swapped relative to the purchase set. For
                    ' example, Gross 1000 and Cash 15 credit "1015.00" to GlobalData.SaleAc.
                    Dim net As Double = Gross + Cash
                    If net <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.SaleAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Sale Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(net, "0.00")
                    End If
                    ' Item expense is credited to GlobalData.OutwardExpAc on a sale.
                    If ExpOnInwards <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(ExpOnInwards, "0.00")
                    End If
                    ' As in purchase, "VAT" rows accumulate into VAT for the single line below,
                    ' and every other tax row gets its own line, here credited. A non-"+" row puts
                    ' "-" and the amount in CR.
                    For i As Integer = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(i).Cells(0).Value.ToString() = "VAT" Then
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                VAT += Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : VAT -= Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                        Else
                            .Rows.Add()
                            ' This is the same AcMaster lookup by tax name as in the purchase
                            ' branch, with single quotes doubled.
                            .Rows(.Rows.Count - 1).Cells(0).Value = ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(i).Cells(0).Value.ToString().Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(i).Cells(0).Value.ToString()
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(3).Value = Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : .Rows(.Rows.Count - 1).Cells(3).Value = "-" & Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If

                        End If

                    Next
                    ' The combined item and DGVTax VAT is credited to GlobalData.OutwardVatAc, and
                    ' it must follow the tax loop for the same reason as in purchase.
                    If VAT <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(VAT, "0.00")
                    End If
                    ' IGST is credited to the same outward VAT account as VAT, as a separate line.
                    If IGST <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "IGST"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(IGST, "0.00")
                    End If
                    ' Round-off, sign included, is credited here, which is the opposite side to
                    ' purchase.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtRoundOf.Text)
                    End If
                    ' The item discount is debited to GlobalData.DisGiveAc on a sale.
                    If Disc <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisGiveAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Disc
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Cash and bank received are debited, as the party is credited what is received.
                    If Val(TxtCash.Text) <> 0 Then
                        ' Only the exact text "BANK" selects GlobalData.BankAc; any other combo
                        ' text, blank included, debits GlobalData.CashAc.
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
                    ' Party lines: the gross is debited and the paid amount credited.
                    Dim Net1 As Double = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    ' As in purchase, the party lines depend on TxtGrossAmount and TxtCash, not on
                    ' the net computed above. Gross 1180 and cash 500 debit the party 1180 and
                    ' credit it 500, while cash equal to the gross leaves no party line even
                    ' though the cash line is still posted.
                    If Net1 <> 0 Then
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

                Else
                    'For Transfre Stock
                End If
            End If
            'For Sale Return
            If flag = True Then
                'Purchase
                If AcUpdateFor = "P" Then
                    ' On a return, every purchase posting below mirrors the normal purchase set
                    ' with DR and CR swapped. The purchase account, expense, taxes, VAT, IGST and
                    ' round-off are credited, discount and cash or bank are debited, and the party
                    ' is debited the gross and credited the paid amount.
                    Dim net As Double = Gross + Cash
                    If net <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.PurcAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Purchase Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(net, "0.00")
                    End If
                    If ExpOnInwards <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(ExpOnInwards, "0.00")
                    End If
                    ' VAT rows fold into the VAT total as before, and other tax rows are credited,
                    ' with "-" and the amount in CR for a non-"+" sign. Column 2 is blanked after
                    ' the amount is set, in the reverse order of the other branches, with the same
                    ' result.
                    For i As Integer = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(i).Cells(0).Value.ToString() = "VAT" Then
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                VAT += Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : VAT -= Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(i).Cells(0).Value.ToString().Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(i).Cells(0).Value.ToString()
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(3).Value = Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : .Rows(.Rows.Count - 1).Cells(3).Value = "-" & Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                            .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        End If

                    Next
                    ' The combined item and DGVTax VAT is credited to GlobalData.InputVatAc,
                    ' reversing the normal purchase debit.
                    If VAT <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(VAT, "0.00")
                    End If
                    ' IGST moves to credit with VAT.
                    If IGST <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.InputVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "IGST"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Format(IGST, "0.00")
                    End If
                    ' On a return, round-off is credited with its sign kept.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtRoundOf.Text)
                    End If
                    ' On a return, the discount line moves to the debit side but stays under
                    ' GlobalData.DisRecAc.
                    If Disc <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisRecAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Disc
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' Cash and bank refunded are debited, as the party is credited the refund.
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
                    ' Net1 gates the party lines exactly as in the normal branch; here the gross
                    ' is debited to the party and any positive cash is credited.
                    Dim Net1 As Double = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If Net1 <> 0 Then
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
                    ' The reversed sale set debits the sale account with the same net figure:
                    ' Gross 1000 and Cash 15 debit "1015.00" to GlobalData.SaleAc.
                    Dim net As Double = Gross + Cash
                    If net <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.SaleAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Sale Account"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(net, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' On a sale return, item expense is debited to GlobalData.OutwardExpAc.
                    If ExpOnInwards <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardExpAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Expense On Inwards Bill"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(ExpOnInwards, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' VAT rows accumulate into VAT, and other tax rows are debited, with "-" and
                    ' the amount for a non-"+" sign, so a returned sale's tax lines sit on the
                    ' same side as a normal purchase's.
                    For i As Integer = 0 To DGVTax.Rows.Count - 1
                        If DGVTax.Rows(i).Cells(0).Value.ToString() = "VAT" Then
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                VAT += Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : VAT -= Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                        Else
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & DGVTax.Rows(i).Cells(0).Value.ToString().Replace("'", "''") & "'")
                            .Rows(.Rows.Count - 1).Cells(1).Value = DGVTax.Rows(i).Cells(0).Value.ToString()
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            If DGVTax.Rows(i).Cells(2).Value.ToString = "+" Then
                                .Rows(.Rows.Count - 1).Cells(2).Value = Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            Else : .Rows(.Rows.Count - 1).Cells(2).Value = "-" & Val(DGVTax.Rows(i).Cells(5).Value.ToString())
                            End If
                        End If
                    Next
                    ' The combined VAT is debited to GlobalData.OutwardVatAc, reversing the normal
                    ' sale credit.
                    If VAT <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "VAT"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(VAT, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' A sale return debits IGST to the outward VAT account, as it does VAT.
                    If IGST <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.OutwardVatAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "IGST"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Format(IGST, "0.00")
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' On a sale return, round-off is debited with its sign kept.
                    If Val(TxtRoundOf.Text) <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.RoundOffAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Round Off"
                        .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtRoundOf.Text)
                        .Rows(.Rows.Count - 1).Cells(3).Value = ""
                    End If
                    ' On a return, the discount given is credited under GlobalData.DisGiveAc,
                    ' which is the opposite of a normal sale.
                    If Disc <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.DisGiveAc
                        .Rows(.Rows.Count - 1).Cells(1).Value = "Discount A/c"
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        .Rows(.Rows.Count - 1).Cells(3).Value = Disc
                    End If
                    ' Money paid back is credited, and only the exact text "BANK" picks
                    ' GlobalData.BankAc over GlobalData.CashAc.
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
                    ' The party is credited the gross and debited the paid amount, as in purchase.
                    Dim Net1 As Double = Val(TxtGrossAmount.Text) - Val(TxtCash.Text)
                    If Net1 <> 0 Then
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                        .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtGrossAmount.Text)
                        .Rows(.Rows.Count - 1).Cells(2).Value = ""
                        ' A zero or negative TxtCash adds no party debit line, although a negative
                        ' value is still posted on the cash or bank line above.
                        If Val(TxtCash.Text) > 0 Then
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcID.Text
                            .Rows(.Rows.Count - 1).Cells(1).Value = TxtAccountName.Text
                            .Rows(.Rows.Count - 1).Cells(3).Value = ""
                            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCash.Text)
                        End If

                    End If
                Else
                    'For Transfre Stock
                End If
            End If
        End With
    End Sub
End Class
