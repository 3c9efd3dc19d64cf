' Lists entries of one type within a date range in a grid and returns the picked entry number to
' the caller. The type arrives through the shared ReturnValue when the form loads, and the grid is
' queried then and again on each Show click. Pressing Enter in the grid writes the first cell back
' into ReturnValue and closes the form.
Imports HPLib.DBHandel

Public Class FrmRegLedger
    Dim LedgerType As String = ""
    Private Sub FrmRegLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date
        LedgerType = ReturnValue
        ' Cleared after reading, so ReturnValue stays empty if the form closes without an Enter
        ' selection.
        ReturnValue = ""
        Call DisplayInGrid()
    End Sub
    Private Sub DisplayInGrid()
        Dim strCmd As String = ""
        ' PAYMENT, JOURNAL and DebitNote show the DR side, while RECEIPT, CreditNote and any other
        ' type show CR, keeping only rows where that side is above zero. BankEntry reads its own
        ' table with no amount filter.
        If (LedgerType = "PAYMENT") Or (LedgerType = "JOURNAL") Then
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.DR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.DR>0"
        ElseIf LedgerType = "RECEIPT" Then
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.CR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.CR>0"
        ElseIf LedgerType = "BankEntry" Then
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.Amount as Amount, A.Narration,A.TrascType as TransactionType from BankEntry A, AcMaster B where A.Ac_ID = B.Ac_ID "
        ElseIf LedgerType = "DebitNote" Then
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.dr as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.dr >0"
        ElseIf LedgerType = "CreditNote" Then
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.CR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.cr >0"
        Else
            strCmd = "Select distinct A.EntryNo, A.EntryDate, A.Ac_ID, B.Account_Name, A.CR as Amount, A.Narration from Ledger A, AcMaster B where A.Ac_ID=B.Ac_ID and A.CR>0"
        End If
        ' Both dates are inclusive, so leaving both at today shows only today's entries.
        strCmd = strCmd & " and A.EntryDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and A.EntryDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
        strCmd = strCmd & " and A.EntryType='" & LedgerType & "'"
        DGV1.DataSource = GridSet(strCmd)
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call DisplayInGrid()
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGV1.Rows.Count > 0 Then
                ' Cell 0 is EntryNo because it is the first selected column in every query.
                ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
                ' Marking the key handled stops the grid's default Enter move to the next row.
                e.Handled = True
                Me.Close()
            End If
        End If
    End Sub
End Class
