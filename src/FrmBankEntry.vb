''' <summary>
''' A Windows form for entering, editing, printing and deleting bank vouchers. Each voucher is
''' stored as one BankEntry row plus two balancing Ledger rows (SrNo 1 for account 1, SrNo 2 for
''' account 2), all sharing EntryNo and EntryType. The shared ReturnValue and LedgerType values pass
''' data to and from this form: they carry the voucher type and any entry to open on load, the pick
''' made in a search dialog, and the voucher to print. Load fixes the voucher type and date range,
''' then either shows the requested entry or starts a new one. Save, Print and Delete all end by
''' calling NewEntry to reset the form.
''' </summary>
Public Class FrmBankEntry

    ''' <summary>
    ''' Set to True only when DisplayRecord loads a stored entry. Save then deletes that entry's
    ''' rows and reinserts them under the same number, instead of taking a new number.
    ''' </summary>
    Dim UPD As Boolean = False

    ''' <summary>
    ''' Fills the form from the BankEntry row and then from the SrNo 2 Ledger row for the entry
    ''' number held in ReturnValue. Nothing happens when ReturnValue is empty.
    ''' </summary>
    Private Sub DisplayRecord()
        Dim SqlStr As String
        Dim dt As DataTable
        If ReturnValue <> "" Then
            ' EntryNo is placed in the query without quotes, so ReturnValue must hold a bare
            ' number. The EntryType filter is needed because numbering runs separately for each
            ' voucher type.
            SqlStr = "Select * from BankEntry where EntryNo=" & ReturnValue & "" & _
                     " and EntryType = '" & LblVouType.Text & "'"
            dt = GridSet(SqlStr)
            If dt.Columns.Count > 0 Then
                TxtVouNo.Text = ReturnValue
                TxtManualNo.Text = dt.Rows(0)("ManualNo").ToString
                UPD = True
                BtnPrint.Visible = True
                BtnDelete.Visible = True
                ' The stored date must fall inside the MinDate/MaxDate range set in Load, or the
                ' picker will not accept it.
                DTPDate.Value = dt.Rows(0)("EntryDate")
                TxtNarration.Text = dt.Rows(0)("Narration").ToString
                TxtAmount1.Text = Val(dt.Rows(0)("Amount").ToString)
                CmbCashBank.Text = dt.Rows(0)("TrascType").ToString
                TxtAcCode1.Text = dt.Rows(0)("AC_ID").ToString
                TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0)("AC_ID").ToString)
            End If
            ' Account 2 is read here, after the cash/bank type has been set above. The value
            ' loaded here is therefore what stays, even if setting the type runs
            ' CmbCashBank_SelectedIndexChanged and resets account 2 to CashAc. This read also
            ' overwrites ManualNo with the Ledger copy.
            SqlStr = "Select * from Ledger where EntryNo=" & ReturnValue & "" & _
                        " and SrNo=2 and EntryType = '" & LblVouType.Text & "'"
            dt = GridSet(SqlStr)
            If dt.Columns.Count > 0 Then
                TxtManualNo.Text = dt.Rows(0)("ManualNo").ToString
                TxtAcCode2.Text = dt.Rows(0)("AC_ID").ToString
                TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0)("AC_ID").ToString)
                ' Any stored value other than "NO", including an empty one, shows as cleared.
                ChkClere.Checked = dt.Rows(0)("IsClere").ToString <> "NO"
            End If
            ' Clearing ReturnValue stops the next dialog from seeing this entry number as its own
            ' result.
            ReturnValue = ""
        End If
    End Sub
    Private Sub FrmLedgerEntry_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub FrmLedgerEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Ctrl+F passes the voucher type to FrmRegLedger through ReturnValue. It then treats
        ' whatever ReturnValue holds after the dialog closes as the entry number to show.
        If e.Control And e.KeyCode = Keys.F Then
            ReturnValue = LblVouType.Text
            FrmRegLedger.ShowDialog()
            DisplayRecord()
        End If
    End Sub

    Private Sub FrmLedgerEntry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        Dim Setting As Control
        ' The year string gives the range: its first four characters are the start year, and its
        ' last two, prefixed with "20", are the end year. For "2023-24", dates run from 1 April
        ' 2023 to 31 March 2024.
        Dim FromYr As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
        Dim ToYr As String = Microsoft.VisualBasic.Right(CurrentYear, 2)
        ToYr = "20" & ToYr
        DTPDate.MinDate = New Date(FromYr, 4, 1)
        DTPDate.MaxDate = New Date(ToYr, 3, 31)
        If GlobalData.IsDemo = True Then BtnSave.Enabled = False
        AddHandler TxtAmount1.KeyPress, AddressOf OnlyNumeric
        LblVouType.Text = LedgerType
        ' Only the form's top-level controls are reached here. The controls inside GBToBy need the
        ' second loop below. Labels with an empty Tag get the system font, while tagged labels
        ' keep their own font.
        For Each Setting In Controls
            If TypeOf Setting Is TextBox Or TypeOf Setting Is ComboBox Or TypeOf Setting Is MaskedTextBox Or TypeOf Setting Is DateTimePicker Then
                AddHandler Setting.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Setting.Font = SysFnt
            End If
            If TypeOf Setting Is Label Then
                If Setting.Tag = "" Then
                    Setting.Font = SysFnt
                End If
            End If
        Next
        For Each Setting In GBToBy.Controls
            If TypeOf Setting Is TextBox Or TypeOf Setting Is ComboBox Or TypeOf Setting Is MaskedTextBox Or TypeOf Setting Is DateTimePicker Then
                AddHandler Setting.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Setting.Font = SysFnt
            End If
            If TypeOf Setting Is Label Then
                If Setting.Tag = "" Then
                    Setting.Font = SysFnt
                End If
            End If
        Next
        ' A non-empty ReturnValue means the caller asked for an existing entry. Otherwise the form
        ' starts blank.
        If ReturnValue <> "" Then
            DisplayRecord()
            ReturnValue = ""
        Else
            Call NewEntry()
        End If
    End Sub

    Private Sub NewEntry()
        ReturnValue = ""
        ' LedgerType has already been copied into LblVouType during Load, so clearing it here does
        ' not change this form's voucher type.
        LedgerType = ""
        LblAcBal1.Text = "0"
        LblAcBal2.Text = "0"
        ClearForm(Me)
        ClearForm(GBToBy)
        ' Clamps today into the allowed range. If today is after MaxDate, for example, the date
        ' becomes MaxDate.
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))
        UPD = False
        ChkClere.Checked = True
        ' The next number comes from the Ledger table for this voucher type only.
        TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger where EntryType = '" & LblVouType.Text & "'")
        ' Going through -1 before 0 makes sure SelectedIndexChanged fires even when index 0 was
        ' already selected. That resets account 2 to CashAc and sets GBToBy's visibility.
        CmbCashBank.SelectedIndex = -1
        CmbCashBank.SelectedIndex = 0
        If LblVouType.Text = "BankEntry" Then
            GBToBy.Text = "To"
        Else
            GBToBy.Text = "By"
        End If
        LnkReminder.Visible = False
        TxtManualNo.Focus()
    End Sub
    ''' <summary>
    ''' Both branches point account 2 at CashAc. The only difference is that DEPOSIT hides the
    ''' account-2 group, so its cash account cannot be changed there.
    ''' </summary>
    Private Sub CmbCashBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCashBank.SelectedIndexChanged
        If CmbCashBank.Text = "DEPOSIT" Then
            TxtAcCode2.Text = CashAc
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & CashAc)
            GBToBy.Visible = False
        Else
            TxtAcCode2.Text = CashAc
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & CashAc)
            GBToBy.Visible = True
        End If
    End Sub
    Private Sub BtnAcCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode1.Click
        ' Puts "Bank Accounts" into AcUnder before the search opens. After the dialog closes,
        ' ReturnValue holds the chosen account ID, or is empty when nothing was chosen.
        AcUnder.Add("Bank Accounts", Nothing, Nothing, Nothing)
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode1.Text = ReturnValue
            TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode1.Text)
            SendKeys.Send("{tab}")
        Else
            TxtNarration.Focus()
        End If
        ReturnValue = ""
    End Sub

    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        ' "Bank Accounts" is added only for the BANK type. Other types open the search without it.
        If CmbCashBank.Text = "BANK" Then AcUnder.Add("Bank Accounts", Nothing, Nothing, Nothing)
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode2.Text = ReturnValue
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode2.Text)
            SendKeys.Send("{tab}")
        Else
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub
    Private Sub LnkReminder_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkReminder.LinkClicked
        FrmReminder.ShowDialog()
        SendKeys.Send("{tab}")
    End Sub

    Private Sub TxtAcCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode1.TextChanged
        Dim Bal As Double
        If TxtAcCode1.Text = "" Then Exit Sub
        ' A value above 0.01 shows as debit. Anything else shows its absolute value as credit: 250
        ' gives "Balance: 250 Dr", -40 gives "Balance: 40 Cr", and 0 gives "Balance: 0 Cr". An
        ' empty code exits early and leaves the previous label in place.
        Bal = Val(ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode1.Text) & ""))
        If Bal > 0.01 Then
            LblAcBal1.Text = "Balance: " & Bal & " Dr"
        Else
            LblAcBal1.Text = "Balance: " & Math.Abs(Bal) & " Cr"
        End If
    End Sub

    Private Sub TxtAcCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode2.TextChanged
        Dim Bal As Double
        If TxtAcCode2.Text = "" Then Exit Sub
        Bal = Val(ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode2.Text) & ""))
        If Bal > 0.01 Then
            LblAcBal2.Text = "Balance: " & Bal & " Dr"
        Else
            LblAcBal2.Text = "Balance: " & Math.Abs(Bal) & " Cr"
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim SqlStr As String
        Dim cb As OleDb.OleDbCommandBuilder
        Dim da, cbda As OleDb.OleDbDataAdapter
        Dim InvDs, cbds As DataSet
        Dim dr, cbdr As DataRow
        Dim Sq As Integer
        Dim sms As String
        ' Any amount below 1 is rejected, so 0.5 or a blank box stops the save.
        If Val(TxtAmount1.Text) < 1 Then
            MsgBox("Enter Amount!", MsgBoxStyle.Critical, Me.Text)
            TxtAmount1.Focus()
            Exit Sub
        End If
        If TxtAcCode1.Text = "" Then
            MsgBox("Select Account 1", MsgBoxStyle.Critical, Me.Text)
            BtnAcCode1.Focus()
            Exit Sub
        End If
        If TxtAcCode2.Text = "" Then
            MsgBox("Select Account 2", MsgBoxStyle.Critical, Me.Text)
            BtnAcCode2.Focus()
            Exit Sub
        End If
        ' When editing, the old rows in both tables are removed so the insert below can reuse the
        ' same EntryNo. A new entry takes a fresh number at save time, which may differ from the
        ' number shown earlier.
        If UPD = True Then
            SqlStr = "Delete from Ledger where EntryNo=" & TxtVouNo.Text & " and EntryType = '" & LblVouType.Text & "'"
            ExecuteCmd(SqlStr)
            SqlStr = "Delete from BankEntry where EntryNo=" & TxtVouNo.Text & " and EntryType = '" & LblVouType.Text & "'"
            ExecuteCmd(SqlStr)
        Else
            TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger where EntryType = '" & LblVouType.Text & "'")
        End If

        ' All rows of this type are loaded only to give the adapter and command builder the table
        ' schema. Update then sends just the one added row as an INSERT.
        SqlStr = "Select * from BankEntry where EntryType = '" & LblVouType.Text & "'"
        cbda = New OleDb.OleDbDataAdapter(SqlStr, Cnstr)
        cb = New OleDb.OleDbCommandBuilder(cbda)
        cbds = New DataSet
        cbda.Fill(cbds, "Tbl1")
        cbdr = cbds.Tables("Tbl1").NewRow
        cbdr("EntryNo") = TxtVouNo.Text
        cbdr("ManualNo") = TxtManualNo.Text
        cbdr("SrNo") = 1
        cbdr("EntryType") = LblVouType.Text
        cbdr("EntryDate") = DTPDate.Value
        cbdr("RefNo") = TxtVouNo.Text
        cbdr("Ac_ID") = Val(TxtAcCode1.Text)
        cbdr("Amount") = Val(TxtAmount1.Text)
        cbdr("TrascType") = CmbCashBank.Text
        cbdr("Narration") = TxtNarration.Text
        cbds.Tables("Tbl1").Rows.Add(cbdr)
        cbda.Update(cbds, "Tbl1")


        ' The Ledger insert follows the same pattern. Two rows are added, and SrNo 2 is the row
        ' DisplayRecord reads back for account 2.
        SqlStr = "Select * from Ledger where EntryType = '" & LblVouType.Text & "'"
        da = New OleDb.OleDbDataAdapter(SqlStr, Cnstr)
        cb = New OleDb.OleDbCommandBuilder(da)
        InvDs = New DataSet
        da.Fill(InvDs, "Tbl1")
        dr = InvDs.Tables("Tbl1").NewRow
        dr("EntryNo") = TxtVouNo.Text
        dr("ManualNo") = TxtManualNo.Text
        dr("SrNo") = 1
        dr("EntryType") = LblVouType.Text
        dr("EntryDate") = DTPDate.Value
        dr("RefNo") = TxtVouNo.Text
        dr("Ac_ID") = Val(TxtAcCode1.Text)
        ' Both rows carry the same amount on opposite sides, so the voucher balances. For a 500
        ' deposit, row 1 (the bank) has DR 500 and CR 0, and row 2 has DR 0 and CR 500. A
        ' withdrawal swaps the sides.
        If CmbCashBank.Text = "DEPOSIT" Then
            dr("DR") = Val(TxtAmount1.Text)
            dr("CR") = 0
        Else
            dr("DR") = 0
            dr("CR") = Val(TxtAmount1.Text)
        End If
        dr("Narration") = TxtNarration.Text
        ' "NO" and "YES" are the only values written, and DisplayRecord reads them back by testing
        ' for "NO".
        If ChkClere.Checked = False Then
            dr("IsClere") = "NO"
        Else
            dr("IsClere") = "YES"
        End If
        dr("TrascType") = CmbCashBank.Text
        InvDs.Tables("Tbl1").Rows.Add(dr)
        dr = InvDs.Tables("Tbl1").NewRow
        dr("EntryNo") = TxtVouNo.Text
        dr("ManualNo") = TxtManualNo.Text
        dr("SrNo") = 2
        dr("EntryType") = LblVouType.Text
        dr("EntryDate") = DTPDate.Value
        dr("RefNo") = TxtVouNo.Text
        dr("Ac_ID") = Val(TxtAcCode2.Text)
        If CmbCashBank.Text = "DEPOSIT" Then
            dr("DR") = 0
            dr("CR") = Val(TxtAmount1.Text)
        Else
            dr("DR") = Val(TxtAmount1.Text)
            dr("CR") = 0
        End If
        dr("Narration") = TxtNarration.Text
        If ChkClere.Checked = False Then
            dr("IsClere") = "NO"
        Else
            dr("IsClere") = "YES"
        End If
        dr("TrascType") = CmbCashBank.Text
        InvDs.Tables("Tbl1").Rows.Add(dr)
        da.Update(InvDs, "Tbl1")

        UpdateLog("UPDATE", "Ledger", TxtVouNo.Text)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        ' The thank-you SMS goes out only for a new RECEIPT entry when SMSAfterReceipt is on.
        ' Edits never send it.
        If UPD = False Then
            If LblVouType.Text = "RECEIPT" Then ''That is THANK YOU SMS Message
                If SMSAfterReceipt = True Then
                    sms = "Thank you for your Payment of Rs." & Val(TxtAmount1.Text)
                    Call SendSMS(TxtAcCode1.Text, sms, Now, False)
                End If
            End If
        End If
        Sq = MsgBox("Do you want to print Voucher?", MsgBoxStyle.YesNo, Me.Text)
        If Sq = vbYes Then
            ' The report dialog gets the voucher number and type through ReturnValue and
            ' LedgerType. Both are cleared afterwards so they do not leak into later dialogs.
            ReturnValue = TxtVouNo.Text
            LedgerType = LblVouType.Text
            FrmRptPrintLedger.ShowDialog()
            ReturnValue = ""
            LedgerType = ""
        End If
        BtnDelete.Visible = False
        BtnPrint.Visible = False
        Call NewEntry()
    End Sub

    ''' <summary>
    ''' Printing also ends the edit: the form is reset to a blank new entry afterwards.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ReturnValue = TxtVouNo.Text
        LedgerType = LblVouType.Text
        FrmRptPrintLedger.ShowDialog()
        ReturnValue = ""
        LedgerType = ""
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        Call NewEntry()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Dim Ans As Integer
        Dim LNo As Integer
        Dim SqlStr As String
        Ans = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
        If Ans = vbYes Then
            ' The voucher number is converted with Val before it goes into the queries. Ledger
            ' rows are deleted first and then the BankEntry row, both filtered by number and
            ' voucher type, matching the order Save uses for edits.
            LNo = Val(TxtVouNo.Text)
            SqlStr = "Delete from Ledger where EntryNo=" & LNo & " and EntryType = '" & LblVouType.Text & "'"
            ExecuteCmd(SqlStr)
            SqlStr = "Delete from BankEntry where EntryNo=" & LNo & " and EntryType = '" & LblVouType.Text & "'"
            ExecuteCmd(SqlStr)
            UpdateLog("DELETE", "Ledger", LNo)

            MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
            ReturnValue = ""
            LedgerType = ""
            BtnPrint.Visible = False
            BtnDelete.Visible = False
            Call NewEntry()
        End If
    End Sub
End Class
