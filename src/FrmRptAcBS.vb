' Builds a balance sheet in the two-sided grid DGV1 for the dates in DTPDate1 and DTPDate2. Debit
' entries go in columns 0–4 and credit entries in columns 6–9, set side by side on shared rows.
' Showing the report runs TradingAc, then PL, then the balance sheet itself. Each stage calls
' AddColInGrid first, which clears the grid, so only the balance sheet stays visible; the first
' two stages matter for the GrossProfit and NetProfit fields they leave behind. Every stage reads
' account balances and stock values through GridSet with Access-style SQL (iif, isnull, #date#
' literals), lists the groups returned by GetGroupNames, and ends with totals and a balancing row.
Imports System.Data.OleDb
Imports HPLib.DBHandel

Public Class FrmRptAcBS
    ''' <summary>
    ''' Trading account debit total minus credit total, written by TradingAc and read by PL. A
    ''' negative value is a gross profit; zero or positive is a gross loss.
    ''' </summary>
    Dim GrossProfit As Double = 0
    ''' <summary>
    ''' Profit and loss debit total minus credit total, with the gross figure included. It is
    ''' written by PL and read by BtnShow_Click. A negative value is a net profit; zero or positive
    ''' is a net loss.
    ''' </summary>
    Dim NetProfit As Double = 0
    ''' <summary>
    ''' The call order matters. PL reads GrossProfit, so TradingAc must run before it, and the
    ''' balance sheet reads NetProfit, so PL must run before that. AddColInGrid then clears the rows
    ''' of both earlier reports, so the grid holds only the balance sheet.
    ''' </summary>
    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        Call TradingAc()
        Call PL()
        Call AddColInGrid()

        With Me.DGV1
            ' i is the next row of the debit half and j the next row of the credit half. The debit
            ' half adds a row for each entry. The credit half writes into rows the debit half
            ' already made and adds a row only once j has reached i.
            Dim i As Integer = 0, j As Integer = 0, k As Integer = 0
            Dim GetDR() As String
            Dim GetCR() As String

            ' NetProfit is debit minus credit, so zero or more means a loss. An exact zero still
            ' prints a Net Loss row of 0.00 on the debit side.
            If NetProfit >= 0 Then
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = "Net Loss"
                ' NetProfit is zero or positive in this branch, so Abs changes nothing here.
                .Rows(i).Cells(4).Value = Format(System.Math.Abs(NetProfit), "0.00")
                i = i + 1
            End If

            ' Each account's balance is its signed opening balance (DR positive, CR negative) plus
            ' cleared ledger debits minus credits up to DTPDate2, with a null dr or cr read as 0.
            ' Example: opening 500 CR gives -500, and ledger dr 200 and cr 50 give +150, so the
            ' balance is -350: Dr_Balance 0 and Cr_Balance 350. A balance between -0.01 and 0
            ' lands in both columns, with the Dr side as a small negative that the > 0 checks
            ' below skip.
            Dim SqlStr As String = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            SqlStr = SqlStr & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster " & _
                " union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            ' This one account table feeds all four group loops below.
            Dim dtAc As DataTable = GridSet(SqlStr)

            ' Debit-nature groups come first. Each group gets a header row, and the accounts with
            ' a positive debit balance are listed beneath it in columns 2 and 3. Accounts with no
            ' debit balance are left out, so a group with none still shows a header with 0.00.
            GetDR = GetGroupNames("Balance Sheet", "DR")
            For t = 0 To UBound(GetDR)
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = GetDR(t)
                ' The header row index is kept so its total can be filled in after all of its
                ' account rows have been added.
                Dim LRowIndex As Integer = i
                i = i + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    ' An account belongs to a group when the text in its Under column equals the
                    ' group name.
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(2).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(3).Value = Format(AcDRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
                ' The group total goes in column 4 and the per-account amounts in column 3, so the
                ' grand total below counts each amount once.
                .Rows(LRowIndex).Cells(4).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Balance Sheet", "CR")
            ' Accounts under credit-nature groups that still carry a debit balance go on the debit
            ' side, one per row. The name goes in column 1 and the amount straight into column 4,
            ' so the grand total picks them up.
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcCRBal > 0 Then
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(1).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(4).Value = Format(AcCRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
            Next

            ' Closing stock covers each ItemStock row dated on or before DTPDate2. Its remaining
            ' quantity is Inward minus all OutWard for the same SysBatchNo and Godown up to that
            ' date. Only rows with a positive remainder are kept. Example: inward 10, outward 4
            ' and rate 25 give 6 × 25 = 150.
            Dim Stock As Double = 0
            SqlStr = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, " & _
                    "(Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#)) AS Qty," & _
                    " A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            SqlStr = SqlStr & " FROM ItemStock AS A"
            SqlStr = SqlStr & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#))>0))"
            SqlStr = SqlStr & " and A.TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#"
            Dim dtStock As DataTable = GridSet(SqlStr)
            For r = 0 To dtStock.Rows.Count - 1
                ' Val converts Qty, while Rate's string is converted to Double implicitly by the
                ' multiplication, which raises an exception for non-numeric text.
                Stock = Stock + Val(dtStock.Rows(r)("Qty").ToString) * dtStock.Rows(r)("Rate").ToString
            Next
            ' Closing stock is placed at the foot of the debit half, after all the group rows.
            .Rows.Add()
            .Rows(i).Cells(0).Value = i + 1
            .Rows(i).Cells(1).Value = "Closing Stock"
            .Rows(i).Cells(4).Value = Format(Stock, "0.00")
            i = i + 1
            ' A net profit opens the credit half and is written into row j, which starts at 0,
            ' beside the first debit row.
            If NetProfit < 0 Then
                .Rows.Add()
                .Rows(j).Cells(0).Value = j + 1
                .Rows(j).Cells(6).Value = "Net Profit"
                .Rows(j).Cells(9).Value = Format(System.Math.Abs(NetProfit), "0.00")
                j = j + 1
            End If

            ' The credit half mirrors the debit half. Credit-nature groups get header totals in
            ' column 9 and accounts in columns 7 and 8, taken from the Cr_Balance figures.
            GetDR = GetGroupNames("Balance Sheet", "CR")
            For t = 0 To UBound(GetDR)
                ' A new row is needed only when the credit half has run past the rows the debit
                ' half created; otherwise the group name shares a row with a debit entry.
                If j >= i Then
                    .Rows.Add()
                    .Rows(j).Cells(0).Value = j + 1
                End If
                .Rows(j).Cells(6).Value = GetDR(t)
                Dim LRowIndex As Integer = j
                j = j + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = 0
                        AcDRBal = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(7).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(8).Value = Format(AcDRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
                ' The group total lands on the header row remembered before the accounts were
                ' listed, whichever half created that row.
                .Rows(LRowIndex).Cells(9).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Balance Sheet", "DR")
            ' Accounts under debit-nature groups that hold a credit balance go on the credit side,
            ' one per row, with the name in column 6 and the amount in column 9.
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcCRBal > 0 Then
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(6).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(9).Value = Format(AcCRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
            Next

            ' Only columns 4 and 9 are summed. They hold group totals and single-row amounts,
            ' while per-account figures inside groups sit in columns 3 and 8. Val reads the
            ' formatted text back into numbers.
            Dim GTotDR As Double = 0
            Dim GTotCR As Double = 0
            For k = 0 To Me.DGV1.Rows.Count - 1
                GTotDR = GTotDR + Val(.Rows(k).Cells(4).Value)
                GTotCR = GTotCR + Val(.Rows(k).Cells(9).Value)
            Next
            .Rows.Add()
            ' This first Total row shows the raw sums of each half before balancing.
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            ' Diff is the gap between the halves. It is added to the smaller side so the final
            ' Total row shows equal figures. Example: debit 1000 and credit 1200 put 200 on the
            ' debit side, and both totals read 1200.
            Dim Diff As Double = GTotDR - GTotCR
            .Rows.Add()
            Diff = System.Math.Abs(Diff)
            If GTotDR < GTotCR Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Didfference In Opening Balance"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR + Diff, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            Else
                .Rows(.Rows.Count - 1).Cells(6).Value = "Didfference In Opening Balance"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR + Diff, "0.00")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Rebuilds the ten-column layout from scratch and discards any existing rows. Column 5 is a
    ''' blank separator between the debit half (0–4) and the credit half (6–9). Amount columns are
    ''' right-aligned and the group-total columns are bold. Sorting is turned off because reordering
    ''' rows would break the header-then-accounts order and the pairing of the two halves on each
    ''' row.
    ''' </summary>
    Private Sub AddColInGrid()
        Dim FR As Integer
        With Me.DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "SrNO")
            .Columns.Add("DrGroup", "Group")
            .Columns.Add("DrParticular", "Particular")
            .Columns.Add("DrAcBal", "Ac_Balance")
            .Columns.Add("DrGroupBal", "Group_Balance")
            .Columns.Add("Cl1", " ")
            .Columns.Add("CrGroup", "Group")
            .Columns.Add("CrParticular", "Particular")
            .Columns.Add("CrAcBal", "Ac_Balance")
            .Columns.Add("CrGroupBal", "Group_Balance")

            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
            ' SortMode is set on every column added above.
            For FR = 0 To Me.DGV1.Columns.Count - 1
                Me.DGV1.Columns(FR).SortMode = DataGridViewColumnSortMode.NotSortable
            Next FR
        End With
    End Sub

    ''' <summary>
    ''' Builds the trading account. Opening stock and the Trading Account debit groups go on the
    ''' left; credit groups and closing stock go on the right. GrossProfit is then set to the debit
    ''' total minus the credit total. The grid is cleared first, so the totals cover only this
    ''' section, but its rows do not survive the later calls in BtnShow_Click.
    ''' </summary>
    Private Sub TradingAc()
        With Me.DGV1
            Call AddColInGrid()
            Dim i As Integer = 0, j As Integer = 0
            Dim GetDR() As String
            Dim GetCR() As String

            'OPENING STOCK
            Dim Stock As Double = 0
            ' Opening stock uses the same query as closing stock, but before DTPDate1, so movements
            ' dated on the start date itself count in the period, not in opening stock.
            Dim SqlStr As String = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, " & _
                "(Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(Me.DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER'))) AS Qty," & _
                " A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            SqlStr = SqlStr & " FROM ItemStock AS A"
            SqlStr = SqlStr & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(Me.DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER')))>0))"
            ' Rows of entry type ITEM_MASTER count toward opening stock whatever their TDate, both
            ' in the quantity subquery and in the row filter.
            SqlStr = SqlStr & " and (A.TDate<#" & Format(Me.DTPDate1.Value, "dd-MMM-yyyy") & "# or A.TrEntryType='ITEM_MASTER')"
            Dim dtStock As DataTable = GridSet(SqlStr)
            For r = 0 To dtStock.Rows.Count - 1
                Stock = Stock + Val(dtStock.Rows(r)("Qty").ToString) * dtStock.Rows(r)("Rate").ToString
            Next
            ' Opening stock always takes the first debit row, even when its value is 0.00.
            .Rows.Add()
            .Rows(i).Cells(0).Value = i + 1
            .Rows(i).Cells(1).Value = "Opening Stock"
            .Rows(i).Cells(4).Value = Format(Stock, "0.00")
            i = i + 1

            'TRADING A/C
            SqlStr = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            ' Balances run from each account's opening balance up to DTPDate2; DTPDate1 plays no
            ' part in this query.
            SqlStr = SqlStr & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster " & _
                " union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            Dim dtAc As DataTable = GridSet(SqlStr)

            ' The same group layout as the balance sheet, with the groups returned for Trading
            ' Account.
            GetDR = GetGroupNames("Trading Account", "DR")
            For t = 0 To UBound(GetDR)
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = GetDR(t)
                Dim LRowIndex As Integer = i
                i = i + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(2).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(3).Value = Format(AcDRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
                .Rows(LRowIndex).Cells(4).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Trading Account", "CR")
            ' Credit-nature trading groups whose accounts show a debit balance are listed singly
            ' on the debit side, as on the balance sheet.
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcCRBal > 0 Then
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(1).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(4).Value = Format(AcCRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
            Next

            ' The credit half starts at row 0, alongside opening stock, and extends the grid only
            ' when it outruns the debit half.
            GetDR = GetGroupNames("Trading Account", "CR")
            For t = 0 To UBound(GetDR)
                If j >= i Then
                    .Rows.Add()
                    .Rows(j).Cells(0).Value = j + 1
                End If
                .Rows(j).Cells(6).Value = GetDR(t)
                Dim LRowIndex As Integer = j
                j = j + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = 0
                        AcDRBal = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(7).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(8).Value = Format(AcDRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
                .Rows(LRowIndex).Cells(9).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Trading Account", "DR")
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcCRBal > 0 Then
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(6).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(9).Value = Format(AcCRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
            Next

            'CLOSING STOCK
            Stock = 0
            SqlStr = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, " & _
                    "(Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#)) AS Qty," & _
                    " A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            SqlStr = SqlStr & " FROM ItemStock AS A"
            SqlStr = SqlStr & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#))>0))"
            SqlStr = SqlStr & " and A.TDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "#"
            ' Closing stock uses the same remainder-times-rate valuation as the balance sheet, up
            ' to DTPDate2.
            dtStock = GridSet(SqlStr)
            For r = 0 To dtStock.Rows.Count - 1
                Stock = Stock + Val(dtStock.Rows(r)("Qty").ToString) * dtStock.Rows(r)("Rate").ToString
            Next
            ' As for the group rows, a row is added when the credit half has caught up with the
            ' debit half.
            If j >= i Then
                .Rows.Add()
                .Rows(j).Cells(0).Value = j + 1
            End If
            .Rows(j).Cells(6).Value = "Closing Stock"
            .Rows(j).Cells(9).Value = Format(Stock, "0.00")
            j = j + 1

            Dim GTotDR As Double = 0
            Dim GTotCR As Double = 0
            ' The sum runs over every row, which here means only this section's rows, including
            ' both stock figures, because the grid was cleared at the start.
            For k = 0 To Me.DGV1.Rows.Count - 1
                GTotDR = GTotDR + Val(.Rows(k).Cells(4).Value)
                GTotCR = GTotCR + Val(.Rows(k).Cells(9).Value)
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            ' Example: debit 8000 and credit 10000 give -2000. GrossProfit keeps that sign, and a
            ' Gross Profit of 2000 balances the debit side.
            Dim Diff As Double = GTotDR - GTotCR
            GrossProfit = Diff

            .Rows.Add()
            Diff = System.Math.Abs(Diff)
            ' The balancing figure goes on the smaller side. When debit is smaller, the trading
            ' result is a profit.
            If GTotDR < GTotCR Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Gross Profit"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR + Diff, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            Else
                .Rows(.Rows.Count - 1).Cells(6).Value = "Gross Loss"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR + Diff, "0.00")
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds the profit and loss account. The gross result from TradingAc opens one side, then the
    ''' Profit and Loss Account groups follow the usual layout, and NetProfit is set to debit minus
    ''' credit. GrossProfit must already have been set by TradingAc; without that call it is 0 and
    ''' appears as a Gross Loss of 0.00.
    ''' </summary>
    Private Sub PL()
        With Me.DGV1
            Call AddColInGrid()
            ' Both counters start at the grid's row count right after the clear.
            Dim i As Integer = Me.DGV1.Rows.Count, j As Integer = Me.DGV1.Rows.Count
            Dim GetDR() As String
            Dim GetCR() As String

            'PROFIT AND LOSS A/C
            Dim P As Integer = i
            ' A zero or positive GrossProfit is a loss and goes on the debit side. It is
            ' non-negative here, so it is printed without Abs.
            If GrossProfit >= 0 Then
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = "Gross Loss"
                .Rows(i).Cells(4).Value = Format(GrossProfit, "0.00")
                i = i + 1
            End If

            Dim SqlStr As String = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            SqlStr = SqlStr & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster " & _
                " union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate<=#" & Format(Me.DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            ' The account figures are queried again up to DTPDate2, giving the same balances
            ' TradingAc used.
            Dim dtAc As DataTable = GridSet(SqlStr)

            ' Profit and Loss debit groups, laid out exactly as in the other two sections.
            GetDR = GetGroupNames("Profit and Loss Account", "DR")
            For t = 0 To UBound(GetDR)
                .Rows.Add()
                .Rows(i).Cells(0).Value = i + 1
                .Rows(i).Cells(1).Value = GetDR(t)
                Dim LRowIndex As Integer = i
                i = i + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(2).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(3).Value = Format(AcDRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
                .Rows(LRowIndex).Cells(4).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Profit and Loss Account", "CR")
            ' Accounts under credit-nature P&L groups that hold a debit balance go singly on the
            ' debit side.
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("DR_Balance").ToString)
                        If AcCRBal > 0 Then
                            .Rows.Add()
                            .Rows(i).Cells(0).Value = i + 1
                            .Rows(i).Cells(1).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(i).Cells(4).Value = Format(AcCRBal, "0.00")
                            i = i + 1
                        End If
                    End If
                Next
            Next

            ' A gross profit opens the credit side, on the credit row counter j.
            If GrossProfit < 0 Then
                If j >= i Then
                    .Rows.Add()
                    .Rows(j).Cells(0).Value = j + 1
                End If
                .Rows(j).Cells(7).Value = "Gross Profit"
                .Rows(j).Cells(9).Value = Format(System.Math.Abs(GrossProfit), "0.00")
                j = j + 1
            End If

            ' Credit-nature P&L groups follow the gross profit row on the credit side.
            GetDR = GetGroupNames("Profit and Loss Account", "CR")
            For t = 0 To UBound(GetDR)
                If j >= i Then
                    .Rows.Add()
                    .Rows(j).Cells(0).Value = j + 1
                End If
                .Rows(j).Cells(6).Value = GetDR(t)
                Dim LRowIndex As Integer = j
                j = j + 1
                Dim GroupTot As Double = 0
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetDR(t) Then
                        Dim AcDRBal As Double = 0
                        AcDRBal = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcDRBal > 0 Then
                            GroupTot = GroupTot + AcDRBal
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(7).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(8).Value = Format(AcDRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
                .Rows(LRowIndex).Cells(9).Value = Format(GroupTot, "0.00")
            Next

            'CR GROUPS
            GetCR = GetGroupNames("Profit and Loss Account", "DR")
            ' Accounts under debit-nature P&L groups that hold a credit balance are placed singly
            ' on the credit side.
            For t = 0 To UBound(GetCR)
                For r As Integer = 0 To dtAc.Rows.Count - 1
                    If dtAc.Rows(r)("Under") = GetCR(t) Then
                        Dim AcCRBal As Double = Val(dtAc.Rows(r)("CR_Balance").ToString)
                        If AcCRBal > 0 Then
                            If j >= i Then
                                .Rows.Add()
                                .Rows(j).Cells(0).Value = j + 1
                            End If
                            .Rows(j).Cells(6).Value = dtAc.Rows(r)("Account_Name")
                            .Rows(j).Cells(9).Value = Format(AcCRBal, "0.00")
                            j = j + 1
                        End If
                    End If
                Next
            Next

            Dim GTotDR As Double = 0
            Dim GTotCR As Double = 0
            ' Starting from P leaves out any rows that were in the grid before this section began.
            For k = P To Me.DGV1.Rows.Count - 1
                GTotDR = GTotDR + Val(Me.DGV1.Rows(k).Cells(4).Value)
                GTotCR = GTotCR + Val(Me.DGV1.Rows(k).Cells(9).Value)
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            ' Example: debit 3000 and credit 5000 give NetProfit -2000, a net profit of 2000 that
            ' the balance sheet later shows on its credit side.
            Dim Diff As Double = GTotDR - GTotCR
            NetProfit = Diff
            .Rows.Add()
            Diff = System.Math.Abs(Diff)
            If GTotDR < GTotCR Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Net Profit"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR + Diff, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR, "0.00")
            Else
                .Rows(.Rows.Count - 1).Cells(6).Value = "Net Loss"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GTotDR, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GTotCR + Diff, "0.00")
            End If
        End With

    End Sub


    ''' <summary>
    ''' Escape closes the form, Ctrl+X exports the grid, and Ctrl+P prints it with the company name
    ''' and date range as headings. Each check is separate, so more than one can apply to the same
    ''' key press.
    ''' </summary>
    Private Sub FrmRptAcBS_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        If e.Control And e.KeyCode = Keys.X Then       'Export to excel
            DGVToExcel(Me.DGV1, "Balance Sheet", 1)
        End If
        If e.Control And e.KeyCode = Keys.P Then
            Print_DataGridView(Me.DGV1, GlobalData.CmpFullName, "Balance Sheet", "Date Between: " & Format(Me.DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(Me.DTPDate2.Value, "dd-MMM-yyyy"))
        End If
    End Sub

    ''' <summary>
    ''' Sets the range to the fiscal year in GlobalData.CurrentYear. The first four characters give
    ''' the start year, and the last two, prefixed with 20, give the end year. A value such as
    ''' 2023-24 yields 1 April 2023 to 31 March 2024. CInt raises an exception if those characters
    ''' are not digits.
    ''' </summary>
    Private Sub FrmRptAcBS_Load(sender As System.Object, e As System.EventArgs) Handles Me.Load
        Dim fy_Start As String = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
        Dim fy_End As String = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
        fy_End = "20" & fy_End
        Me.DTPDate1.Value = New Date(CInt(fy_Start), 4, 1)
        Me.DTPDate2.Value = New Date(CInt(fy_End), 3, 31)

        'Code to set fonts
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                ' Labels with a Tag value keep their designer font.
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Prints the grid as it stands, with the same headings as Ctrl+P. Nothing is recomputed, so it
    ''' shows whatever the last Show click built.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call Print_DataGridView(Me.DGV1, GlobalData.CmpFullName, "Balance Sheet", "Date Between: " & Format(Me.DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(Me.DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub

End Class
