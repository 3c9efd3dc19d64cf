' Shows a one-day day book in a single grid, in one of three views chosen in a combo box: item
' stock movement, sale/purchase bills with a totals row, or all ledger entries with one amount
' column. Changing either the combo or the date picker rebuilds the grid for the current choice.
' Pressing Enter on a row hands its key to a detail or entry form through the shared ReturnValue,
' TransactionType and LedgerType variables, which are set before ShowDialog and cleared once it
' returns. Ctrl+R hides a column, Ctrl+S passes the grid to GetSelectedTotal, and the print button
' prints the grid as shown.
Imports HPLib.PrintDGV
Imports HPLib.DBHandel

Public Class FrmRptDayBook

    Private Sub FrmRptDayBook_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    ''' <summary>
    ''' Setting the date first can fire DTPDate1_ValueChanged while the combo has no matching text,
    ''' so nothing loads yet; setting SelectedIndex afterwards raises SelectedIndexChanged, which
    ''' builds the report named by the first combo item for today.
    ''' </summary>
    Private Sub FrmRptDayBook_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        DTPDate1.Value = Now
        CmbDayBookFor.SelectedIndex = 0
    End Sub

    Private Sub CmbDayBookFor_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbDayBookFor.SelectedIndexChanged
        If CmbDayBookFor.Text = "STOCK" Then
            StockRecordInGrid()
        ElseIf CmbDayBookFor.Text = "SALE/PURCHASE" Then
            AllSPRecordInGrid()
        ElseIf CmbDayBookFor.Text = "ALL TRANSACTION" Then
            AllRecordInGrid()
        End If
    End Sub

    Private Sub AllRecordInGrid()
        Dim StrQry As String
        ' The BETWEEN uses the same date at both ends, so only that one day is returned; bounced
        ' entries are excluded, and SrNo=1 keeps one ledger line per entry.
        StrQry = "Select EntryDate, EntryType, RefNo as Entry_No, (Account_Name + '-' + OppAcName + ' ' + Narration)as Particular, DR,CR from LedgerReportQuery where" _
        & " IsClere<>'BOUNCE' and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and SrNo=1"
        StrQry = StrQry & " Order By EntryDate"
        Dim Tbl1 As DataTable = GridSet(StrQry)

        Dim Tbl2 As New DataTable
        Dim Row As DataRow
        Tbl2.Rows.Clear()
        Tbl2.Columns.Clear()

        Tbl2.Columns.Add("EntryDate", GetType(DateTime))
        Tbl2.Columns.Add("EntryType", GetType(String))
        Tbl2.Columns.Add("Entry_No", GetType(Short))
        Tbl2.Columns.Add("Particular", GetType(String))
        Tbl2.Columns.Add("Amount", GetType(Double))
        ' DR and CR are folded into one Amount column: DR is used when it is positive, otherwise
        ' CR. For example, DR 500 and CR 0 gives 500, while DR 0 and CR 300 gives 300. An empty or
        ' null DR reads as 0 through Val, so CR is taken.
        For i As Integer = 0 To Tbl1.Rows.Count - 1
            If Val(Tbl1.Rows(i).Item(4).ToString) > 0 Then
                Row = Tbl2.NewRow
                Row.Item(0) = Tbl1.Rows(i).Item(0)
                Row.Item(1) = Tbl1.Rows(i).Item(1)
                Row.Item(2) = Tbl1.Rows(i).Item(2)
                Row.Item(3) = Tbl1.Rows(i).Item(3)
                Row.Item(4) = Tbl1.Rows(i).Item(4)
                Tbl2.Rows.Add(Row)
            Else
                Row = Tbl2.NewRow
                Row.Item(0) = Tbl1.Rows(i).Item(0)
                Row.Item(1) = Tbl1.Rows(i).Item(1)
                Row.Item(2) = Tbl1.Rows(i).Item(2)
                Row.Item(3) = Tbl1.Rows(i).Item(3)
                Row.Item(4) = Tbl1.Rows(i).Item(5)
                Tbl2.Rows.Add(Row)
            End If
        Next
        DGV1.DataSource = Tbl2
        ' Alignment is only set when rows exist, so an empty day leaves the grid unstyled.
        If DGV1.RowCount > 0 Then
            DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub
    Private Sub AllSPRecordInGrid()
        Dim StrQry As String
        ' The join to AcMaster means only transactions whose Ac_ID exists there are listed; the IN
        ' list limits rows to the six sale and purchase types.
        StrQry = "SELECT TransactionMast.UTNO, TransactionMast.TNO, TransactionMast.Tr_Type, TransactionMast.TrDate, TransactionMast.Ac_ID, TransactionMast.Party_Name, TransactionMast.SalesMan, TransactionMast.TotalAmount, TransactionMast.NetAmount, TransactionMast.GrossAmount FROM TransactionMast INNER JOIN AcMaster ON TransactionMast.Ac_ID = AcMaster.Ac_ID"
        StrQry = StrQry & " where TransactionMast.TrDate=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "#"
        StrQry = StrQry & " and TransactionMast.Tr_Type in ('Credit Purchase', 'Cash Purchase', 'Purchase Return','Cash Sale','Credit Sale','Sale Return')"
        Dim Tbl1 As DataTable = GridSet(StrQry)
        ' A totals row is appended holding the sums of TotalAmount, NetAmount and GrossAmount. The
        ' sums are taken before the row is added, so they never count themselves. Its other cells
        ' stay null, so its UTNO shows as empty text, and the Enter handler skips it. It is added
        ' even on a day with no bills, giving a row of zeros.
        Dim Row As DataRow = Tbl1.NewRow()
        Row.Item(7) = GetTblColTotal(Tbl1, 7)
        Row.Item(8) = GetTblColTotal(Tbl1, 8)
        Row.Item(9) = GetTblColTotal(Tbl1, 9)
        Tbl1.Rows.Add(Row)
        DGV1.DataSource = Tbl1
        If DGV1.RowCount > 0 Then
            DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub

    ''' <summary>
    ''' Sums one column by parsing each cell's text with Val, so null cells count as 0; for example,
    ''' "120", "" and "30.5" add up to 150.5.
    ''' </summary>
    Private Function GetTblColTotal(ByVal TBL As DataTable, ByVal ClNo As Integer) As Double
        GetTblColTotal = 0
        For i As Integer = 0 To TBL.Rows.Count - 1
            GetTblColTotal += Val(TBL.Rows(i).Item(ClNo).ToString())
        Next
    End Function

    Private Sub StockRecordInGrid()
        Dim StrQry As String
        ' Gives one row per item with total inward and outward quantities for the day; rows of
        ' type ITEM_MASTER are left out of the sums.
        StrQry = "SELECT ItemStock.ITEM_ID, ItemMast.Item_Name, Sum(ItemStock.InWard) as In_Ward, Sum(ItemStock.OutWard)as Out_Ward"
        StrQry = StrQry & " FROM ItemStock INNER JOIN ItemMast ON ItemStock.ITEM_ID = ItemMast.ITEM_ID"
        StrQry = StrQry & " where ItemStock.TrEntryType<>'ITEM_MASTER' and  ItemStock.TDate=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# Group By  ItemStock.Item_ID, ItemMast.Item_Name"
        Dim Tbl1 As DataTable = GridSet(StrQry)
        DGV1.DataSource = Tbl1
        If DGV1.RowCount > 0 Then
            DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Ctrl+S is checked before the current-row test, so it still runs when no row is selected.
        If e.Control And e.KeyCode = Keys.S Then
            GetSelectedTotal(DGV1)
        End If
        If DGV1.CurrentRow Is Nothing Then Exit Sub

        If CmbDayBookFor.Text = "STOCK" Then
            If e.KeyCode = Keys.Enter Then
                ' The item id in column 0 is passed to FrmRptStkDetail through ReturnValue and
                ' cleared once the dialog closes.
                If DGV1.CurrentRow.Cells(0).Value.ToString <> "" Then
                    ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
                    My.Forms.FrmRptStkDetail.ShowDialog()
                    ReturnValue = ""
                    e.Handled = True
                End If
            End If
        ElseIf CmbDayBookFor.Text = "SALE/PURCHASE" Then
            If e.KeyCode = Keys.Enter Then
                If DGV1.CurrentRow.Cells(0).Value.ToString <> "" Then
                    ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
                    ' ShowDialog cannot display a form that is an MDI child, so an open default
                    ' instance is closed first; My.Forms then supplies a new instance for the
                    ' dialog.
                    If My.Forms.FrmTransaction.IsMdiChild = True Then
                        My.Forms.FrmTransaction.Close()
                    End If
                    ' Column 2 holds Tr_Type, which tells FrmTransaction which kind of bill
                    ' ReturnValue refers to.
                    TransactionType = DGV1.CurrentRow.Cells(2).Value.ToString
                    My.Forms.FrmTransaction.ShowDialog()
                    ReturnValue = ""
                    TransactionType = ""
                    e.Handled = True
                End If
            End If
        ElseIf CmbDayBookFor.Text = "ALL TRANSACTION" Then
            If e.KeyCode = Keys.Enter Then
                ' In this view, column 2 is Entry_No and column 1 is EntryType, as built in
                ' AllRecordInGrid.
                If DGV1.CurrentRow.Cells(2).Value.ToString <> "" Then
                    ReturnValue = DGV1.CurrentRow.Cells(2).Value.ToString
                    TransactionType = DGV1.CurrentRow.Cells(1).Value.ToString
                    If TransactionType = "Credit Purchase" Or TransactionType = "Cash Purchase" Or TransactionType = "Cash Sale" Or TransactionType = "Credit Sale" Then
                        If My.Forms.FrmTransaction.IsMdiChild = True Then
                            My.Forms.FrmTransaction.Close()
                        End If
                        My.Forms.FrmTransaction.ShowDialog()
                        ReturnValue = ""
                        ' Clearing TransactionType here also stops the PAYMENT, RECEIPT and
                        ' JOURNAL checks below from matching after this dialog returns.
                        TransactionType = ""
                        e.Handled = True
                    End If

                    If TransactionType = "PAYMENT" Or TransactionType = "RECEIPT" Then
                        If My.Forms.FrmLedgerEntry.IsMdiChild = True Then
                            My.Forms.FrmLedgerEntry.Close()
                        End If
                        ' Payment and receipt entries set both LedgerType and gblEntryType before
                        ' FrmLedgerEntry opens; journals set only LedgerType.
                        LedgerType = TransactionType
                        gblEntryType = TransactionType
                        My.Forms.FrmLedgerEntry.ShowDialog()
                        ReturnValue = ""
                        TransactionType = ""
                        LedgerType = ""
                        e.Handled = True
                    End If

                    If TransactionType = "JOURNAL" Then
                        If My.Forms.FrmLedger.IsMdiChild = True Then
                            My.Forms.FrmLedger.Close()
                        End If
                        LedgerType = TransactionType
                        My.Forms.FrmLedger.ShowDialog()
                        ReturnValue = ""
                        TransactionType = ""
                        LedgerType = ""
                        e.Handled = True
                    End If
                    ' Other types open nothing here, so their number is not left for the next form.
                    ReturnValue = ""
                    TransactionType = ""
                End If
            End If
        End If

        If e.Control And e.KeyCode = Keys.R Then
            If CmbDayBookFor.Text = "SALE/PURCHASE" Then
                ' Ctrl+R removes the current column from the grid only, not from the data. Columns
                ' up to index 2 (sale/purchase) or index 0 (stock) cannot be removed, because the
                ' Enter handler reads them. The ALL TRANSACTION view does not respond to Ctrl+R.
                If DGV1.CurrentCell.ColumnIndex > 2 Then
                    DGV1.Columns.RemoveAt(DGV1.CurrentCell.ColumnIndex)
                End If
            ElseIf CmbDayBookFor.Text = "STOCK" Then
                If DGV1.CurrentCell.ColumnIndex > 0 Then
                    DGV1.Columns.RemoveAt(DGV1.CurrentCell.ColumnIndex)
                End If
            End If
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Prints the grid as currently shown, including any columns removed with Ctrl+R, with the
        ' company name, the chosen view and the date as headings.
        Print_DataGridView(DGV1, CmpFullName, "Day Book for " & CmbDayBookFor.Text, "Date=" & Format(DTPDate1.Value, "dd-MMM-yyyy"))
    End Sub

    ''' <summary>
    ''' Any date change reloads the view currently selected, the same way as in
    ''' CmbDayBookFor_SelectedIndexChanged.
    ''' </summary>
    Private Sub DTPDate1_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPDate1.ValueChanged
        If CmbDayBookFor.Text = "STOCK" Then
            StockRecordInGrid()
        ElseIf CmbDayBookFor.Text = "SALE/PURCHASE" Then
            AllSPRecordInGrid()
        ElseIf CmbDayBookFor.Text = "ALL TRANSACTION" Then
            AllRecordInGrid()
        End If
    End Sub


End Class
