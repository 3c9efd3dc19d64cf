' Builds an income-and-expense breakdown for the year. One SQL query gives each account's closing
' balance. TradingAc lays out debit-side groups and accounts in DGV1 and credit-side ones in DGV2.
' DisplayDrChart and DisplayCRChart then turn each grid's amounts into percentage shares and send
' them to a report shown in CRV1 and CRV2. The charts read only the grid cells, so the grids must
' be filled first, and column positions (1 group, 2 particular, 3 amount, 4 percent) are relied on
' throughout.
Imports HPLib.DBHandel

Public Class FrmChartIncomeExp

    ''' <summary>
    ''' Order matters: both chart methods read the amounts that TradingAc writes into the grid
    ''' cells, so running them first would chart the previous contents or nothing.
    ''' </summary>
    Private Sub BtnShow_Click(sender As Object, e As EventArgs) Handles BtnShow.Click
        TradingAc()
        DisplayDrChart()
        DisplayCRChart()
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from scratch so a second Show click starts with no rows; TradingAc needs
    ''' empty grids because it uses its running counter as the row index.
    ''' </summary>
    Private Sub AddColInGrid()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "SrNO")
            .Columns.Add("DrGroup", "Group")
            .Columns.Add("DrParticular", "Particular")
            .Columns.Add("DrAcBal", "Ac_Balance")
            .Columns.Add("Per", "Per(%)")
            ' Column 3 holds the formatted amount; the chart and key-handling code find amounts
            ' and percentages by the indexes 3 and 4, not by column name.
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Sorting is disabled because row order carries meaning: each group header row must
            ' stay directly above the account rows listed under it.
            For c As Integer = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With

        With DGV2
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "SrNO")
            .Columns.Add("CrGroup", "Group")
            .Columns.Add("CrParticular", "Particular")
            .Columns.Add("CrAcBal", "Ac_Balance")
            .Columns.Add("Per", "Per(%)")
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            For c As Integer = 0 To DGV2.Columns.Count - 1
                DGV2.Columns(c).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
    End Sub

    ''' <summary>
    ''' Fills DGV1 with debit balances and DGV2 with credit balances. Each side lists its own
    ''' Trading Account groups (a header row, then accounts in column 2), then accounts from the
    ''' opposite Trading groups whose balance falls on this side (column 1, no header), then the
    ''' same two passes for Profit and Loss Account groups. Only balances above zero produce a row.
    ''' </summary>
    Private Sub TradingAc()

        AddColInGrid()

        ' Dr_Balance keeps the signed balance when it is above -0.01, and Cr_Balance holds the
        ' absolute value of any negative balance; for -0.005 that gives Dr_Balance -0.005 and
        ' Cr_Balance 0.005, and the later "> 0" checks drop the negative debit, so only a credit
        ' row appears.
        Dim str As String = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
        ' Each account's balance is its opening balance (positive when crdr is 'DR', negated
        ' otherwise) plus ledger dr minus cr up to and including DTPDate2, with missing dr or cr
        ' taken as 0. DTPDate1 is not used, so the figures run cumulatively to the end date. The
        ' inner join adds the account name and its group (Under).
        str = str & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster  union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"

        Dim Dt As DataTable = GridSet(str)

        Dim grandTotal As Double = 0.0

        ' TRADING ACCOUNT DEBIT BALANCE ------------------------------------------------ 
        ' Purches Acount
        With DGV1
            ' srno is both the serial number shown and the index of the next row: rows are only
            ' appended to a grid that starts empty, so after each Rows.Add the new row sits at
            ' index srno.
            Dim srno As Integer = 0
            Dim strArr() As String = GetGroupNames("Trading Account", "DR")
            For j = 0 To UBound(strArr)
                ' A header row is added for each group name, even when none of its accounts ends
                ' up listed under it.
                .Rows.Add()
                .Rows(srno).Cells(0).Value = srno + 1
                .Rows(srno).Cells(1).Value = strArr(j)
                srno = srno + 1
                For i = 0 To Dt.Rows.Count - 1
                    ' Accounts belong to a group when their Under value equals the group name; the
                    ' whole table is scanned once per group.
                    If Dt.Rows(i).Item("Under") = strArr(j) Then
                        ' Val reads the leading numeric part of the text and gives 0 for empty or
                        ' non-numeric text, so a null balance counts as zero and is skipped below.
                        Dim DrAmt As Double = Val(Dt.Rows(i).Item("DR_Balance").ToString)
                        If DrAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(2).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(DrAmt, "0.00")
                            srno = srno + 1
                            grandTotal = grandTotal + DrAmt
                        End If
                    End If
                Next

            Next

            ' Sale Account
            strArr = GetGroupNames("Trading Account", "CR")
            ' Credit-type Trading groups get no header here; their accounts with a debit balance
            ' are listed by name in column 1, which the chart code uses as the label when column 2
            ' is empty.
            For j = 0 To UBound(strArr)
                For i = 0 To Dt.Rows.Count - 1
                    If Dt.Rows(i).Item("Under") = strArr(j) Then
                        Dim DrAmt As Double = Val(Dt.Rows(i).Item("DR_Balance").ToString)
                        If DrAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(1).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(DrAmt, "0.00")
                            srno = srno + 1
                            grandTotal = grandTotal + DrAmt
                        End If
                    End If
                Next
            Next

            ' PROFIT AND LOST BALANCE SHEET DEBIT BALANCE -------------------------------------------
            strArr = GetGroupNames("Profit and Loss Account", "DR")
            ' Same layout as the Trading debit pass: a header per Profit and Loss debit group,
            ' then its accounts with a debit balance in column 2.
            For j = 0 To UBound(strArr)
                .Rows.Add()
                .Rows(srno).Cells(0).Value = srno + 1
                .Rows(srno).Cells(1).Value = strArr(j)
                srno = srno + 1
                For i = 0 To Dt.Rows.Count - 1
                    If Dt.Rows(i).Item("Under") = strArr(j) Then
                        Dim DrAmt As Double = Val(Dt.Rows(i).Item("DR_Balance").ToString)
                        If DrAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(2).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(DrAmt, "0.00")

                            srno = srno + 1
                            grandTotal = grandTotal + DrAmt
                        End If
                    End If
                Next
            Next

            ' Profit and Loss credit groups contribute only their accounts that hold a debit
            ' balance, listed in column 1 without a header.
            strArr = GetGroupNames("Profit and Loss Account", "CR")
            For j = 0 To UBound(strArr)
                For i = 0 To Dt.Rows.Count - 1
                    If Dt.Rows(i).Item("Under") = strArr(j) Then
                        Dim DrAmt As Double = Val(Dt.Rows(i).Item("DR_Balance").ToString)
                        If DrAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(1).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(DrAmt, "0.00")
                            srno = srno + 1
                            grandTotal = grandTotal + DrAmt
                        End If
                    End If
                Next
            Next
        End With


        ' TRADING ACCOUNT CREDIT BALANCE ------------------------------------------------ 
        Dim grandCRTotal As Double = 0.0

        ' The credit grid mirrors the debit grid with the roles swapped: headers come from the CR
        ' group lists, and amounts come from Cr_Balance, which is already positive for credit
        ' balances.
        With DGV2

            Dim srno As Integer = 0
            ' sale amount
            Dim strArray() As String = GetGroupNames("Trading Account", "CR")
            For j = 0 To UBound(strArray)
                .Rows.Add()
                .Rows(srno).Cells(0).Value = srno + 1
                .Rows(srno).Cells(1).Value = (strArray(j))
                srno = srno + 1
                For i = 0 To Dt.Rows.Count - 1
                    If (Dt.Rows(i).Item("Under") = strArray(j)) Then
                        Dim balAmt As Double = 0
                        balAmt = Val(Dt.Rows(i).Item("CR_Balance").ToString)
                        If balAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(2).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(balAmt, "0.00")
                            srno = srno + 1
                            grandCRTotal = grandCRTotal + balAmt
                        End If
                    End If
                Next
            Next

            ' Purches Acount Negative amount
            Dim strArrayDr() As String = GetGroupNames("Trading Account", "DR")
            ' Debit-type Trading groups get no header here; only their accounts that ended with a
            ' credit balance are listed, by name in column 1.
            For j = 0 To UBound(strArrayDr)
                For i = 0 To Dt.Rows.Count - 1
                    If (Dt.Rows(i).Item("Under") = strArrayDr(j)) Then
                        Dim balAmt As Double = Val(Dt.Rows(i).Item("CR_Balance").ToString)
                        If balAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(1).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(balAmt, "0.00")
                            srno = srno + 1
                            grandCRTotal = grandCRTotal + balAmt
                        End If
                    End If
                Next
            Next

            ' PROFIT AND LOST BALANCE SHEET CREDIT BALANCE -------------------------------------------

            '*** Income Groups in Profit and Loss Account 
            strArray = GetGroupNames("Profit and Loss Account", "CR")
            For j = 0 To UBound(strArray)
                .Rows.Add()
                .Rows(srno).Cells(0).Value = srno + 1
                .Rows(srno).Cells(1).Value = strArray(j)
                srno = srno + 1

                For i = 0 To Dt.Rows.Count - 1
                    If (Dt.Rows(i).Item("Under") = strArray(j)) Then
                        Dim balAmt As Double = 0.0
                        balAmt = Val(Dt.Rows(i).Item("CR_Balance").ToString)
                        If balAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(2).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(balAmt, "0.00")

                            srno = srno + 1
                            grandCRTotal = grandCRTotal + balAmt
                        End If
                    End If
                Next
            Next

            ' Profit and Loss debit groups contribute only accounts with a credit balance, listed
            ' in column 1 without a header.
            strArrayDr = GetGroupNames("Profit and Loss Account", "DR")
            For j = 0 To UBound(strArrayDr)
                For i = 0 To Dt.Rows.Count - 1
                    If (Dt.Rows(i).Item("Under") = strArrayDr(j)) Then
                        Dim balAmt As Double = Val(Dt.Rows(i).Item("CR_Balance").ToString)
                        If balAmt > 0 Then
                            .Rows.Add()
                            .Rows(srno).Cells(0).Value = srno + 1
                            .Rows(srno).Cells(1).Value = Dt.Rows(i).Item("Account_Name")
                            .Rows(srno).Cells(3).Value = Format(balAmt, "0.00")
                            srno = srno + 1
                            grandCRTotal = grandCRTotal + balAmt
                        End If
                    End If
                Next
            Next

        End With

    End Sub


    ''' <summary>
    ''' Sets the pickers to a year running from 1 April to 31 March. The first four characters of
    ''' CurrentYear are taken as the start year and the last two as the end year's final digits;
    ''' "2023-24" gives 1 Apr 2023 and 31 Mar 2024. CInt fails if those characters are not digits.
    ''' </summary>
    Private Sub FrmChartIncomeExp_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        Dim S, e1 As String
        S = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
        e1 = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
        ' Prefixing "20" means only end years from 2000 to 2099 can be formed.
        e1 = "20" & e1

        DTPDate1.Value = New Date(CInt(S), 4, 1)
        DTPDate2.Value = New Date(CInt(e1), 3, 31)

    End Sub

    ''' <summary>
    ''' Header rows have no value in column 3, so they are left out of the total, get no percentage
    ''' and never reach the chart. This runs again after each deletion, so the percentages refer to
    ''' the rows still in the grid.
    ''' </summary>
    Private Sub DisplayDrChart()

        Dim Total As Double
        Dim total1 As Double
        Total = 0.0
        ' The total is read back from the formatted cell text, so it sums the amounts as rounded
        ' to two decimals.
        For i = 0 To DGV1.Rows.Count - 1
            If Not IsNothing(DGV1.Rows(i).Cells(3).Value) Then
                Total = Total + Val(DGV1.Rows(i).Cells(3).Value.ToString)
            End If
        Next

        With DGV1
            For i = 0 To .RowCount - 1
                If Not IsNothing(.Rows(i).Cells(3).Value) Then
                    total1 = Val(.Rows(i).Cells(3).Value.ToString)
                    ' For amounts 300.00 and 100.00 the total is 400, giving 75.00 and 25.00 in
                    ' column 4.
                    Dim Percnt As Double = (total1 * 100) / Total
                    .Rows(i).Cells(4).Value = Format(Percnt, "0.00")
                End If
            Next
        End With

        ' The chart table holds a label and the percentage, not the money amount, so the report
        ' plots each account's share.
        Dim Dt As New DataTable

        Dt.Columns.Add("Account_Name")
        Dt.Columns.Add("Amount", GetType(Double))

        With DGV1
            For i = 0 To DGV1.RowCount - 1
                If Not IsNothing(.Rows(i).Cells(4).Value) Then
                    Dim Dr As DataRow = Dt.NewRow
                    ' Accounts listed under a header carry their name in column 2, and those
                    ' listed without one carry it in column 1, so the label falls back to column
                    ' 1.
                    If Not IsNothing(.Rows(i).Cells(2).Value) Then
                        Dr(0) = .Rows(i).Cells(2).Value.ToString
                    Else
                        Dr(0) = .Rows(i).Cells(1).Value.ToString
                    End If
                    Dr(1) = Val(.Rows(i).Cells(4).Value.ToString)
                    Dt.Rows.Add(Dr)
                End If
            Next
        End With
        Dim rpt As New RptIEChart1
        rpt.SetDataSource(Dt)

        ' The new report is attached before the old one is disposed, so the viewer never refers to
        ' a disposed report while each call's fresh report object replaces the last.
        Dim oldRpt As IDisposable = TryCast(CRV1.ReportSource, IDisposable)
        CRV1.ReportSource = rpt
        If oldRpt IsNot Nothing Then oldRpt.Dispose()

        CRV1.DisplayGroupTree = False
        CRV1.DisplayToolbar = False
        CRV1.DisplayStatusBar = False

    End Sub

    ''' <summary>
    ''' Same steps as DisplayDrChart, applied to DGV2 and CRV2 with the same report class and the
    ''' same two-column table.
    ''' </summary>
    Private Sub DisplayCRChart()

        Dim Total As Double
        Dim total1 As Double
        Total = 0.0
        For i = 0 To DGV2.Rows.Count - 1
            If Not IsNothing(DGV2.Rows(i).Cells(3).Value) Then
                Total = Total + Val(DGV2.Rows(i).Cells(3).Value.ToString)
            End If
        Next

        With DGV2
            For i = 0 To .RowCount - 1
                If Not IsNothing(.Rows(i).Cells(3).Value) Then
                    total1 = Val(.Rows(i).Cells(3).Value.ToString)
                    Dim Percnt As Double = (total1 * 100) / Total
                    .Rows(i).Cells(4).Value = Format(Percnt, "0.00")
                End If
            Next
        End With

        Dim Dt As New DataTable

        Dt.Columns.Add("Account_Name")
        Dt.Columns.Add("Amount", GetType(Double))

        With DGV2
            For i = 0 To DGV2.RowCount - 1
                If Not IsNothing(.Rows(i).Cells(4).Value) Then
                    Dim Dr As DataRow = Dt.NewRow
                    If Not IsNothing(.Rows(i).Cells(2).Value) Then
                        Dr(0) = .Rows(i).Cells(2).Value.ToString
                    Else
                        Dr(0) = .Rows(i).Cells(1).Value.ToString
                    End If
                    Dr(1) = Val(.Rows(i).Cells(4).Value.ToString)
                    Dt.Rows.Add(Dr)
                End If
            Next
        End With
        Dim rpt As New RptIEChart1
        rpt.SetDataSource(Dt)

        Dim oldRpt As IDisposable = TryCast(CRV2.ReportSource, IDisposable)
        CRV2.ReportSource = rpt
        If oldRpt IsNot Nothing Then oldRpt.Dispose()

        CRV2.DisplayGroupTree = False
        CRV2.DisplayToolbar = False
        CRV2.DisplayStatusBar = False

    End Sub

    ''' <summary>
    ''' Delete removes an account row from the debit grid and redraws its chart so the remaining
    ''' shares are recomputed. Rows without a percentage, such as group headers, are ignored. Only
    ''' the grid changes, and the next Show click rebuilds the row.
    ''' </summary>
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DGV1.CurrentRow IsNot Nothing Then
            If Not IsNothing(DGV1.Rows(DGV1.CurrentRow.Index).Cells(4).Value) = True Then
                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                Call DisplayDrChart()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same handling for the credit grid, redrawing CRV2.
    ''' </summary>
    Private Sub DGV2_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV2.KeyDown
        If e.KeyCode = Keys.Delete AndAlso DGV2.CurrentRow IsNot Nothing Then
            If Not IsNothing(DGV2.Rows(DGV2.CurrentRow.Index).Cells(4).Value) = True Then
                DGV2.Rows.RemoveAt(DGV2.CurrentRow.Index)
                Call DisplayCRChart()
            End If
        End If
    End Sub

End Class
