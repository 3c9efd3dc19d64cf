' Builds a two-sided trading account and a profit and loss statement in DGV1 for the dates between
' DTPDate1 and DTPDate2, from account balances and item stock queried through DBHandel.GridSet.
' TradingAc lays out debit items in columns 1 to 4 and credit items in columns 6 to 9, values
' opening and closing stock, and stores the debit-minus-credit difference in GrossProfit.
' BtnShow_Click always runs TradingAc first. It then either keeps that section under a heading or
' clears the grid when LblTr reads "PL", and builds the profit and loss section below, carrying
' GrossProfit across as its first item. The keyboard shortcuts and the print button work on
' whatever the grid currently holds.
Imports HPLib
Imports System.Data
Imports System.Data.OleDb
Public Class FrmRptAcPL

    ''' <summary>
    ''' Holds DrTotal minus CrTotal from the last section built. A positive value means the debit
    ''' side was larger, which the code labels a loss; a negative value is labelled a profit.
    ''' TradingAc sets it and BtnShow_Click reads it, then overwrites it with the net difference. It
    ''' must therefore be recomputed by TradingAc before each read.
    ''' </summary>
    Private GrossProfit As Double = 0

    ''' <summary>
    ''' Escape closes the form. Ctrl+X hands the grid and report title to DBHandel.DGVToExcel.
    ''' Ctrl+P prints it with the company name and the date range as the filter text, the same as
    ''' BtnPrint.
    ''' </summary>
    Private Sub FrmRptAcPL_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' = binds tighter than And, so this reads as "Control is held and the key is X".
        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "Profit & Loss Account", 1)
        End If
        If e.Control And e.KeyCode = Keys.P Then
            Dim Filt As String = "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy")
            PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Profit and Loss Account", Filt)
        End If
    End Sub

    Private Sub FrmRptAcPL_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The transaction type is read once and cleared from the shared GlobalData so it does not
        ' carry over to the next form. A label value of "PL" later makes BtnShow show the profit
        ' and loss section alone.
        LblTr.Text = GlobalData.TransactionType
        GlobalData.TransactionType = ""
        ' The period runs from 1 April to 31 March. The first four characters of CurrentYear give
        ' the start year, and its last two, prefixed with 20, give the end year, so a value such
        ' as 2023-24 gives 01-Apr-2023 to 31-Mar-2024.
        Dim Yr1 As String = Strings.Left(GlobalData.CurrentYear, 4)
        Dim Yr2 As String = Strings.Right(GlobalData.CurrentYear, 2)
        Yr2 = "20" & Yr2
        DTPDate1.Value = New Date(CInt(Yr1), 4, 1)
        DTPDate2.Value = New Date(CInt(Yr2), 3, 31)

        ' Only controls placed directly on the form are visited, not those inside containers.
        ' Input controls get the shared GlobalData.SetLeaveOnEnter_KeyDown handler and the system
        ' font. Labels get the font only when their Tag is empty, so a label with a Tag keeps its
        ' designer font.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                ctl.Font = GlobalData.SysFnt
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag = "" Then
                    ctl.Font = GlobalData.SysFnt
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Resets DGV1 to the ten-column two-sided layout. Column 0 numbers the rows, columns 1 to 4
    ''' are the debit side (group, account, account balance, group balance), column 5 is a blank
    ''' spacer, and columns 6 to 9 mirror the debit side for credits. Only columns 4 and 9 are
    ''' summed into the side totals later, which is why they are bold.
    ''' </summary>
    Private Sub AddColInGrid()
        With DGV1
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

            ' Sorting is turned off because each row pairs unrelated debit and credit entries and
            ' each group header sits above its accounts; a sort would break both.
            For i As Integer = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
            Next

        End With

    End Sub

    ''' <summary>
    ''' Builds the trading section from row 0. The debit side is filled first using cnt, which
    ''' always appends a row. The credit side then walks cnt1 from 0 back over those same rows and
    ''' appends only once cnt1 reaches cnt. The two sides therefore run side by side, and the grid
    ''' is as long as the longer side.
    ''' </summary>
    Private Sub TradingAc()
        With DGV1
            AddColInGrid()

            Dim i As Integer = 0, j As Integer = 0
            Dim cnt As Integer = 0, cnt1 As Integer = 0
            Dim Trading_Obal As Double = 0

            ' Opening stock is valued at the start of DTPDate1. For each opening stock row, or
            ' ItemStock row dated before it, quantity left is its Inward minus all OutWard for the
            ' same SysBatchNo and Godown before that date. Only rows with a positive remainder are
            ' returned. The # marks are Access date literals.
            Dim SQL As String = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, (Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER'))) AS Qty, A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            SQL = SQL & " FROM ItemStock AS A"
            SQL = SQL & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER')))>0))"
            SQL = SQL & " and (A.TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or A.TrEntryType='ITEM_MASTER')"
            Dim DT As DataTable = DBHandel.GridSet(SQL)

            ' Each stock row is valued at quantity times rate. Qty goes through Val, and the Rate
            ' string is coerced to a number by the multiplication.
            For i = 0 To DT.Rows.Count - 1
                Trading_Obal += Val(DT.Rows(i).Item("Qty").ToString) * DT.Rows(i).Item("Rate").ToString
            Next

            ' Opening stock goes in debit column 4 so that it counts in DrTotal.
            .Rows.Add()
            .Rows(cnt).Cells(0).Value = cnt + 1
            .Rows(cnt).Cells(1).Value = "Opening Stock"
            .Rows(cnt).Cells(4).Value = Format(Trading_Obal, "0.00")
            cnt = cnt + 1
            ' Balance is the opening balance (positive for DR, negative otherwise) plus ledger dr
            ' minus cr, with nulls as 0. It covers IsClere='YES' entries from DTPDate1 to DTPDate2.
            ' For example, balance 100 gives Dr 100 and Cr 0, and balance -250
            ' gives Dr 0 and Cr 250.
            SQL = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            ' The union keeps accounts that have no ledger entries in the period, and they still
            ' appear with their opening balance. Opening balances enter in full whatever the
            ' dates; only ledger rows are limited to the period.
            SQL = SQL & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster  union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            Dim DT1 As DataTable = DBHandel.GridSet(SQL)


            '----------------------------------------------------------------------DEBIT FROM ACMASTER----------------------------------------------------------------------------------
            Dim GrName() As String = GetGroupNames("Trading Account", "DR")
            ' For each Trading Account debit group, a header row is added, then one row for each
            ' account under it with a positive debit balance, shown in column 3. The group sum is
            ' written back into the header's column 4 through Index once it is known. A group with
            ' no such accounts still shows, with 0.00.
            For i = 0 To UBound(GrName)
                .Rows.Add()
                .Rows(cnt).Cells(0).Value = cnt + 1
                .Rows(cnt).Cells(1).Value = GrName(i)
                Dim Index As Integer = cnt
                cnt = cnt + 1
                Dim GrTotal As Double = 0
                For j = 0 To DT1.Rows.Count - 1
                    If DT1.Rows(j).Item("Under") = GrName(i) Then
                        Dim ACTotBal As Double = Val(DT1.Rows(j).Item("DR_Balance").ToString)
                        If ACTotBal > 0 Then
                            GrTotal += ACTotBal
                            .Rows.Add()
                            .Rows(cnt).Cells(0).Value = cnt + 1
                            .Rows(cnt).Cells(2).Value = DT1.Rows(j).Item("Account_Name")
                            .Rows(cnt).Cells(3).Value = Format(ACTotBal, "0.00")
                            cnt = cnt + 1
                        End If
                    End If
                Next
                .Rows(Index).Cells(4).Value = Format(GrTotal, "0.00")
            Next

            '----------------------------------------------------------------------PROFIT FROM ACMASTER----------------------------------------------------------------------------------
            GrName = GetGroupNames("Trading Account", "CR")
            ' Accounts under credit groups that ended with a debit balance are shown on the debit
            ' side as single lines. Their amount goes straight into column 4 with no group header,
            ' so it adds to DrTotal.
            For i = 0 To UBound(GrName)
                For j = 0 To DT1.Rows.Count - 1
                    If DT1.Rows(j).Item("Under") = GrName(i) Then
                        Dim ACTotBal As Double = Val(DT1.Rows(j).Item("DR_Balance").ToString)
                        If ACTotBal > 0 Then
                            .Rows.Add()
                            .Rows(cnt).Cells(0).Value = cnt + 1
                            .Rows(cnt).Cells(1).Value = DT1.Rows(j).Item("Account_Name")
                            .Rows(cnt).Cells(4).Value = Format(ACTotBal, "0.00")
                            cnt = cnt + 1
                        End If
                    End If
                Next
            Next
            '----------------------------------------------------------------------CREDIT FROM ACMASTER IN (COL 6,7,8,9)-------------------------------------------------------------------------
            GrName = GetGroupNames("Trading Account", "CR")
            ' Credit groups mirror the debit block. The header goes in column 6, accounts with a
            ' credit balance go in columns 7 and 8, and the group total is back-filled into column
            ' 9.
            For i = 0 To UBound(GrName)
                ' cnt1 is behind cnt while the debit side still has rows to share. Only past that
                ' point does the credit side add rows of its own, numbering them in column 0.
                If cnt1 >= cnt Then
                    .Rows.Add()
                    .Rows(cnt1).Cells(0).Value = cnt1 + 1
                End If
                .Rows(cnt1).Cells(6).Value = GrName(i)
                Dim Index As Integer = cnt1
                cnt1 = cnt1 + 1
                Dim GrTotal As Double = 0
                For j = 0 To DT1.Rows.Count - 1
                    If DT1.Rows(j).Item("Under") = GrName(i) Then
                        Dim ACTotBal As Double = 0
                        ACTotBal = Val(DT1.Rows(j).Item("CR_Balance").ToString)
                        If ACTotBal > 0 Then
                            GrTotal += ACTotBal
                            If cnt1 >= cnt Then
                                .Rows.Add()
                                .Rows(cnt1).Cells(0).Value = cnt1 + 1
                            End If
                            .Rows(cnt1).Cells(7).Value = DT1.Rows(j).Item("Account_Name")
                            .Rows(cnt1).Cells(8).Value = Format(ACTotBal, "0.00")
                            cnt1 = cnt1 + 1
                        End If
                    End If
                Next
                .Rows(Index).Cells(9).Value = Format(GrTotal, "0.00")
            Next

            '----------------------------------------------------------------------LOSS FROM ACMASTER----------------------------------------------------------------------------------
            GrName = GetGroupNames("Trading Account", "DR")
            ' Debit-group accounts holding a credit balance go to the credit side as single lines
            ' with the amount in column 9, the counterpart of the debit-balance block above.
            For i = 0 To UBound(GrName)
                For j = 0 To DT1.Rows.Count - 1
                    If DT1.Rows(j).Item("Under") = GrName(i) Then
                        Dim ACTotBal As Double = Val(DT1.Rows(j).Item("CR_Balance").ToString)
                        If ACTotBal > 0 Then
                            If cnt1 >= cnt Then
                                .Rows.Add()
                                .Rows(cnt1).Cells(0).Value = cnt1 + 1
                            End If
                            .Rows(cnt1).Cells(6).Value = DT1.Rows(j).Item("Account_Name")
                            .Rows(cnt1).Cells(9).Value = Format(ACTotBal, "0.00")
                            cnt1 = cnt1 + 1
                        End If
                    End If
                Next
            Next

            '------------------------------------------------------------CLOSING STOCK---------------------------------------------------------------------
            Dim Stock_Value As Double = 0
            ' Closing stock repeats the opening-stock valuation at the end of DTPDate2, counting
            ' outward movements up to and including that date. Unlike the opening query, it has no
            ' ITEM_MASTER exception.
            SQL = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, (Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#)) AS Qty, A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            SQL = SQL & " FROM ItemStock AS A"
            SQL = SQL & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#))>0))"
            SQL = SQL & " and A.TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            DT = DBHandel.GridSet(SQL)

            For i = 0 To DT.Rows.Count - 1
                Stock_Value += Val(DT.Rows(i).Item("Qty").ToString) * DT.Rows(i).Item("Rate").ToString
            Next

            ' Closing stock is the last credit item and goes in column 9 so that it counts in
            ' CrTotal.
            If cnt1 >= cnt Then
                .Rows.Add()
                .Rows(cnt1).Cells(0).Value = cnt1 + 1
            End If
            .Rows(cnt1).Cells(6).Value = "Closing Stock"
            .Rows(cnt1).Cells(9).Value = Format(Stock_Value, "0.00")
            cnt1 = cnt1 + 1
            Dim DrTotal As Double = 0, CrTotal As Double = 0
            ' Summing only columns 4 and 9 avoids counting each account twice, because the amounts
            ' in columns 3 and 8 are already inside their group totals. For example, a debit group
            ' with accounts of 200 and 300 shows 500 in column 4, so it adds 500 rather than 1000.
            For i = 0 To DGV1.Rows.Count - 1
                DrTotal += Val(DGV1.Rows(i).Cells(4).Value)
                CrTotal += Val(DGV1.Rows(i).Cells(9).Value)
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal, "0.00")
            ' The signed difference is kept in GrossProfit before Abs, so that BtnShow can tell
            ' which side to carry it to.
            Dim Diff As Double = DrTotal - CrTotal
            GrossProfit = Diff
            .Rows.Add()
            Diff = Math.Abs(Diff)

            ' For example, DrTotal 1000 and CrTotal 1500 give GrossProfit -500. A Gross Profit of
            ' 500 is then placed on the debit side, and both final totals read 1500. Equal totals
            ' fall to the else branch and show a Gross Loss of 0.00.
            If DrTotal < CrTotal Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Gross Profit"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal + Diff, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal, "0.00")
            Else
                .Rows(.Rows.Count - 1).Cells(6).Value = "Gross Loss"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal + Diff, "0.00")
            End If
        End With

    End Sub


    ''' <summary>
    ''' The trading section is always rebuilt first, because that is what sets GrossProfit. The
    ''' profit and loss section is then appended below it, or drawn on a cleared grid when LblTr
    ''' reads PL.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        With DGV1

            TradingAc()
            ' A blank row and a red bold heading row separate the two sections when both are
            ' shown.
            If Not LblTr.Text = "PL" Then
                .Rows.Add()
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Profit and Loss A/c"
                .Rows(.Rows.Count - 1).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Bold)
                .Rows(.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
            Else
                AddColInGrid()
            End If

            ' Both side counters start at the first row after the trading section, or at 0 after a
            ' clear. cnt2 keeps that start so the grand total sums only profit and loss rows and
            ' leaves out the trading totals above.
            Dim cnt As Integer = DGV1.Rows.Count, cnt1 As Integer = DGV1.Rows.Count
            Dim cnt2 As Integer = cnt
            ' A non-negative GrossProfit means the trading debits exceeded the credits, so it is
            ' brought forward as the first debit item in column 4. For example, debits of 1500
            ' against credits of 1200 carry a Gross Loss of 300.
            If GrossProfit >= 0 Then
                .Rows.Add()
                .Rows(cnt).Cells(0).Value = cnt + 1
                .Rows(cnt).Cells(1).Value = "Gross Loss"
                .Rows(cnt).Cells(4).Value = Format(GrossProfit, "0.00")
                cnt = cnt + 1
            End If

            Dim SQL As String = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            ' This is the same period balance query as in TradingAc, run again to give each
            ' account's Dr_Balance or Cr_Balance.
            SQL = SQL & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster  union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            Dim DT As DataTable = DBHandel.GridSet(SQL)

            '-----------------------------------------------------------------------DEBIT LOSS FROM ACMASTER---------------------------------------------------------------------
            Dim GrName() As String = GetGroupNames("Profit and Loss Account", "DR")
            ' Profit and Loss debit groups follow the trading layout: a header row, accounts with
            ' a positive debit balance in columns 2 and 3, and the group total back-filled into
            ' column 4.
            For i = 0 To UBound(GrName)
                .Rows.Add()
                .Rows(cnt).Cells(0).Value = cnt + 1
                .Rows(cnt).Cells(1).Value = GrName(i)
                Dim Index As Integer = cnt
                cnt = cnt + 1
                Dim GrTotal As Double = 0
                For j As Integer = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = GrName(i) Then
                        Dim AcBal As Double = Val(DT.Rows(j).Item("DR_Balance").ToString)
                        If AcBal > 0 Then
                            GrTotal += AcBal
                            .Rows.Add()
                            .Rows(cnt).Cells(0).Value = cnt + 1
                            .Rows(cnt).Cells(2).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(cnt).Cells(3).Value = Format(AcBal, "0.00")
                            cnt = cnt + 1
                        End If
                    End If
                Next
                .Rows(Index).Cells(4).Value = Format(GrTotal, "0.00")
            Next

            '-----------------------------------------------PROFIT FROM ACMASTER IN DEBIT-------------------------------------------------------------------------
            GrName = GetGroupNames("Profit and Loss Account", "CR")
            ' Credit-group accounts with a debit balance appear on the debit side as single lines
            ' in column 4.
            For i = 0 To UBound(GrName)
                For j As Integer = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = GrName(i) Then
                        Dim AcBal As Double = Val(DT.Rows(j).Item("DR_Balance").ToString)
                        If AcBal > 0 Then
                            .Rows.Add()
                            .Rows(cnt).Cells(0).Value = cnt + 1
                            .Rows(cnt).Cells(1).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(cnt).Cells(4).Value = Format(AcBal, "0.00")
                            cnt = cnt + 1
                        End If
                    End If
                Next
            Next
            ' A gross profit is carried on the credit side in column 9, on the credit row counter
            ' cnt1. It falls inside the rows summed from cnt2, so it enters CrTotal.
            If GrossProfit < 0 Then
                ' If the debit side has already added rows, cnt is past cnt1 and this row is
                ' reused; otherwise a new row is appended.
                If cnt1 >= cnt Then
                    .Rows.Add()
                    .Rows(cnt1).Cells(0).Value = cnt1 + 1
                End If
                .Rows(cnt1).Cells(7).Value = "Gross Profit"
                .Rows(cnt1).Cells(9).Value = Format(Math.Abs(GrossProfit), "0.00")
                cnt1 = cnt1 + 1
            End If
            '-----------------------------------------------------------------------PROFIT FROM ACMASTER IN CREDIT---------------------------------------------------------------------
            GrName = GetGroupNames("Profit and Loss Account", "CR")
            ' Credit groups fill the credit side from cnt1, reusing debit rows until cnt1 reaches
            ' cnt, with each group total written back into its header's column 9.
            For i = 0 To UBound(GrName)
                If cnt1 >= cnt Then
                    .Rows.Add()
                    .Rows(cnt1).Cells(0).Value = cnt1 + 1
                End If
                .Rows(cnt1).Cells(6).Value = GrName(i)
                Dim Index As Integer = cnt1
                cnt1 = cnt1 + 1
                Dim GrTotal As Double = 0
                For j As Integer = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = GrName(i) Then
                        Dim AcBal As Double = 0
                        AcBal = Val(DT.Rows(j).Item("CR_Balance").ToString)
                        If AcBal > 0 Then
                            GrTotal += AcBal
                            If cnt1 >= cnt Then
                                .Rows.Add()
                                .Rows(cnt1).Cells(0).Value = cnt1 + 1
                            End If
                            .Rows(cnt1).Cells(7).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(cnt1).Cells(8).Value = Format(AcBal, "0.00")
                            cnt1 = cnt1 + 1
                        End If
                    End If
                Next
                .Rows(Index).Cells(9).Value = Format(GrTotal, "0.00")
            Next
            '-----------------------------------------------------------------------LOSS FROM ACMASTER IN CREDIT---------------------------------------------------------------------
            GrName = GetGroupNames("Profit and Loss Account", "DR")
            ' Debit-group accounts holding a credit balance become single credit lines with their
            ' amount in column 9.
            For i = 0 To UBound(GrName)
                For j As Integer = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = GrName(i) Then
                        Dim AcBal As Double = Val(DT.Rows(j).Item("CR_Balance").ToString)
                        If AcBal > 0 Then
                            If cnt1 >= cnt Then
                                .Rows.Add()
                                .Rows(cnt1).Cells(0).Value = cnt1 + 1
                            End If
                            .Rows(cnt1).Cells(6).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(cnt1).Cells(9).Value = Format(AcBal, "0.00")
                            cnt1 = cnt1 + 1
                        End If
                    End If
                Next
            Next


            '------------------------------------------------------------GRAND TOTAL------------------------------------------------------------
            Dim DrTotal As Double = 0, CrTotal As Double = 0
            ' Starting at cnt2 leaves out the trading section and its total rows, which would
            ' otherwise be added in again.
            For i = cnt2 To DGV1.Rows.Count - 1
                DrTotal += Val(.Rows(i).Cells(4).Value)
                CrTotal += Val(.Rows(i).Cells(9).Value)
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal, "0.00")
            Dim Diff As Double = DrTotal - CrTotal
            ' From here on, GrossProfit holds the net difference rather than the trading one. The
            ' next Show recomputes it through TradingAc before reading it.
            GrossProfit = Diff
            .Rows.Add()
            Diff = Math.Abs(Diff)

            ' Net Profit or Net Loss balances the two sides the same way as in TradingAc: the
            ' difference goes on the smaller side, and both final totals equal the larger one.
            ' Equal totals show a Net Loss of 0.00.
            If DrTotal < CrTotal Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Net Profit"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal + Diff, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal, "0.00")
            Else
                .Rows(.Rows.Count - 1).Cells(6).Value = "Net Loss"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(Diff, "0.00")
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrTotal, "0.00")
                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrTotal + Diff, "0.00")
            End If

        End With

    End Sub

    ''' <summary>
    ''' Prints whatever the grid currently holds, with the chosen dates as the filter text. It does
    ''' not rebuild the report.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Dim Filt As String = "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy")
        PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Profit and Loss Account", Filt)
    End Sub
End Class
