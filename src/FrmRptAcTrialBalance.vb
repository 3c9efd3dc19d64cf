' Builds a trial balance in a grid, with each account's balance as at the end date taken from its
' opening balance plus cleared ledger entries and split into debit and credit columns, followed by
' an Opening Stock row valued from item stock before the start date. Load sets the date range from
' CurrentYear, sets up Enter handling and fonts, and then fills the grid. The Show button and
' Ctrl+D refill it. On a detailed row, Ctrl+D passes the account id through ReturnValue to the
' ledger form. Ctrl+X exports the grid and Ctrl+P prints it.
Imports HPLib

Public Class FrmRptAcTrialBalance
    Private Sub FrmRptAcTrialBalance_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()

        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "Trial Balance", 1)
        End If
        If e.Control And e.KeyCode = Keys.P Then
            Print_DataGridView(DGV1, CmpFullName, "Trial Balance", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        End If
    End Sub
    Private Sub FrmRptAcTrialBalance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' For a CurrentYear such as "2023-24", FY1 is "2023" and FY2 becomes "2024", so the range
        ' runs from 1-Apr-2023 to 31-Mar-2024. The century is always taken as 20.
        Dim FY1 As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
        Dim FY2 As String = Microsoft.VisualBasic.Right(CurrentYear, 2)
        FY2 = "20" & FY2
        DTPDate1.Value = New Date(CInt(FY1), 4, 1)
        DTPDate2.Value = New Date(CInt(FY2), 3, 31)
        ShowInGrid()

        Dim CTRL As System.Windows.Forms.Control
        For Each CTRL In Me.Controls
            If TypeOf CTRL Is System.Windows.Forms.TextBox Or TypeOf CTRL Is System.Windows.Forms.ComboBox Or TypeOf CTRL Is System.Windows.Forms.MaskedTextBox Or TypeOf CTRL Is System.Windows.Forms.DateTimePicker Then
                AddHandler CTRL.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                CTRL.Font = SysFnt
            End If
            If TypeOf CTRL Is System.Windows.Forms.Label Then
                ' Only labels with an empty Tag get the system font, so tagged labels keep their
                ' designer font.
                If CTRL.Tag = "" Then CTRL.Font = SysFnt
            End If
        Next CTRL
    End Sub
    Private Sub ShowInGrid()
        DGV1.DataSource = Nothing
        Dim SQLStr As String

        ' Unchecked groups balances by Under; checked lists each account. The sign of the balance
        ' picks the column: positive goes to Dr, and a negative of at least one cent goes to Cr as
        ' its absolute value; a smaller negative residue counts as zero.
        If ChkDetail.Checked = False Then
            SQLStr = "SELECT Under, iif(Sum(balance)>0,Sum(balance),0) as Dr_Balance, iif(Sum(balance)<=-0.01,abs(Sum(balance)),0) as Cr_Balance"
            ' Opening balances are signed plus for DR and minus otherwise, and ledger rows add dr
            ' minus cr with nulls as zero. Only the end date bounds the ledger. For example, an
            ' opening of 500 CR with a cleared dr of 200 and cr of 50 gives -500+150 = -350, which
            ' shows as Cr 350.
            SQLStr = SQLStr & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster " _
                                    & " union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal" _
                                    & " from ledger where EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id )" _
                                    & " AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
            ' Account balances are summed within each group before the sign test, so debit and
            ' credit accounts under the same Under net against each other.
            SQLStr = SQLStr & " Group By Under"
        Else
            SQLStr = "SELECT account_name, iif(balance>0,balance,0) as Dr_Balance, iif(balance<=-0.01,abs(balance),0) as Cr_Balance"
            ' This is the same balance subquery as the grouped branch, so both queries return
            ' three columns in the same order: name, Dr, Cr.
            SQLStr = SQLStr & " FROM (SELECT ac_id, sum(bal) AS balance FROM (select ac_id, iif(crdr='DR', opening_balance, -1 * opening_balance) as bal from acmaster " _
                                    & " union all select ac_id, sum(iif(isnull(dr),0,dr)-iif(isnull(cr),0,cr)) as bal" _
                                    & " from ledger where EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and IsClere='YES' group by ac_id )" _
                                    & " AS tbl GROUP BY ac_id) AS tbl2 INNER JOIN acmaster ON tbl2.ac_id=acmaster.ac_id"
        End If

        Dim DT As DataTable
        DT = DBHandel.GridSet(SQLStr)

        Dim TotStock As Double = 0
        ' Stock is valued as at the start of the start date. Each row's inward is reduced by all outward for
        ' the same SysBatchNo and Godown, and only positive remainders are kept.
        SQLStr = "SELECT A.SrNo, A.ITEM_ID, A.TDate AS Transaction_Date, (Inward-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER'))) AS Qty, A.Rate, A.Narration, A.Batch_No, A.ExpiryDate, A.Godown, A.SysBatchNo"
        SQLStr = SQLStr & " FROM ItemStock AS A"
        SQLStr = SQLStr & " WHERE ((([Inward]-(Select Sum(OutWard) from ItemStock where SysBatchNo=A.SysBatchNo and Godown=A.Godown and (TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or TrEntryType='ITEM_MASTER')))>0))"
        SQLStr = SQLStr & " and (A.TDate<#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# or A.TrEntryType='ITEM_MASTER')"

        Dim DT1 As DataTable = DBHandel.GridSet(SQLStr)
        Dim I As Integer
        For I = 0 To DT1.Rows.Count - 1
            ' Val turns an empty or non-numeric Qty into 0, but CDbl throws on an empty Rate.
            TotStock = TotStock + (Val(DT1.Rows(I)("Qty").ToString) * CDbl(DT1.Rows(I)("Rate").ToString))
        Next
        Dim DR As DataRow
        ' The row is filled by column position, which works for both query shapes because each has
        ' the name, Dr and Cr columns in that order.
        DR = DT.NewRow
        DR(0) = "Opening Stock"
        DR(1) = TotStock
        DR(2) = 0
        DT.Rows.Add(DR)

        DGV1.DataSource = DT
        DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        For I = 0 To DGV1.Columns.Count - 1
            DGV1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
        Next
        ' The loop runs backward so each removal does not shift rows not yet visited. Rows are
        ' removed from the bound table, and only rows whose Dr and Cr both print as "0" are
        ' dropped.
        For I = DGV1.Rows.Count - 1 To 0 Step -1
            If DGV1.Rows.Item(I).Cells(1).Value.ToString = "0" And DGV1.Rows.Item(I).Cells(2).Value.ToString = "0" Then
                DT.Rows.RemoveAt(I)
            End If
        Next I
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowInGrid()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If e.Control And e.KeyCode = Keys.D Then
            If ChkDetail.Checked = True Then
                ' The account is found by the name shown in the first cell, with quotes doubled
                ' for the SQL literal. A missing match yields 0 through Val, and then nothing
                ' opens.
                Dim AcId As Integer = CInt(Val(DBHandel.ViewSingleRecord("Select Ac_ID from AcMaster where Account_Name='" & Replace(DGV1.CurrentRow.Cells(0).Value.ToString, "'", "''") & "'")))
                If Val(AcId) > 0 Then
                    ' ReturnValue must be set before ShowDialog because it is how the ledger form
                    ' receives the account.
                    ReturnValue = AcId
                    FrmRptLedger.ShowDialog()
                End If
            Else
                ' A grouped row has no single account, so Ctrl+D switches to the detailed view
                ' instead.
                ChkDetail.Checked = True
                ShowInGrid()
            End If
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Print_DataGridView(DGV1, CmpFullName, "Trial Balance", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
