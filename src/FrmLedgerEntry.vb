' Enters, edits, deletes and prints two-row PAYMENT or RECEIPT vouchers in the Ledger table. One
' row holds the party account and the other holds the cash or bank account, with the amount on
' opposite sides. The voucher type is copied from the shared LedgerType into LblVouType on load.
' The shared ReturnValue carries entry numbers and account codes between this form and the search,
' register and print dialogs, and is cleared after use. Saving a new voucher can also send an SMS
' and a WhatsApp message, using templates and company details read by GetMessageSetting during
' Load.
Imports HPLib
Imports System.Data.OleDb

Public Class FrmLedgerEntry
    ''' <summary>
    ''' True while a stored voucher is on screen. Saving then deletes its rows and reuses its number
    ''' instead of taking a new one.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' Copied from the IsReq column of the WH setting row. Only the value 1 triggers a WhatsApp
    ''' message after a new save.
    ''' </summary>
    Dim WHReq As Integer = 0
    Dim WHType As String = "WH"
    ''' <summary>
    ''' WhatsApp template whose bracketed placeholders are replaced in BtnSave_Click.
    ''' </summary>
    Dim WHMessage As String = ""
    Dim SMSReq As Integer = 0
    Dim SMSType As String = "SMS"
    Dim SMSMessage As String = ""
    Dim ValidCompName As String = ""
    Dim ValidMobNo As String = ""
    ''' <summary>
    ''' Balance of account 1, captured whenever its code changes. The [TM1] placeholder uses it.
    ''' </summary>
    Dim WhAcBal As Double = 0
    ''' <summary>
    ''' Loads voucher ReturnValue from its DR&gt;0 row and its CR&gt;0 row. For RECEIPT the debit
    ''' row is the cash/bank side and fills account 2; for PAYMENT the credit row does. This mirrors
    ''' BtnSave_Click, so a 500 receipt shows account 1 from the CR row and cash/bank from the DR
    ''' row.
    ''' </summary>
    Private Sub DisplayRecord()
        Dim dt As DataTable
        If ReturnValue <> "" Then
            Dim TableName As String
            Dim sql As String
            ' gblEntryType, when set, overrides the label as the type filter and as the type
            ' compared below.
            If gblEntryType <> "" Then
                TableName = gblEntryType
                sql = "Select * from Ledger where EntryNo=" & ReturnValue & " and DR>0 and EntryType = '" & Replace(gblEntryType, "'", "''") & "'"
            Else
                TableName = LblVouType.Text
                sql = "Select * from Ledger where EntryNo=" & ReturnValue & " and DR>0 and EntryType = '" & TableName & "'"
            End If
            dt = DBHandel.GridSet(sql)
            ' If no debit row exists, the form keeps its previous contents and UPD stays
            ' unchanged.
            If dt.Rows.Count > 0 Then
                TxtVouNo.Text = ReturnValue
                TxtManualNo.Text = dt.Rows(0).Item("ManualNo").ToString
                UPD = True
                BtnPrint.Visible = True
                BtnDelete.Visible = True
                DTPDate.Value = dt.Rows(0).Item("EntryDate")
                TxtNarration.Text = dt.Rows(0).Item("Narration").ToString
                ' Both rows carry the same amount, so the credit row's value written later
                ' overwrites this with an equal figure.
                TxtAmount1.Text = Val(dt.Rows(0).Item("DR").ToString)
                ChkClere.Checked = dt.Rows(0).Item("IsClere").ToString <> "NO"
                If TableName = "RECEIPT" Then
                    If dt.Rows(0).Item("AC_ID").ToString = CashAc Then
                        CmbCashBank.Text = "CASH"
                    Else
                        CmbCashBank.Text = "BANK"
                    End If

                    TxtAcCode2.Text = dt.Rows(0).Item("AC_ID").ToString
                    TxtAcName2.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0).Item("AC_ID").ToString)
                Else
                    TxtAcCode1.Text = dt.Rows(0).Item("AC_ID").ToString
                    TxtAcName1.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0).Item("AC_ID").ToString)
                End If
            End If
            If gblEntryType <> "" Then
                sql = "Select * from Ledger where EntryNo=" & ReturnValue & " and CR>0 and EntryType = '" & Replace(gblEntryType, "'", "''") & "'"
            Else
                sql = "Select * from Ledger where EntryNo=" & ReturnValue & " and CR>0 and EntryType = '" & TableName & "'"
            End If
            dt = DBHandel.GridSet(sql)
            If dt.Rows.Count > 0 Then
                TxtManualNo.Text = dt.Rows(0).Item("ManualNo").ToString
                TxtAmount1.Text = Val(dt.Rows(0).Item("CR").ToString)
                If TableName = "PAYMENT" Then
                    If dt.Rows(0).Item("AC_ID").ToString = CashAc Then
                        CmbCashBank.Text = "CASH"
                    Else
                        CmbCashBank.Text = "BANK"
                    End If
                    TxtAcCode2.Text = dt.Rows(0).Item("AC_ID").ToString
                    TxtAcName2.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0).Item("AC_ID").ToString)
                Else
                    TxtAcCode1.Text = dt.Rows(0).Item("AC_ID").ToString
                    TxtAcName1.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & dt.Rows(0).Item("AC_ID").ToString)
                End If
            End If
            ' ReturnValue and gblEntryType are shared with the other forms, so they are cleared
            ' once the record is loaded.
            ReturnValue = ""
            gblEntryType = ""
        End If
    End Sub
    Private Sub FrmLedgerEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the form's state is not kept for its next opening.
        Me.Dispose()
    End Sub

    Private Sub FrmLedgerEntry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' The voucher type goes into ReturnValue before the register dialog opens. Whatever
        ' ReturnValue holds afterwards is loaded by DisplayRecord, which does nothing when it is
        ' empty.
        If e.Control And e.KeyCode = Keys.F Then
            ReturnValue = LblVouType.Text
            FrmRegLedger.ShowDialog()
            DisplayRecord()
        End If
    End Sub

    Private Sub FrmLedgerEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        Dim ctrl As Control
        ' The first four characters of CurrentYear give the start year and the last two give the
        ' end year. For example, "2023-24" limits the picker to 1 April 2023 through 31 March
        ' 2024.
        Dim MinDate As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
        Dim MaxDate As String = Microsoft.VisualBasic.Right(CurrentYear, 2)
        MaxDate = "20" & MaxDate
        DTPDate.MinDate = New Date(MinDate, 4, 1)
        DTPDate.MaxDate = New Date(MaxDate, 3, 31)
        If IsDemo = True Then
            BtnSave.Enabled = False
        End If

        AddHandler TxtAmount1.KeyPress, AddressOf OnlyNumeric

        ' NewEntry clears LedgerType, so after this line the label is the form's only record of
        ' the voucher type.
        LblVouType.Text = LedgerType
        ' Controls only lists direct children, so the controls inside GBToBy are handled in a
        ' second loop. Labels with a non-empty Tag keep their designer font.
        For Each ctrl In Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
        For Each ctrl In GBToBy.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next

        ' The message settings are loaded on both branches, so new vouchers saved after an opened
        ' one still send their messages.
        If ReturnValue <> "" Then
            DisplayRecord()
            ReturnValue = ""
            GetMessageSetting()
        Else
            NewEntry()
            GetMessageSetting()
        End If
    End Sub
    ''' <summary>
    ''' Reads the WH and SMS settings for this voucher type. Where no row exists, the field defaults
    ''' stay, so WHReq remains 0 and no WhatsApp is sent. Company name and mobile number come from
    ''' CompanyInfo in the main database, keyed by CmpName.
    ''' </summary>
    Private Sub GetMessageSetting()
        Dim QS As String
        Dim WtsRow As DataRow
        QS = "Select * from SMS_WH_SETTING where ObjName = '" & Replace(LblVouType.Text, "'", "''") & "' and MsgType = 'WH'"
        WtsRow = ViewRecord(QS)
        If Not IsNothing(WtsRow) Then
            WHType = WtsRow("MsgType")
            WHMessage = WtsRow("Message")
            WHReq = WtsRow("IsReq")
        End If
        WtsRow = Nothing
        QS = "Select * from SMS_WH_SETTING where ObjName = '" & Replace(LblVouType.Text, "'", "''") & "' and MsgType = 'SMS'"
        WtsRow = ViewRecord(QS)
        If Not IsNothing(WtsRow) Then
            SMSType = WtsRow("MsgType")
            SMSMessage = WtsRow("Message")
            SMSReq = WtsRow("IsReq")
        End If
        WtsRow = Nothing

        Dim CompRow As DataRow

        CompRow = ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        If Not IsNothing(CompRow) Then
            ValidCompName = CompRow("CmpName")
            ValidMobNo = CompRow("MobileNo")
        End If
        CompRow = Nothing
    End Sub
    ''' <summary>
    ''' Resets the form for a fresh voucher, including the shared ReturnValue and LedgerType.
    ''' </summary>
    Private Sub NewEntry()
        ReturnValue = ""
        LedgerType = ""
        LblAcBal1.Text = "0"
        LblAcBal2.Text = "0"
        ClearForm(Me)
        ClearForm(GBToBy)
        ' Clamps today into the financial-year range so the picker never rejects the value. A date
        ' after MaxDate becomes MaxDate.
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))
        UPD = False
        ChkClere.Checked = True
        ' The maximum is taken over every entry type, so payments and receipts share one number
        ' series.
        TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger")
        ' Going through -1 forces SelectedIndexChanged even when index 0 was already selected,
        ' refilling account 2 after ClearForm.
        CmbCashBank.SelectedIndex = -1
        CmbCashBank.SelectedIndex = 0
        If LblVouType.Text = "RECEIPT" Then
            GBToBy.Text = "To"
        Else
            GBToBy.Text = "By"
        End If

        TxtManualNo.Focus()
    End Sub

    ''' <summary>
    ''' CASH puts CashAc in account 2 and hides the group box and reminder link. Any other choice
    ''' uses BankAc and shows them.
    ''' </summary>
    Private Sub CmbCashBank_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCashBank.SelectedIndexChanged
        If CmbCashBank.Text = "CASH" Then
            TxtAcCode2.Text = CashAc
            TxtAcName2.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & CashAc)
            GBToBy.Visible = False
            LnkReminder.Visible = False
        Else
            LnkReminder.Visible = True
            TxtAcCode2.Text = BankAc
            TxtAcName2.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & BankAc)
            GBToBy.Visible = True
        End If
    End Sub

    ''' <summary>
    ''' The account group name is added to AcUnder before the search dialog opens. The chosen code
    ''' comes back in ReturnValue, which is cleared afterwards.
    ''' </summary>
    Private Sub BtnAcCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode1.Click
        If LblVouType.Text = "PAYMENT" Then
            AcUnder.Add("Sundry Creditors")
        ElseIf LblVouType.Text = "RECEIPT" Then
            AcUnder.Add("Sundry Debtors")
        End If
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode1.Text = ReturnValue
            TxtAcName1.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode1.Text)
            SendKeys.Send("{tab}")
        Else
            TxtNarration.Focus()
        End If
        ReturnValue = ""
    End Sub

    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        ' Only BANK adds a group; for CASH the search opens without an added group.
        If CmbCashBank.Text = "BANK" Then AcUnder.Add("Bank Accounts")
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode2.Text = ReturnValue
            TxtAcName2.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode2.Text)

            SendKeys.Send("{tab}")
        Else
            SendKeys.Send("{tab}")
        End If
        ReturnValue = ""
    End Sub

    Private Sub LnkReminder_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkReminder.LinkClicked
        FrmReminder.ShowDialog()
        SendKeys.Send("{tab}")
    End Sub
    Private Sub TxtAcCode1_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode1.TextChanged
        ' The balance query runs on every text change with a non-empty code.
        If TxtAcCode1.Text = "" Then Exit Sub
        Dim balance As Double
        WhAcBal = 0
        balance = Val(DBHandel.ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode1.Text) & ""))
        WhAcBal = balance
        ' Anything up to 0.01 is shown as credit using its absolute value. For example, -250 shows
        ' "Balance: 250 Cr" and 0 shows "Balance: 0 Cr".
        If balance > 0.01 Then
            LblAcBal1.Text = "Balance: " & balance & " Dr"
        Else
            LblAcBal1.Text = "Balance: " & Math.Abs(balance) & " Cr"
        End If
    End Sub

    Private Sub TxtAcCode2_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtAcCode2.TextChanged
        If TxtAcCode2.Text = "" Then Exit Sub
        Dim balance As Double
        balance = Val(DBHandel.ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=" & Val(TxtAcCode2.Text) & ""))
        If balance > 0.01 Then
            LblAcBal2.Text = "Balance: " & balance & " Dr"
        Else
            LblAcBal2.Text = "Balance: " & Math.Abs(balance) & " Cr"
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Amounts below 1 are rejected, so 0.5 or blank text fails.
        If Val(TxtAmount1.Text) < 1 Then
            MsgBox("Enter Amount!", MsgBoxStyle.Critical, Text)
            TxtAmount1.Focus()
            Exit Sub
        End If
        If TxtAcCode1.Text = "" Then
            MsgBox("Select Account 1", MsgBoxStyle.Critical, Text)
            BtnAcCode1.Focus()
            Exit Sub
        End If
        If TxtAcCode2.Text = "" Then
            MsgBox("Select Account 2", MsgBoxStyle.Critical, Text)
            BtnAcCode2.Focus()
            Exit Sub
        End If
        Dim sql, SMS As String
        If UPD = True Then
            ' Editing replaces the voucher: its rows for this number and type are removed before
            ' the two new rows are inserted.
            sql = "Delete from Ledger where EntryNo=" & TxtVouNo.Text & " and EntryType='" & LblVouType.Text & "'"
            DBHandel.ExecuteCmd(sql)
        Else
            ' The number is fetched again at save time, so it accounts for vouchers saved after
            ' the form was opened.
            TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger")
        End If

        ' The whole table is filled only to give the command builder a schema. Update then inserts
        ' just the two rows added below.
        sql = "Select * from Ledger"
        Dim da As New OleDbDataAdapter(sql, Cnstr)
        Dim cb As New OleDbCommandBuilder(da)
        Dim ds As New DataSet()
        da.Fill(ds, "Tbl1")
        Dim dr As DataRow
        dr = ds.Tables("Tbl1").NewRow
        dr("EntryNo") = TxtVouNo.Text
        dr("ManualNo") = TxtManualNo.Text
        dr("SrNo") = 1
        dr("EntryType") = LblVouType.Text
        dr("EntryDate") = DTPDate.Value
        dr("RefNo") = TxtVouNo.Text
        dr("Ac_ID") = Val(TxtAcCode1.Text)
        ' PAYMENT debits account 1 and credits account 2; RECEIPT does the reverse. A 1000 cash
        ' payment gives SrNo 1 as party DR 1000 and SrNo 2 as cash CR 1000.
        If LblVouType.Text = "PAYMENT" Then
            dr("DR") = Val(TxtAmount1.Text)
            dr("CR") = 0
        Else
            dr("DR") = 0
            dr("CR") = Val(TxtAmount1.Text)
        End If
        dr("Narration") = TxtNarration.Text
        If ChkClere.Checked = False Then
            dr("IsClere") = "NO"
        Else dr("IsClere") = "YES"
        End If

        ds.Tables("Tbl1").Rows.Add(dr)
        dr = ds.Tables("Tbl1").NewRow
        dr("EntryNo") = TxtVouNo.Text
        dr("ManualNo") = TxtManualNo.Text
        dr("SrNo") = 2
        dr("EntryType") = LblVouType.Text
        dr("EntryDate") = DTPDate.Value
        dr("RefNo") = TxtVouNo.Text
        dr("Ac_ID") = Val(TxtAcCode2.Text)
        If LblVouType.Text = "PAYMENT" Then
            dr("DR") = 0
            dr("CR") = Val(TxtAmount1.Text)
        Else
            dr("DR") = Val(TxtAmount1.Text)
            dr("CR") = 0
        End If
        dr("Narration") = TxtNarration.Text
        If ChkClere.Checked = False Then
            dr("IsClere") = "NO"
        Else dr("IsClere") = "YES"
        End If
        ds.Tables("Tbl1").Rows.Add(dr)

        da.Update(ds, "Tbl1")
        UpdateLog("UPDATE", "Ledger", TxtVouNo.Text)
        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Text)
        ' Messages go out only for new vouchers, never for edited ones.
        If UPD = False Then
            If LblVouType.Text = "RECEIPT" Then
                If SMSAfterReceipt = True Then
                    SMS = "Thank you for your Payment of Rs." & Val(TxtAmount1.Text)
                    SendSMS(TxtAcCode1.Text, SMS, Now, False)
                End If
            End If
            If WHReq = 1 Then
                Dim WhText As String
                ' [TM1] is the balance read when account 1 was chosen minus this amount. A balance
                ' of 5000 with an amount of 1200 gives 3800.
                WhText = WHMessage.Replace("[CompanyName]", ValidCompName).Replace("[customer]", TxtAcName1.Text).Replace("[ReceiptNo]", TxtVouNo.Text).Replace("[Date]", DTPDate.Value).Replace("[Narratation]", TxtNarration.Text).Replace("[TM1]", WhAcBal - Val(TxtAmount1.Text)).Replace("[amount]", Val(TxtAmount1.Text)).Replace("[Mobile]", ValidMobNo)
                SendWhatsapp(TxtAcCode1.Text, WhText)
            End If
        End If
        Dim Ans As Integer
        Ans = MsgBox("Do you want to print Voucher?", MsgBoxStyle.YesNo, Text)
        If Ans = MsgBoxResult.Yes Then
            ' The print form receives the voucher through the shared ReturnValue and LedgerType,
            ' which are cleared once it closes.
            ReturnValue = TxtVouNo.Text
            LedgerType = LblVouType.Text
            FrmRptPrintLedger.ShowDialog()
            ReturnValue = ""
            LedgerType = ""
        End If
        BtnDelete.Visible = False
        BtnPrint.Visible = False
        NewEntry()
    End Sub

    ''' <summary>
    ''' Prints the voucher on screen, then starts a new entry, so it cannot be edited further
    ''' without reopening it.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ReturnValue = TxtVouNo.Text
        LedgerType = LblVouType.Text
        FrmRptPrintLedger.ShowDialog()
        ReturnValue = ""
        LedgerType = ""
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        NewEntry()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        Dim Ans As Integer
        Ans = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Text)
        If Ans = MsgBoxResult.Yes Then
            Dim id As Integer
            ' Val turns the voucher number text into an integer; non-numeric text gives 0.
            id = Val(TxtVouNo.Text)
            Dim sql As String
            ' Deleting by EntryNo and type removes both rows of the voucher and no other voucher's.
            sql = "Delete from Ledger where EntryNo=" & id & " and EntryType='" & LblVouType.Text & "'"
            DBHandel.ExecuteCmd(sql)
            ' The audit log records the numeric id used in the delete.
            UpdateLog("DELETE", "Ledger", id)
            MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Text)
            ReturnValue = ""
            LedgerType = ""
            BtnPrint.Visible = False
            BtnDelete.Visible = False
            NewEntry()
        Else : Exit Sub
        End If
    End Sub
End Class
