' Lists the transaction headers of a single type, taken from the shared TransactionType at load,
' between two dates, with optional filters for reference number, account, salesman and item type.
' Load sets the date range from CurrentYear, fills the combos and calls ShowRecords, which the
' Show button calls again. The grid's hidden first column holds UTNO. Keyboard actions on a row
' put that key and the type into the shared ReturnValue and TransactionType before opening the
' print or edit dialogs, or use it to delete the transaction's rows. ReturnValue also brings back
' the account chosen in the search dialog.
Imports HPLib
Imports HPLib.DBHandel
Public Class FrmRptTransaction

    Private Sub BtnCustomer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCustomer.Click
        ' The account group added to AcUnder depends on the transaction type; a type not in any of
        ' these lists adds nothing.
        If LblTransactionType.Text = "Purchase Order" Or LblTransactionType.Text = "Purchase Delivery Challan" Or LblTransactionType.Text = "Credit Purchase" Then AcUnder.Add("Sundry Creditors")
        If LblTransactionType.Text = "Sale Order" Or LblTransactionType.Text = "Sale Delivery Challan" Or LblTransactionType.Text = "Quotation" Or LblTransactionType.Text = "Credit Sale" Then AcUnder.Add("Sundry Debtors")
        If LblTransactionType.Text = "Cash Purchase" Or LblTransactionType.Text = "Cash Sale" Then AcUnder.Add("Cash Account")


        FrmAcSearch.ShowDialog()
        ' An empty ReturnValue means no account was picked. It is cleared afterwards so that a
        ' later dialog does not see this value.
        If ReturnValue <> "" Then
            TxtCustCode.Text = ReturnValue
            ' The code is placed into the SQL as a bare number, so it must be a numeric Ac_ID.
            TxtCustomerName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtCustCode.Text)
            BtnShow.Focus()
        End If
        ReturnValue = ""
    End Sub

    Private Sub FrmRptTransaction_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then DBHandel.DGVToExcel(DGV1, LblTransactionType.Text & " Report", 1)
    End Sub

    Private Sub FrmRptTransaction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblTransactionType.Text = TransactionType
        ' The financial year runs from April to March; for example, "2023-24" gives 1 Apr 2023 to
        ' 31 Mar 2024.
        Dim yr1 As String = Strings.Left(CurrentYear, 4)
        Dim yr2 As String = Strings.Right(CurrentYear, 2)
        yr2 = "20" & yr2
        DTPDate1.Value = New Date(yr1, 4, 1)
        DTPDate2.Value = New Date(yr2, 3, 31)

        DBHandel.AddCombo("Select ItemType from ItemTypeMast", CmbItemType, "-SELECT-")
        If CmbItemType.Items.Count > 0 Then CmbItemType.SelectedIndex = 0
        DBHandel.AddCombo("Select Account_Name from AcMaster Where Department='SALE'", CmbSalesMan, "-Salesman-")
        ' Index 0 is the placeholder, which ShowRecords treats as no salesman filter.
        CmbSalesMan.SelectedIndex = 0
        ShowRecords()
        ' Only controls placed directly on the form are visited; those inside containers are not.
        ' Labels with a Tag keep their own font.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then ctrl.Font = SysFnt
            End If
        Next
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowRecords()
    End Sub

    Private Sub ShowRecords()
        ' Both date bounds are inclusive and are written in #dd-MMM-yyyy# form; quotes in text
        ' values are doubled.
        Dim S As String = "Select UTNO, TNO, TrDate, Party_Name, Godown, SalesMan, TotalAmount, NetAmount, GrossAmount, " & _
                            "Area, Remark from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "'" & _
                            " and TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & _
                            Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
        ' Val keeps only the leading number, so "12ab" becomes 12, which is then compared as text
        ' with RefNo.
        If Trim(TxtTrNo.Text) <> "" Then S = S & " and RefNo='" & Val(TxtTrNo.Text) & "'"
        If TxtCustCode.Text <> "" Then S = S & " and Ac_ID=" & TxtCustCode.Text & ""
        If CmbSalesMan.Text <> "-Salesman-" Then S = S & " and SalesMan='" & Replace(CmbSalesMan.Text, "'", "''") & "'"
        If CmbItemType.Text <> "-SELECT-" Then S = S & " and ItemType='" & Replace(CmbItemType.Text, "'", "''") & "'"
        DGV1.DataSource = DBHandel.GridSet(S)
        ' The indices follow the SELECT order: 0 is UTNO, 6 to 8 are the amounts, and the total
        ' sums column 8, GrossAmount.
        DGV1.Columns(0).Visible = False
        DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(8).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        LblTotal.Text = Format(GetColumnTotal(DGV1, 8), "0.00")
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' This guard makes sure CurrentRow exists before cells are read below.
        If DGV1.RowCount < 1 Then Exit Sub
        If e.Control And e.KeyCode = Keys.P Then
            TransactionType = LblTransactionType.Text
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            FrmTRPrintTo.ShowDialog()
        End If
        If e.KeyCode = Keys.Enter Then
            TransactionType = LblTransactionType.Text
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            ' An open document screen is closed first, as FrmMain's menu handlers do; a pesticide
            ' sale opens on its own screen.
            If LblTransactionType.Text = "Pesticide Sale" Then
                If FrmTranPesticide.IsMdiChild Then FrmTranPesticide.Close()
                FrmTranPesticide.ShowDialog()
            Else
                If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                FrmTransaction.ShowDialog()
            End If
        End If

        If e.KeyCode = Keys.Delete Then
            ' The yes/no choice is returned as a number and compared with vbYes.
            Dim ans As Integer = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Text)
            If ans = vbYes Then
                Dim RecID As Integer
                RecID = DGV1.CurrentRow.Cells(0).Value
                ' Ledger and stock rows are matched by key and type, then taxes, detail and
                ' finally the master row are removed. Each statement runs as a separate command.
                Dim S As String = "Delete from Ledger where RefNo=" & RecID & " and EntryType='" & Replace(LblTransactionType.Text, "'", "''") & "'"
                ExecuteCmd(S)
                S = "Delete from ItemStock where TrEntryNo=" & RecID & " and TrEntryType='" & Replace(LblTransactionType.Text, "'", "''") & "'"
                ExecuteCmd(S)
                S = "Delete from TransactionTaxes where UTNo=" & RecID
                ExecuteCmd(S)
                S = "Delete from TransactionDetail where UTNo=" & RecID
                ExecuteCmd(S)
                S = "Delete from TransactionMast where UTNo=" & RecID
                ExecuteCmd(S)
                ' The log entry and the grid refresh happen only after all five deletes.
                UpdateLog("DELETE", "TRANSACTION", RecID)
                MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                ShowRecords()
            End If
        End If
        If e.Control And e.KeyCode = Keys.R Then
            ' Ctrl+R hides a column from the grid view only. Column 0 cannot be removed because
            ' the other keys read UTNO from it.
            If DGV1.CurrentCell.ColumnIndex > 0 Then DGV1.Columns.RemoveAt(DGV1.CurrentCell.ColumnIndex)
        End If
     End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub
End Class
