''' <summary>
''' Debit note and credit note voucher; GlobalData.LedgerType ("DebitNote" or "CreditNote") picks
''' the type when the form opens. Each voucher is two Ledger rows with that EntryType and one
''' EntryNo, counted per type: SrNo 1 is the party, debited on a debit note and credited on a
''' credit note, and SrNo 2 is the other account on the other side.
''' </summary>
Public Class FrmLedgerEntryNew
    ''' <summary>
    ''' True after DisplayRecord loads a voucher; BtnSave then deletes the old rows instead of
    ''' taking a new number.
    ''' </summary>
    Dim UPD As Boolean = False

    ''' <summary>
    ''' Returns "" when the code matches no account; Val turns a non-numeric code into 0.
    ''' </summary>
    Private Function AcName(ByVal AcID As String) As String
        Dim Dt As DataTable = GridSetParam("Select Account_Name from AcMaster where Ac_ID=?", CInt(Val(AcID)))
        If Dt.Rows.Count > 0 Then Return Dt.Rows(0)(0).ToString
        Return ""
    End Function

    Private Function NextVouNo() As Integer
        ' Numbers run per voucher type: Max is null when the type has no rows, ToString gives "",
        ' Val gives 0, so the first voucher is 1; with a highest of 7 the next is 8.
        Return Val(GridSetParam("Select Max(EntryNo) from Ledger where EntryType=?", LblVouType.Text).Rows(0)(0).ToString) + 1
    End Function

    Private Sub DeleteEntry(ByVal LNo As Integer)
        ' Removes both rows of the voucher, since they share EntryNo and EntryType.
        ExecuteCmdParam("Delete from Ledger where EntryNo=? and EntryType=?", LNo, LblVouType.Text)
    End Sub

    ''' <summary>
    ''' Loads the voucher whose number is in ReturnValue, then clears ReturnValue.
    ''' </summary>
    Private Sub DisplayRecord()
        If ReturnValue = "" Then Exit Sub
        Dim Dt As DataTable = GridSetParam("Select * from Ledger where EntryNo=? and EntryType=? Order By SrNo", CInt(Val(ReturnValue)), LblVouType.Text)
        ' A voucher needs both rows; a number with fewer leaves the form unchanged.
        If Dt.Rows.Count > 1 Then
            TxtVouNo.Text = Dt.Rows(0)("EntryNo").ToString
            TxtManualNo.Text = Dt.Rows(0)("ManualNo").ToString
            DTPDate.Value = Dt.Rows(0)("EntryDate")
            TxtNarration.Text = Dt.Rows(0)("Narration").ToString
            ' BtnSave writes one of DR and CR as 0 on each row, so their sum is the amount: DR 500
            ' and CR 0 give 500.
            TxtAmount1.Text = Val(Dt.Rows(0)("DR").ToString) + Val(Dt.Rows(0)("CR").ToString)
            TxtAcCode1.Text = Dt.Rows(0)("Ac_ID").ToString
            TxtAcName1.Text = AcName(TxtAcCode1.Text)
            TxtAcCode2.Text = Dt.Rows(1)("Ac_ID").ToString
            TxtAcName2.Text = AcName(TxtAcCode2.Text)
            UPD = True
            BtnPrint.Visible = True
            BtnDelete.Visible = True
        End If
        ' Cleared even when nothing loaded, so a later search does not see a stale number.
        ReturnValue = ""
    End Sub

    Private Sub FrmLedgerEntryNew_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dispose()
    End Sub

    Private Sub FrmLedgerEntryNew_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' ReturnValue carries the voucher type into the register and the chosen number back.
        If e.Control And e.KeyCode = Keys.F Then
            ReturnValue = LblVouType.Text
            FrmRegLedger.ShowDialog()
            ' Loads the chosen voucher if the register left its number in ReturnValue.
            DisplayRecord()
        End If
    End Sub

    Private Sub FrmLedgerEntryNew_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        ' The end year is "20" plus the last two characters of CurrentYear, so the picker spans
        ' month 4 day 1 of the start year to month 3 day 31 of the end year.
        Dim FromYr As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
        Dim ToYr As String = "20" & Microsoft.VisualBasic.Right(CurrentYear, 2)
        DTPDate.MinDate = New Date(FromYr, 4, 1)
        DTPDate.MaxDate = New Date(ToYr, 3, 31)
        ' In demo mode a voucher can be viewed and printed but not saved.
        If GlobalData.IsDemo = True Then BtnSave.Enabled = False
        AddHandler TxtAmount1.KeyPress, AddressOf OnlyNumeric
        ' Read before NewEntry, which clears LedgerType.
        LblVouType.Text = LedgerType
        ' Only the caption differs; the DR/CR choice in BtnSave reads LblVouType.
        If LedgerType = "CreditNote" Then GBToBy.Text = "To" Else GBToBy.Text = "By"
        For Each Setting As Control In Controls
            If TypeOf Setting Is TextBox Or TypeOf Setting Is DateTimePicker Then
                AddHandler Setting.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Setting.Font = SysFnt
            End If
            ' Labels carrying a Tag keep their designer font.
            If TypeOf Setting Is Label AndAlso Setting.Tag = "" Then Setting.Font = SysFnt
        Next
        Call NewEntry()
    End Sub

    Private Sub NewEntry()
        ReturnValue = ""
        ' Cleared so a later screen reading LedgerType does not inherit this form's type;
        ' LblVouType keeps it.
        LedgerType = ""
        ClearForm(Me)
        ClearForm(GBToBy)
        ' Today is used when it falls inside the year, otherwise the nearer bound, since a Value
        ' outside MinDate and MaxDate would throw.
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))
        UPD = False
        TxtVouNo.Text = NextVouNo()
        TxtManualNo.Focus()
    End Sub

    Private Sub BtnAcCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode1.Click
        ' The search leaves an Ac_ID in ReturnValue, or "" when closed without a choice, which
        ' keeps the account already entered.
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode1.Text = ReturnValue
            TxtAcName1.Text = AcName(TxtAcCode1.Text)
        End If
        ReturnValue = ""
        ' Focus follows the entry order: account 1, amount, account 2, save.
        TxtAmount1.Focus()
    End Sub

    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode2.Text = ReturnValue
            TxtAcName2.Text = AcName(TxtAcCode2.Text)
        End If
        ReturnValue = ""
        BtnSave.Focus()
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Amounts below 1, including 0 and empty text, are refused.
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
        ' An edit deletes the old rows and writes them again under the same number.
        If UPD = True Then
            DeleteEntry(Val(TxtVouNo.Text))
        Else
            ' A new voucher takes its number only now, so one saved elsewhere since NewEntry is
            ' not reused.
            TxtVouNo.Text = NextVouNo()
        End If

        ' The fill gives NewRow and the command builder the table's columns; no row matches.
        Dim Da As New OleDb.OleDbDataAdapter("Select * from Ledger where EntryNo=? and EntryType=?", Cnstr)
        Da.SelectCommand.Parameters.AddWithValue("@EntryNo", CInt(Val(TxtVouNo.Text)))
        Da.SelectCommand.Parameters.AddWithValue("@EntryType", LblVouType.Text)
        ' The command builder derives the INSERT that Da.Update runs for the added rows.
        Dim Cb As New OleDb.OleDbCommandBuilder(Da)
        Dim Ds As New DataSet
        Da.Fill(Ds, "Tbl1")
        Dim Dr As DataRow
        ' Trace for an amount of 500: on a debit note row 1 gets DR 500 and row 2 CR 500; on a
        ' credit note row 1 gets CR 500 and row 2 DR 500, so each voucher balances.
        For SrNo As Integer = 1 To 2
            Dr = Ds.Tables("Tbl1").NewRow
            Dr("EntryNo") = TxtVouNo.Text
            Dr("ManualNo") = TxtManualNo.Text
            Dr("SrNo") = SrNo
            Dr("EntryType") = LblVouType.Text
            Dr("EntryDate") = DTPDate.Value
            Dr("RefNo") = TxtVouNo.Text
            If SrNo = 1 Then Dr("Ac_ID") = Val(TxtAcCode1.Text) Else Dr("Ac_ID") = Val(TxtAcCode2.Text)
            ' The party (SrNo 1) is debited on a debit note and credited on a credit note.
            If (SrNo = 1) = (LblVouType.Text = "DebitNote") Then
                Dr("DR") = Val(TxtAmount1.Text)
                Dr("CR") = 0
            Else
                Dr("DR") = 0
                Dr("CR") = Val(TxtAmount1.Text)
            End If
            Dr("Narration") = TxtNarration.Text
            Dr("IsClere") = "YES"
            Ds.Tables("Tbl1").Rows.Add(Dr)
        Next
        Da.Update(Ds, "Tbl1")
        UpdateLog("UPDATE", "Ledger", TxtVouNo.Text)
        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        ' Printing happens before NewEntry, while the voucher number is still on screen.
        If MsgBox("Do you want to print Voucher?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            Call PrintVoucher()
        End If
        BtnDelete.Visible = False
        BtnPrint.Visible = False
        Call NewEntry()
    End Sub

    ''' <summary>
    ''' The print form reads the voucher number and type from these globals; they are cleared
    ''' afterwards.
    ''' </summary>
    Private Sub PrintVoucher()
        ReturnValue = TxtVouNo.Text
        LedgerType = LblVouType.Text
        FrmRptPrintLedger.ShowDialog()
        ReturnValue = ""
        LedgerType = ""
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Call PrintVoucher()
        ' After printing the form starts a new voucher, so Print and Delete are hidden again.
        BtnPrint.Visible = False
        BtnDelete.Visible = False
        Call NewEntry()
    End Sub

    Private Sub BtnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDelete.Click
        If MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
            ' Deletes by the shown number and this form's type, so a voucher of the other type
            ' with the same number stays.
            Dim LNo As Integer = Val(TxtVouNo.Text)
            DeleteEntry(LNo)
            UpdateLog("DELETE", "Ledger", LNo)
            MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
            BtnPrint.Visible = False
            BtnDelete.Visible = False
            Call NewEntry()
        End If
    End Sub
End Class
