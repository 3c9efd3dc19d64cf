''' <summary>
''' A voucher entry form for PAYMENT, RECEIPT and JOURNAL vouchers, the type taken from
''' GlobalData.LedgerType at load and shown in LblVouType. Debit lines collect in DGVDr and credit
''' lines in DGVCr, each row holding account code, name and amount, and TxtDRTotal and TxtCRTotal
''' are recomputed from the grid after every change. For payments and receipts the cash or bank side
''' is one fixed row whose amount follows the other side's total. Saving writes one Ledger row per
''' grid line under a single EntryNo, and loading an existing voucher sets UPD so the next save
''' replaces its rows. The form trades values with other dialogs through GlobalData.ReturnValue,
''' which is set before and cleared after each exchange.
''' </summary>
Public Class FrmLedger
    ''' <summary>
    ''' True only after DisplayRecord has loaded a stored voucher; BtnSave_Click then deletes that
    ''' voucher's rows before inserting new ones, and NewEntry resets it to False.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' Rebuilds both grids with the same three columns, so every other method can rely on cell 0
    ''' being the account code, cell 1 the name and cell 2 the amount.
    ''' </summary>
    Private Sub AddColumnsInGrid()
        With DGVDr
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("AcCode", "A/c Code")
            .Columns.Add("AcName", "A/c Name")
            .Columns.Add("Amount", "Amount")
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With DGVCr
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("AcCode", "A/c Code")
            .Columns.Add("AcName", "A/c Name")
            .Columns.Add("Amount", "Amount")
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub
    ''' <summary>
    ''' Loads the voucher whose number is in GlobalData.ReturnValue and whose type matches
    ''' LblVouType. It runs two queries, one for debit rows and one for credit rows, and does
    ''' nothing when ReturnValue is empty.
    ''' </summary>
    Private Sub DisplayRecord()
        If GlobalData.ReturnValue <> "" Then
            AddColumnsInGrid()
            ' DR>0 picks the debit lines; a saved row always has one of DR or CR set to 0, so the
            ' two queries split the voucher cleanly.
            Dim QRY As String = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and DR>0 and EntryType='" & LblVouType.Text & "'"
            Dim DT As DataTable = HPLib.DBHandel.GridSet(QRY)
            ' Loading succeeds here, so the voucher is marked as existing and the Print and Delete
            ' buttons, hidden for a new entry, are shown.
            If DT.Columns.Count > 0 Then
                TxtVouNo.Text = GlobalData.ReturnValue
                UPD = True : BtnPrint.Visible = True : BtnDelete.Visible = True
                DTPDate.Value = DT.Rows(0)("EntryDate")
                TxtNarration.Text = DT.Rows(0)("Narration").ToString
                TxtManualNo.Text = DT.Rows(0)("ManualNo").ToString
                TxtDRTotal.Text = ""
                ' Each stored row becomes a grid row, and the account name is fetched from
                ' AcMaster one row at a time.
                For I As Integer = 0 To DT.Rows.Count - 1
                    With DGVDr
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(I)("AC_ID").ToString
                        .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & DT.Rows(I)("AC_ID").ToString)
                        .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(I)("DR").ToString
                        ' The total is kept as text and re-read with Val, which turns an empty
                        ' string into 0; rows of 100 and 50 leave "150".
                        TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(DT.Rows(I)("DR").ToString)
                    End With
                Next
                ' In a receipt the debit side is the cash or bank account, so the first debit row
                ' decides the picker: CASH if its code equals GlobalData.CashAc, otherwise BANK.
                If LblVouType.Text = "RECEIPT" Then
                    If DGVDr.Rows.Count > 0 Then
                        If DGVDr.Rows(0).Cells(0).Value.ToString = GlobalData.CashAc Then
                            CmbCashBank.Text = "CASH"
                        Else : CmbCashBank.Text = "BANK"
                        End If
                    End If
                End If
            End If
            ' Same pattern for the credit side, reusing QRY and DT.
            QRY = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and CR>0 and EntryType='" & LblVouType.Text & "'"
            DT = HPLib.DBHandel.GridSet(QRY)
            If DT.Columns.Count > 0 Then
                TxtCRTotal.Text = ""
                For I As Integer = 0 To DT.Rows.Count - 1
                    With DGVCr
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(I)("AC_ID").ToString
                        .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & DT.Rows(I)("AC_ID").ToString)
                        .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(I)("CR").ToString
                        TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(DT.Rows(I)("CR").ToString)
                    End With
                Next
                ' In a payment the credit side holds the cash or bank account, so the first credit
                ' row sets the picker instead.
                If LblVouType.Text = "PAYMENT" Then
                    If DGVCr.Rows.Count > 0 Then
                        If DGVCr.Rows(0).Cells(0).Value.ToString = GlobalData.CashAc Then
                            CmbCashBank.Text = "CASH"
                        Else : CmbCashBank.Text = "BANK"
                        End If
                    End If
                End If
            End If
            ' Cleared so that a later dialog or Load does not reload the same voucher.
            GlobalData.ReturnValue = ""
        End If
    End Sub
    Private Sub FrmLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposes the form as it closes, releasing its controls and grids.
        Me.Dispose()
    End Sub
    Private Sub FrmLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
        ' Ctrl+F passes the voucher type to the register dialog through ReturnValue, then
        ' DisplayRecord loads whatever ReturnValue holds when the dialog returns.
        If e.Control And e.KeyCode = Keys.F Then
            GlobalData.ReturnValue = LblVouType.Text
            FrmRegLedger.ShowDialog()
            DisplayRecord()
        End If
    End Sub
    Private Sub FrmLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        Dim c1 As Control
        ' The financial year is cut from GlobalData.CurrentYear: for "2023-24" Y1 is "2023" and Y2
        ' becomes "20" & "24" = "2024".
        Dim Y1 As String = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
        Dim Y2 As String = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
        Y2 = "20" & Y2
        ' Limits dates to 1 April of the first year through 31 March of the next, so with the
        ' example above only 01-04-2023 to 31-03-2024 can be chosen.
        DTPDate.MinDate = New Date(Y1, 4, 1)
        DTPDate.MaxDate = New Date(Y2, 3, 31)
        If GlobalData.IsDemo Then BtnSave.Enabled = False

        ' Only the two amount boxes get the numeric key filter; every other box accepts any key.
        AddHandler TxtAmount1.KeyPress, AddressOf GlobalData.OnlyNumeric
        AddHandler TxtAmount2.KeyPress, AddressOf GlobalData.OnlyNumeric
        LblVouType.Text = GlobalData.LedgerType
        ' Me.Controls lists only direct children, so the same setup runs again for the controls
        ' inside the GBTo and GBBy group boxes.
        For Each c1 In Me.Controls
            If TypeOf c1 Is TextBox Or TypeOf c1 Is ComboBox Or TypeOf c1 Is MaskedTextBox Or TypeOf c1 Is DateTimePicker Then
                AddHandler c1.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                c1.Font = GlobalData.SysFnt
            End If
            If TypeOf c1 Is Label Then
                ' Labels whose Tag equals an empty string get the system font; a tagged label
                ' keeps its designer font.
                If c1.Tag = "" Then
                    c1.Font = GlobalData.SysFnt
                End If
            End If
        Next
        For Each c1 In GBTo.Controls
            If TypeOf c1 Is TextBox Or TypeOf c1 Is ComboBox Or TypeOf c1 Is MaskedTextBox Or TypeOf c1 Is DateTimePicker Then
                AddHandler c1.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                c1.Font = GlobalData.SysFnt
            End If
            If TypeOf c1 Is Label Then
                If c1.Tag = "" Then
                    c1.Font = GlobalData.SysFnt
                End If
            End If
        Next
        For Each c1 In GBBy.Controls
            If TypeOf c1 Is TextBox Or TypeOf c1 Is ComboBox Or TypeOf c1 Is MaskedTextBox Or TypeOf c1 Is DateTimePicker Then
                AddHandler c1.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                c1.Font = GlobalData.SysFnt
            End If
            If TypeOf c1 Is Label Then
                If c1.Tag = "" Then
                    c1.Font = GlobalData.SysFnt
                End If
            End If
        Next
        ' NewEntry needs the date limits set above, because it clamps today's date into them.
        NewEntry()
        ' A journal has no fixed cash or bank side, so the picker is hidden and the two group
        ' captions become Debit and Credit.
        If LblVouType.Text = "JOURNAL" Then
            LblCashBank.Visible = False
            CmbCashBank.Visible = False
            LblToBy1.Text = "Debit"
            LblToBy2.Text = "Credit"
        End If
        ' A voucher number passed in before the form opened is shown straight away.
        If GlobalData.ReturnValue <> "" Then
            DisplayRecord()
            GlobalData.ReturnValue = ""
        End If
    End Sub
    Private Sub BtnAcCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode1.Click
        ' Before the account search opens, a group name is added to the shared GlobalData.AcUnder
        ' list: Sundry Creditors for a payment debit, Bank Accounts for a bank receipt.
        If LblVouType.Text = "PAYMENT" Then
            GlobalData.AcUnder.Add("Sundry Creditors")
        End If
        If LblVouType.Text = "RECEIPT" Then
            If CmbCashBank.Text = "BANK" Then
                GlobalData.AcUnder.Add("Bank Accounts")
            End If
        End If
        ' The search dialog hands back the chosen account code through GlobalData.ReturnValue; an
        ' empty value means nothing was picked and focus goes to the narration.
        FrmAcSearch.ShowDialog()
        If GlobalData.ReturnValue <> "" Then
            TxtAcCode1.Text = GlobalData.ReturnValue
            TxtAcName1.Text = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcCode1.Text))
            ' The tab moves focus on from the account button once the code and name are filled in.
            SendKeys.Send("{tab}")
        Else
            TxtNarration.Focus()
        End If
        ' Cleared in both branches so the code is not read again by a later dialog.
        GlobalData.ReturnValue = ""
    End Sub
    ''' <summary>
    ''' Mirror of BtnAcCode1_Click for the credit side: Sundry Debtors for a receipt, Bank Accounts
    ''' for a bank payment.
    ''' </summary>
    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        If LblVouType.Text = "RECEIPT" Then
            GlobalData.AcUnder.Add("Sundry Debtors")
        End If
        If LblVouType.Text = "PAYMENT" Then
            If CmbCashBank.Text = "BANK" Then
                GlobalData.AcUnder.Add("Bank Accounts")
            End If
        End If
        FrmAcSearch.ShowDialog()
        If GlobalData.ReturnValue <> "" Then
            TxtAcCode2.Text = GlobalData.ReturnValue
            TxtAcName2.Text = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcCode2.Text))
            SendKeys.Send("{tab}")
        Else
            TxtNarration.Focus()
        End If
        GlobalData.ReturnValue = ""
    End Sub
    Private Sub BtnAdd1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd1.Click
        ' An empty account code means the user has finished with the debit side, so focus moves
        ' on: to BtnAcCode2 if it is enabled, otherwise to TxtAmount2.
        If TxtAcCode1.Text = "" Then
            If BtnAcCode2.Enabled Then
                BtnAcCode2.Focus()
            Else : TxtAmount2.Focus()
            End If
        Else
            If Trim(TxtAmount1.Text) = "" Then
                MsgBox("Enter Amount", MsgBoxStyle.Critical, Me.Text)
                TxtAmount1.Focus()
            Else
                ' Appends the line, then sums every row again instead of adding one amount, so the
                ' total stays right after edits elsewhere in the grid.
                With DGVDr
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcCode1.Text
                    .Rows(.Rows.Count - 1).Cells(1).Value = TxtAcName1.Text
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtAmount1.Text)
                    TxtDRTotal.Text = ""
                    For I As Integer = 0 To .Rows.Count - 1
                        TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(.Rows(I).Cells(2).Value.ToString)
                    Next
                    ' In a payment, credit row 0 is the cash or bank account and is set to the new
                    ' debit total, then the credit total is summed again. Debits of 100 and 50
                    ' make that row 150, and with no other credit rows both totals read 150.
                    If LblVouType.Text = "PAYMENT" Then
                        With DGVCr
                            If .Rows.Count > 0 Then
                                .Rows(0).Cells(2).Value = TxtDRTotal.Text
                                TxtCRTotal.Text = ""
                                For J As Integer = 0 To .Rows.Count - 1
                                    TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                                Next
                            End If
                        End With
                    End If
                End With
                ' The entry boxes and balance label are cleared so the next line starts empty.
                TxtAcCode1.Text = "" : TxtAcName1.Text = "" : TxtAmount1.Text = "" : LblAcBal1.Text = ""
                BtnAcCode1.Focus()
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same steps as BtnAdd1_Click with the sides swapped; an empty code ends entry and moves to
    ''' the narration.
    ''' </summary>
    Private Sub BtnAdd2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd2.Click
        If TxtAcCode2.Text = "" Then
            TxtNarration.Focus()
        Else
            If Trim(TxtAmount2.Text) = "" Then
                MsgBox("Enter Amount", MsgBoxStyle.Critical, Me.Text)
                TxtAmount2.Focus()
            Else
                With DGVCr
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = TxtAcCode2.Text
                    .Rows(.Rows.Count - 1).Cells(1).Value = TxtAcName2.Text
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtAmount2.Text)
                    TxtCRTotal.Text = ""
                    For I As Integer = 0 To .Rows.Count - 1
                        TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(.Rows(I).Cells(2).Value.ToString)
                    Next
                    ' In a receipt, debit row 0 holds the cash or bank account and follows the
                    ' credit total.
                    If LblVouType.Text = "RECEIPT" Then
                        With DGVDr
                            If .Rows.Count > 0 Then
                                .Rows(0).Cells(2).Value = TxtCRTotal.Text
                                TxtDRTotal.Text = ""
                                For J As Integer = 0 To .Rows.Count - 1
                                    TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                                Next
                            End If
                        End With
                    End If
                End With
                TxtAcCode2.Text = "" : TxtAcName2.Text = "" : TxtAmount2.Text = "" : LblAcBal2.Text = ""
                BtnAcCode2.Focus()
            End If
        End If
    End Sub
    Private Sub TxtAcCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode2.TextChanged
        If TxtAcCode2.Text = "" Then
        Else
            ' Reads the account's balance from AcClBalQuery whenever a code is entered; clearing
            ' the box leaves the old label text.
            Dim Bal As Double = Val(HPLib.DBHandel.ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode2.Text) & ""))
            ' Only values above 0.01 count as debit. 150 shows "Balance: 150 Dr", -40 shows
            ' "Balance: 40 Cr", and 0 or 0.005 shows as Cr.
            If Bal > 0.01 Then
                LblAcBal2.Text = "Balance: " & Bal & " Dr"
            Else : LblAcBal2.Text = "Balance: " & Math.Abs(Bal) & " Cr"
            End If
        End If
    End Sub
    ''' <summary>
    ''' Same balance display for the debit-side account.
    ''' </summary>
    Private Sub TxtAcCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode1.TextChanged
        If TxtAcCode1.Text = "" Then
        Else
            Dim Bal As Double = Val(HPLib.DBHandel.ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode1.Text) & ""))
            If Bal > 0.01 Then
                LblAcBal1.Text = "Balance: " & Bal & " Dr"
            Else : LblAcBal1.Text = "Balance: " & Math.Abs(Bal) & " Cr"
            End If
        End If
    End Sub
    Private Sub DTPDate_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DTPDate.KeyDown
        If e.KeyCode = Keys.Enter Then

        End If
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Checks run in this order: matching totals, then at least one debit line, then at least
        ' one credit line. With both grids empty the totals are 0 and 0, so the debit-side message
        ' appears.
        If Val(TxtDRTotal.Text) <> Val(TxtCRTotal.Text) Then
            MsgBox("Debit Total and Credit Total is not same", MsgBoxStyle.Critical, Me.Text)
            BtnAcCode2.Focus()
        Else
            If DGVDr.Rows.Count < 1 Then
                MsgBox("Add Accounts in Debit (To) Side", MsgBoxStyle.Critical, Me.Text)
                BtnAcCode1.Focus()
            Else
                If DGVCr.Rows.Count < 1 Then
                    MsgBox("Add Accounts in Credit (By) Side", MsgBoxStyle.Critical, Me.Text)
                    BtnAcCode2.Focus()
                Else
                    Dim QRY As String
                    ' Editing a stored voucher deletes its old rows and reinserts them all under
                    ' the same number. A new voucher takes a fresh number at save time, replacing
                    ' the one NewEntry showed.
                    If UPD Then
                        QRY = "Delete from Ledger where EntryNo=" & Val(TxtVouNo.Text) & " and EntryType='" & LblVouType.Text & "'"
                        HPLib.DBHandel.ExecuteCmd(QRY)
                    Else
                        ' NextNo derives the number from the highest EntryNo in Ledger, across all
                        ' voucher types.
                        TxtVouNo.Text = HPLib.DBHandel.NextNo("Select Max(EntryNo) from Ledger")
                    End If
                    QRY = "Select * from Ledger"
                    ' The command builder generates the INSERT from this SELECT, and Update sends
                    ' only the rows added below, so every row is written in one Da.Update call.
                    Dim Da As New OleDb.OleDbDataAdapter(QRY, HPLib.DBHandel.Cnstr)
                    Dim Cb As New OleDb.OleDbCommandBuilder(Da)
                    Dim Ds As New DataSet
                    Da.Fill(Ds, "Tbl1")
                    Dim Rw As DataRow
                    Dim SrNo As Integer

                    With DGVDr
                        For i As Integer = 0 To .Rows.Count - 1
                            Rw = Ds.Tables("Tbl1").NewRow
                            Rw("ManualNo") = TxtManualNo.Text
                            Rw("EntryNo") = TxtVouNo.Text
                            ' Debit lines are numbered from 1 in grid order.
                            Rw("SrNo") = i + 1
                            Rw("EntryType") = LblVouType.Text
                            Rw("EntryDate") = DTPDate.Value
                            Rw("RefNo") = TxtVouNo.Text
                            Rw("Ac_ID") = Val(.Rows(i).Cells(0).Value.ToString)
                            Rw("DR") = Val(.Rows(i).Cells(2).Value.ToString)
                            Rw("CR") = 0
                            Rw("Narration") = TxtNarration.Text
                            Rw("IsClere") = "YES"
                            ' Each row is marked "NO" for a bank voucher and "YES" otherwise.
                            If CmbCashBank.Text = "BANK" Then
                                Rw("IsClere") = "NO"
                            Else : Rw("IsClere") = "YES"
                            End If
                            Ds.Tables("Tbl1").Rows.Add(Rw)
                        Next
                    End With
                    ' Credit lines continue the numbering after the debit lines: two debit rows
                    ' take SrNo 1 and 2, so the credits take 3, 4 and so on.
                    SrNo = DGVDr.Rows.Count
                    With DGVCr
                        For i As Integer = 0 To .Rows.Count - 1
                            Rw = Ds.Tables("Tbl1").NewRow
                            Rw("EntryNo") = TxtVouNo.Text
                            Rw("SrNo") = SrNo + 1
                            Rw("EntryType") = LblVouType.Text
                            Rw("EntryDate") = DTPDate.Value
                            Rw("RefNo") = TxtVouNo.Text
                            Rw("Ac_ID") = Val(.Rows(i).Cells(0).Value.ToString)
                            Rw("DR") = 0
                            Rw("CR") = Val(.Rows(i).Cells(2).Value.ToString)
                            Rw("Narration") = TxtNarration.Text
                            Rw("IsClere") = "YES"
                            If CmbCashBank.Text = "BANK" Then
                                Rw("IsClere") = "NO"
                            Else : Rw("IsClere") = "YES"
                            End If
                            Ds.Tables("Tbl1").Rows.Add(Rw)
                            SrNo = SrNo + 1
                        Next
                    End With
                    ' Nothing reaches the database until this call; the log entry follows it.
                    Da.Update(Ds, "Tbl1")
                    GlobalData.UpdateLog("UPDATE", "Ledger", TxtVouNo.Text)

                    MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
                    ' Thank-you SMS messages go out only for new receipts and only when
                    ' FunModule.SMSAfterReceipt is on. One message goes to each credit-row
                    ' account, with the account code as the recipient and the amount in the text.
                    If UPD = False Then
                        If LblVouType.Text = "RECEIPT" Then
                            If FunModule.SMSAfterReceipt = True Then
                                With DGVCr
                                    Dim MsgTxt As String
                                    For i As Integer = 0 To .Rows.Count - 1
                                        MsgTxt = "Thank you for your Payment of Rs." & DGVCr.Rows(i).Cells(2).Value.ToString
                                        FunModule.SendSMS(DGVCr.Rows(i).Cells(0).Value.ToString, MsgTxt, Now, False)
                                    Next
                                End With
                            End If
                        End If
                    End If
                    Dim Ans As Integer
                    ' MsgBox returns a MsgBoxResult, and its Yes value equals DialogResult.Yes,
                    ' which is 6.
                    Ans = MsgBox("Do you want to print Voucher?", MsgBoxStyle.YesNo, Me.Text)
                    If Ans = DialogResult.Yes Then
                        GlobalData.ReturnValue = TxtVouNo.Text
                        GlobalData.LedgerType = LblVouType.Text
                        FrmRptPrintLedger.ShowDialog()
                        GlobalData.ReturnValue = ""
                        GlobalData.LedgerType = ""
                    End If
                    BtnDelete.Visible = False : BtnPrint.Visible = False
                    ' After saving, the form is reset for the next voucher and Print and Delete
                    ' are hidden again.
                    NewEntry()
                End If
            End If
        End If
    End Sub
    Private Sub NewEntry()
        AddColumnsInGrid()
        HPLib.DBHandel.ClearForm(GBTo)
        HPLib.DBHandel.ClearForm(GBBy)
        HPLib.DBHandel.ClearForm(Me)
        ' The DateTimePicker throws if Value falls outside MinDate..MaxDate, so today's date is
        ' clamped: after 31 March of the year it becomes MaxDate, before 1 April MinDate. UPD is
        ' reset and the next voucher number is shown.
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date)) : UPD = False : TxtVouNo.Text = HPLib.DBHandel.NextNo("Select Max(EntryNo) from Ledger")
        ' Setting -1 before 0 makes SelectedIndexChanged fire even when index 0 was already
        ' selected, so the cash or bank row is rebuilt in the grids that AddColumnsInGrid just
        ' cleared.
        CmbCashBank.SelectedIndex = -1 : CmbCashBank.SelectedIndex = 0
    End Sub
    Private Sub DGVDr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVDr.KeyDown
        ' Leaves at once on an empty grid, because both keys below act on CurrentRow.
        If DGVDr.RowCount < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            ' F2 moves the current line back into the entry boxes for editing and removes it from
            ' the grid. Adding it again with BtnAdd1 puts it at the end.
            TxtAcCode1.Text = DGVDr.CurrentRow.Cells(0).Value.ToString
            TxtAcName1.Text = DGVDr.CurrentRow.Cells(1).Value.ToString
            TxtAmount1.Text = DGVDr.CurrentRow.Cells(2).Value.ToString
            DGVDr.Rows.RemoveAt(DGVDr.CurrentRow.Index)
            TxtDRTotal.Text = ""
            For I As Integer = 0 To DGVDr.Rows.Count - 1
                TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(DGVDr.Rows(I).Cells(2).Value.ToString)
            Next
            ' Same payment rule as in BtnAdd1_Click: credit row 0 is set to the new debit total.
            If LblVouType.Text = "PAYMENT" Then
                With DGVCr
                    If .Rows.Count > 0 Then
                        .Rows(0).Cells(2).Value = TxtDRTotal.Text
                        TxtCRTotal.Text = ""
                        For J As Integer = 0 To .Rows.Count - 1
                            TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                        Next
                    End If
                End With
            End If
        End If
        ' Delete asks for confirmation, removes the line, and recomputes the totals the same way
        ' as F2.
        If e.KeyCode = Keys.Delete Then
            Dim Ans As Integer
            Ans = MsgBox("Are you sure to Remove this entry?", MsgBoxStyle.YesNo, Me.Text)
            If Ans = DialogResult.Yes Then
                DGVDr.Rows.RemoveAt(DGVDr.CurrentRow.Index)
                TxtDRTotal.Text = ""
                For I As Integer = 0 To DGVDr.Rows.Count - 1
                    TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(DGVDr.Rows(I).Cells(2).Value.ToString)
                Next
                If LblVouType.Text = "PAYMENT" Then
                    With DGVCr
                        If .Rows.Count > 0 Then
                            .Rows(0).Cells(2).Value = TxtDRTotal.Text
                            TxtCRTotal.Text = ""
                            For J As Integer = 0 To .Rows.Count - 1
                                TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                            Next
                        End If
                    End With
                End If
            End If
        End If
    End Sub
    Private Sub DGVCr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVCr.KeyDown
        ' Credit-side twin of DGVDr_KeyDown; in a receipt, debit row 0 follows the credit total.
        If DGVCr.RowCount < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            TxtAcCode2.Text = DGVCr.CurrentRow.Cells(0).Value.ToString
            TxtAcName2.Text = DGVCr.CurrentRow.Cells(1).Value.ToString
            TxtAmount2.Text = DGVCr.CurrentRow.Cells(2).Value.ToString
            DGVCr.Rows.RemoveAt(DGVCr.CurrentRow.Index)
            TxtCRTotal.Text = ""
            For I As Integer = 0 To DGVCr.Rows.Count - 1
                TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(DGVCr.Rows(I).Cells(2).Value.ToString)
            Next
            If LblVouType.Text = "RECEIPT" Then
                With DGVDr
                    If .Rows.Count > 0 Then
                        .Rows(0).Cells(2).Value = TxtCRTotal.Text
                        TxtDRTotal.Text = ""
                        For J As Integer = 0 To .Rows.Count - 1
                            TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                        Next
                    End If
                End With
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            Dim Ans As Integer
            Ans = MsgBox("Are you sure to Remove this entry?", MsgBoxStyle.YesNo, Me.Text)
            If Ans = DialogResult.Yes Then
                DGVCr.Rows.RemoveAt(DGVCr.CurrentRow.Index)
                TxtCRTotal.Text = ""
                For I As Integer = 0 To DGVCr.Rows.Count - 1
                    TxtCRTotal.Text = Val(TxtCRTotal.Text) + Val(DGVCr.Rows(I).Cells(2).Value.ToString)
                Next
                If LblVouType.Text = "RECEIPT" Then
                    With DGVDr
                        If .Rows.Count > 0 Then
                            .Rows(0).Cells(2).Value = TxtCRTotal.Text
                            TxtDRTotal.Text = ""
                            For J As Integer = 0 To .Rows.Count - 1
                                TxtDRTotal.Text = Val(TxtDRTotal.Text) + Val(.Rows(J).Cells(2).Value.ToString)
                            Next
                        End If
                    End With
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' In a receipt, focus goes from the picker to the credit account button, since the debit side
    ''' is filled by the picker.
    ''' </summary>
    Private Sub CmbCashBank_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbCashBank.Leave
        If LblVouType.Text = "RECEIPT" Then BtnAcCode2.Focus()
    End Sub
    Private Sub CmbCashBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCashBank.SelectedIndexChanged
        ' CASH fixes the cash side to one row for GlobalData.CashAc, disables its account button
        ' and hides its group. The other group moves to Left 250. Journals show both groups at
        ' their normal positions.
        If CmbCashBank.Text = "CASH" Then
            LnkReminder.Visible = False
            If LblVouType.Text = "PAYMENT" Then
                BtnAcCode2.Enabled = False
                With DGVCr
                    .Rows.Clear()
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                    .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & GlobalData.CashAc)
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtDRTotal.Text)
                End With
                BtnAcCode1.Focus()
                GBBy.Visible = False
                ' 250 places the remaining group on its own; 27 and 479 elsewhere restore the
                ' two-column layout.
                GBTo.Left = 250
            ElseIf LblVouType.Text = "RECEIPT" Then
                BtnAcCode1.Enabled = False
                With DGVDr
                    .Rows.Clear()
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.CashAc
                    .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & GlobalData.CashAc)
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCRTotal.Text)
                End With
                BtnAcCode2.Focus()
                GBTo.Visible = False
                GBBy.Left = 250
            ElseIf LblVouType.Text = "JOURNAL" Then
                GBBy.Visible = True
                GBTo.Visible = True
                GBBy.Left = 479
                GBTo.Left = 27
            End If
        Else
            ' BANK shows both groups and the reminder link, and puts GlobalData.BankAc in the
            ' fixed row. The account button stays enabled, so another account from Bank Accounts
            ' can be picked.
            LnkReminder.Visible = True
            GBBy.Visible = True
            GBTo.Visible = True
            GBBy.Left = 479
            GBTo.Left = 27
            If LblVouType.Text = "PAYMENT" Then
                BtnAcCode2.Enabled = True
                With DGVCr
                    .Rows.Clear()
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                    .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & GlobalData.BankAc)
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtDRTotal.Text)
                End With
            ElseIf LblVouType.Text = "RECEIPT" Then
                BtnAcCode1.Enabled = True
                With DGVDr
                    .Rows.Clear()
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = GlobalData.BankAc
                    .Rows(.Rows.Count - 1).Cells(1).Value = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & GlobalData.BankAc)
                    .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCRTotal.Text)
                End With
            End If
        End If
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The print dialog gets the voucher number and type through GlobalData. Both are cleared
        ' afterwards so later dialogs do not see them.
        GlobalData.ReturnValue = TxtVouNo.Text
        GlobalData.LedgerType = LblVouType.Text
        FrmRptPrintLedger.ShowDialog()
        GlobalData.ReturnValue = ""
        GlobalData.LedgerType = ""
        ' Printing ends work on the voucher: the form resets and UPD goes back to False.
        BtnPrint.Visible = False : BtnDelete.Visible = False
        NewEntry()
    End Sub
    Private Sub LnkReminder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkReminder.LinkClicked
        FrmReminder.ShowDialog()
    End Sub
    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Dim Ans As Integer
        Ans = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
        If Ans = DialogResult.Yes Then
            ' The number is copied before NewEntry replaces TxtVouNo, so the log entry records the
            ' deleted voucher rather than the next free number.
            Dim Vno As Integer = Val(TxtVouNo.Text)
            ' Removes every Ledger row of this voucher, on both sides, and no other type's, in one statement.
            Dim QRY As String = "Delete from Ledger where EntryNo=" & Vno & " and EntryType='" & LblVouType.Text & "'"
            HPLib.DBHandel.ExecuteCmd(QRY)
            ' The delete is logged with the copied number, after the Ledger rows are removed.
            GlobalData.UpdateLog("DELETE", "Ledger", Vno)
            MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
            GlobalData.ReturnValue = ""
            GlobalData.LedgerType = ""
            BtnPrint.Visible = False : BtnDelete.Visible = False
            NewEntry()
        End If
    End Sub

End Class
