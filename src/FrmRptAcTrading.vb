' Builds a two-sided trading account report in DGV1 for the range set in DTPDate1 and DTPDate2.
' The show button values opening stock and then loads every account's balance once. It fills the
' debit columns 1 to 4 top down using DgvRow2, then fills the credit columns 6 to 9 from row 0
' using DgvRow1, reusing rows the debit side already created. Closing stock, column totals and a
' gross profit or loss balancing row follow. Loading the form sets the dates from
' GlobalData.CurrentYear, and the key and print handlers close, export or print the grid.
Imports HPLib

Public Class FrmRptAcTrading

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        With DGV1
            .Rows.Clear()
            .Columns.Clear()

            Dim Length As Double
            Dim Length2 As Double
            Dim Arr() As String
            Dim Arr2() As String
            Dim Arr3() As String
            Dim Arr4() As String

            Dim i As Integer
            Dim j As Integer
            Dim DT As DataTable

            Dim DrTotal As Double
            Dim CrTotal As Double

            Dim GrossLoss_Profit As Double
            Dim CurrentRow As Integer

            ' DgvRow2 is the next free row on the debit side and DgvRow1 on the credit side. All
            ' debit rows are added before any credit row, so the credit side writes into existing
            ' rows and only adds rows once DgvRow1 reaches DgvRow2.
            Dim DgvRow1 As Integer
            Dim DgvRow2 As Integer

            DgvRow1 = 0
            DgvRow2 = 0


            '------------------------ ADD COLUMNS --------------------------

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

            '-------------- DETAILS ENTRY ------------------------------

            Dim DrCrString As Integer
            ' Running value of opening stock, summed as quantity times rate over the rows the
            ' query below returns.
            Dim StockSum As Double = 0
            ' Opening stock is valued as at the start of the start date. For each opening stock
            ' row, or inward batch row before it, the quantity left is its inward less all outward
            ' for the same SysBatchNo and Godown before that date. For example, inward 100 less outward 40 at rate 12.5 gives 60 * 12.5 =
            ' 750.
            Dim Query As String = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, (Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER'))) AS Qty, A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            Query = Query & " FROM ItemStock AS A"
            Query = Query & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER')))>0))"
            Query = Query & " and (A.TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or A.TrEntryType='ITEM_MASTER')"
            ' DBHandel.GridSet runs the query text and hands back a DataTable that the loop reads
            ' row by row.
            DT = DBHandel.GridSet(Query)
            For i = 0 To DT.Rows.Count - 1
                ' Val turns the Qty text into a number, and the Rate text is converted implicitly
                ' in the multiplication.
                StockSum = StockSum + Val(DT.Rows(i).Item("Qty").ToString) * DT.Rows(i).Item("Rate").ToString
            Next i
            ' Opening stock always takes row 0 on the debit side, with its value in column 4, so
            ' it counts toward the debit grand total.
            .Rows.Add()
            .Rows(DgvRow2).Cells(0).Value = DgvRow2 + 1
            .Rows(DgvRow2).Cells(1).Value = "Opening Stock"
            .Rows(DgvRow2).Cells(4).Value = Format(StockSum, "0.00")
            DgvRow2 += 1

            ' Each account's balance is its opening balance, taken as negative when crdr is not
            ' 'DR', plus cleared ledger dr minus cr from the start date to the end date. For example, an opening of
            ' 500 CR with dr 200 and cr 50 gives -350, so Cr_Balance is 350.
            Query = "SELECT account_name, Under, iif(balance>-0.01,balance,0) as Dr_Balance, iif(balance<0,abs(balance),0) as Cr_Balance"
            ' The union keeps every account's opening balance even with no cleared ledger entries
            ' in the range. The outer iif splits each balance: 350 gives Dr_Balance 350 and
            ' Cr_Balance 0, while -350 gives Dr_Balance 0 and Cr_Balance 350.
            Query = Query & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster  union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal from ledger where EntryDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id ) AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            ' This table feeds all four group loops below, until the closing stock query replaces
            ' DT.
            DT = DBHandel.GridSet(Query)


            ' Each debit group gets a heading row with its name in column 1, then one row per
            ' account under it in columns 2 and 3. The group's total is written back into the
            ' heading row once its accounts are summed.
            Arr = GetGroupNames("Trading Account", "DR") 'GET ARRAYS
            For i = 0 To UBound(Arr) Step 1 'FOR SEARCH GROUPS			
                .Rows.Add()
                .Rows(DgvRow2).Cells(0).Value = DgvRow2 + 1
                .Rows(DgvRow2).Cells(1).Value = Arr(i)
                ' Remembers the heading row index so the group total can be written after its
                ' account rows are added.
                DrCrString = DgvRow2
                DgvRow2 += 1
                DrTotal = 0

                For j = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = Arr(i) Then 'FOR MATCH GROUPS
                        Length = Val(DT.Rows(j).Item("DR_Balance").ToString)


                        ' Accounts with a zero debit balance are skipped, including those whose
                        ' balance is on the credit side.
                        If Length > 0 Then

                            DrTotal = DrTotal + Length

                            .Rows.Add()
                            .Rows(DgvRow2).Cells(0).Value = DgvRow2 + 1
                            .Rows(DgvRow2).Cells(2).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(DgvRow2).Cells(3).Value = Format(Length, "0.00")
                            DgvRow2 += 1
                        End If
                    End If
                Next j
                ' For example, accounts of 300 and 200 under one group put 500.00 in the heading
                ' row's column 4.
                .Rows(CInt(DrCrString)).Cells(4).Value = Format(DrTotal, "0.00")
            Next i

            '--CR Side Entry---
            Arr2 = GetGroupNames("Trading Account", "CR") 'GET ARRAYS
            ' Accounts under credit groups that carry a debit balance are placed on the debit side
            ' as single rows. The amount goes straight into column 4, so it joins the debit column
            ' total without a group heading.
            For i = 0 To UBound(Arr2) Step 1 'FOR SEARCH GROUPS
                For j = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = Arr2(i) Then 'FOR MATCH GROUPS
                        Length2 = Val(DT.Rows(j).Item("DR_Balance").ToString)
                        If Length2 > 0 Then
                            .Rows.Add()
                            .Rows(DgvRow2).Cells(0).Value = DgvRow2 + 1
                            .Rows(DgvRow2).Cells(1).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(DgvRow2).Cells(4).Value = Format(Length2, "0.00")
                            DgvRow2 += 1
                        End If
                    End If
                Next j
            Next i
            '--In CR If GROUP Leger ADDED Then Continue First This Loop----
            Arr4 = GetGroupNames("Trading Account", "CR")  'GET ARRAYS
            ' The credit side starts again at row 0 and fills columns 6 to 9 beside the debit
            ' rows.
            For i = 0 To UBound(Arr4) Step 1 'FOR SEARCH GROUPS		
                ' A row is added only when the credit side has used every row the debit side made.
                ' For example, if DgvRow2 is 6, rows 0 to 5 are reused and row 6 is added new.
                If DgvRow1 >= DgvRow2 Then
                    .Rows.Add()
                    .Rows(DgvRow1).Cells(0).Value = DgvRow1 + 1
                End If
                .Rows(DgvRow1).Cells(6).Value = Arr4(i)
                ' Keeps the heading row index so CrTotal can be placed there once the group's
                ' accounts are listed.
                CurrentRow = DgvRow1
                DgvRow1 += 1

                CrTotal = 0

                For j = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = Arr4(i) Then 'FOR MATCH GROUPS
                        Dim Length4 As Double
                        Length4 = 0
                        Length4 = Val(DT.Rows(j).Item("CR_Balance").ToString)


                        If Length4 > 0 Then
                            CrTotal = CrTotal + Length4
                            If DgvRow1 >= DgvRow2 Then
                                .Rows.Add()
                                .Rows(DgvRow1).Cells(0).Value = DgvRow1 + 1
                            End If
                            .Rows(DgvRow1).Cells(7).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(DgvRow1).Cells(8).Value = Format(Length4, "0.00")
                            DgvRow1 += 1
                        End If
                    End If
                Next j
                ' The group's credit total goes into column 9 of its heading row, which feeds the
                ' credit grand total.
                .Rows(CInt(CurrentRow)).Cells(9).Value = Format(CrTotal, "0.00")
            Next i

            '--In DR If GROUP Leger ADDED Then Continue Second This Loop----
            Arr3 = GetGroupNames("Trading Account", "DR")  'GET ARRAYS
            ' This mirrors the debit-side pass. Accounts under debit groups with a credit balance
            ' appear on the credit side, with the name in column 6 and the amount directly in
            ' column 9.
            For i = 0 To UBound(Arr3) Step 1 'FOR SEARCH GROUPS
                For j = 0 To DT.Rows.Count - 1
                    If DT.Rows(j).Item("Under") = Arr3(i) Then 'FOR MATCH GROUPS
                        Dim Length3 As Double
                        Length3 = Val(DT.Rows(j).Item("CR_Balance").ToString)
                        If Length3 > 0 Then
                            If DgvRow1 >= DgvRow2 Then
                                .Rows.Add()
                                .Rows(DgvRow1).Cells(0).Value = DgvRow1 + 1
                            End If
                            .Rows(DgvRow1).Cells(6).Value = DT.Rows(j).Item("Account_Name")
                            .Rows(DgvRow1).Cells(9).Value = Format(Length3, "0.00")
                            DgvRow1 += 1
                        End If
                    End If
                Next j
            Next i

            '------------ CLOSING -------------
            Dim StockSum2 As Double = 0
            ' Closing stock counts all outward up to and including the end date. Unlike the
            ' opening query, it has no exception for ITEM_MASTER rows.
            Query = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, (Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#)) AS Qty, A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
            Query = Query & " FROM ItemStock AS A"
            Query = Query & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#))>0))"
            Query = Query & " and A.TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            DT = DBHandel.GridSet(Query)
            For i = 0 To DT.Rows.Count - 1
                StockSum2 = StockSum2 + Val(DT.Rows(i).Item("Qty").ToString) * DT.Rows(i).Item("Rate").ToString
            Next i

            ' Closing stock takes the next free credit row, reusing a debit row if one exists at
            ' that index.
            If DgvRow1 >= DgvRow2 Then
                .Rows.Add()
                .Rows(DgvRow1).Cells(0).Value = DgvRow1 + 1
            End If
            .Rows(DgvRow1).Cells(6).Value = "Closing Stock"
            .Rows(DgvRow1).Cells(9).Value = Format(StockSum2, "0.00")
            DgvRow1 += 1

            ' Columns 4 and 9 hold the group and side amounts that make up the totals, so they are
            ' shown in bold.
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
            .Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)

            'Grand Total Row Entry

            Dim DrAcount As Double = 0
            Dim CrAcount As Double = 0


            ' Only columns 4 and 9 are summed. Account amounts in columns 3 and 8 are already
            ' included in their group totals, so adding them would count them twice.
            For j = 0 To DGV1.Rows.Count - 1
                DrAcount = DrAcount + Val(.Rows(j).Cells(4).Value)
                CrAcount = CrAcount + Val(.Rows(j).Cells(9).Value)
            Next
            ' The first total row puts its labels in columns 2 and 7, while the balancing total
            ' row below uses columns 1 and 6.
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(2).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrAcount, "0.00")
            .Rows(.Rows.Count - 1).Cells(7).Value = "Total"
            .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrAcount, "0.00")
            ' The sign is dropped below, and the comparison decides which side the difference
            ' balances.
            GrossLoss_Profit = DrAcount - CrAcount
            .Rows.Add()
            GrossLoss_Profit = Math.Abs(GrossLoss_Profit)

            ' For example, debit 8000 and credit 10000 give a Gross Profit of 2000 on the debit
            ' side, so both final totals read 10000.00. Equal totals fall to the Else branch and
            ' show a Gross Loss of 0.00.
            If DrAcount < CrAcount Then
                .Rows(.Rows.Count - 1).Cells(1).Value = "Gross Profit"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(GrossLoss_Profit, "0.00")

                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrAcount + GrossLoss_Profit, "0.00")

                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(CrAcount, "0.00")
            Else
                ' With a loss, the difference goes on the credit side and is added to the credit
                ' total, so both sides match.
                .Rows(.Rows.Count - 1).Cells(6).Value = "Gross Loss"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(GrossLoss_Profit, "0.00")

                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(1).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(DrAcount, "0.00")

                .Rows(.Rows.Count - 1).Cells(6).Value = "Total"
                .Rows(.Rows.Count - 1).Cells(9).Value = Format((CrAcount + GrossLoss_Profit), "0.00")
            End If

            ' Sorting is turned off so a header click cannot reorder rows, because the debit and
            ' credit entries share rows by position.
            For j = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(j).SortMode = DataGridViewColumnSortMode.NotSortable
            Next j

        End With

    End Sub

    ''' <summary>
    ''' Escape closes the form, Ctrl+X exports the grid to Excel and Ctrl+P prints it with the same
    ''' heading as BtnPrint.
    ''' </summary>
    Private Sub FrmRptAcTrading_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Comparison binds tighter than And, so this checks that Control is held and the key is X.
        If (e.Control And e.KeyCode = Keys.X) Then
            DBHandel.DGVToExcel(DGV1, "Trading Account", 1)
        End If
        If (e.Control And e.KeyCode = Keys.P) Then
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Trading Account", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        End If
    End Sub

    Private Sub FrmRptAcTrading_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The first four characters give the start year and the last two give the end year with
        ' "20" in front. For example, a value like "2023-24" gives 1-Apr-2023 to 31-Mar-2024.
        Dim StartYear As String = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
        Dim EndYear As String = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
        EndYear = "20" & EndYear

        ' The year strings are converted implicitly to integers for the Date constructor.
        DTPDate1.Value = New Date(StartYear, 4, 1)
        DTPDate2.Value = New Date(EndYear, 3, 31)

        Dim C As Control
        ' Only the form's direct child controls are visited, so controls inside containers keep
        ' their own handlers and fonts.
        For Each C In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Or TypeOf C Is MaskedTextBox Or TypeOf C Is DateTimePicker Then
                ' Input controls share GlobalData's KeyDown handler and take the system font.
                AddHandler C.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                C.Font = GlobalData.SysFnt
            End If
            If TypeOf C Is Label Then
                ' Labels with an empty Tag take the system font, while tagged labels keep the font
                ' they were given.
                If C.Tag = "" Then
                    C.Font = GlobalData.SysFnt
                End If
            End If
        Next C
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        ' Prints the grid as currently shown, titled with the company name and the selected date
        ' range.
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Trading Account", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
