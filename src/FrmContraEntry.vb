' Records a contra voucher that moves one amount between two accounts, stored in the Ledger table
' as a credit row for the first account and a debit row for the second under one entry number.
' Loading sets the allowed date range and control handlers, then NewEntry clears the form and
' proposes a number. A caller-set GlobalData.ReturnValue, or the Ctrl+F register dialog, makes
' DisplayRecord load an existing voucher and mark it for update. BtnSave_Click validates, removes
' the old rows when updating, appends the two new rows, logs the change and resets the form, with
' the UPD field carrying the new-versus-existing state between these steps.
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports HPLib.DBHandel

Public Class FrmContraEntry

    ''' <summary>
    ''' True once DisplayRecord has found an existing voucher; BtnSave_Click then replaces that
    ''' voucher's rows under its current number instead of taking a new one, and NewEntry sets it
    ''' back to False.
    ''' </summary>
    Dim UPD As Boolean = False

    ''' <summary>
    ''' Treats ReturnValue as the entry number and reads the credit row (CR&gt;0) for date,
    ''' narration, first account and amount, then the debit row (DR&gt;0) for the second account,
    ''' both filtered by the voucher type in LblVouType. UPD is set only when the credit row exists,
    ''' and ReturnValue is cleared so later dialogs start empty.
    ''' </summary>
    Private Sub DisplayRecord()
        Dim Str As String
        Dim DRow As DataRow
        If GlobalData.ReturnValue <> "" Then
            Str = "Select * from Ledger where EntryNo=" & Val(ReturnValue) & " and CR>0 and EntryType='" & LblVouType.Text & "'"
            DRow = ViewRecord(Str)
            If Not IsNothing(DRow) Then
                Me.TxtVouNo.Text = ReturnValue : UPD = True
                Me.DTPDate.Value = DRow("EntryDate")
                Me.TxtNarration.Text = DRow("Narration").ToString
                Me.TxtAcCode1.Text = DRow("AC_ID").ToString
                Me.TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(Me.TxtAcCode1.Text))
                Me.TxtAmount1.Text = Val(DRow("CR").ToString)
            End If
            'To display the To account
            Str = "Select * from Ledger where EntryNo=" & Val(ReturnValue) & " and DR>0 and EntryType='" & LblVouType.Text & "'"
            DRow = ViewRecord(Str)
            If Not IsNothing(DRow) Then
                Me.TxtAcCode2.Text = DRow("AC_ID").ToString
                Me.TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(Me.TxtAcCode2.Text))
            End If
            ReturnValue = ""
        End If
    End Sub

    Private Sub FrmContraEntry_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmContraEntry_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Ctrl+F passes "CONTRA" through ReturnValue to the register dialog; DisplayRecord then
        ' loads whatever ReturnValue holds after the dialog closes, and does nothing if it is
        ' empty.
        If e.Control And e.KeyCode = Keys.F Then
            ReturnValue = "CONTRA"
            FrmRegLedger.ShowDialog()
            DisplayRecord()
        End If
    End Sub

    Private Sub FrmContraEntry_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The first four characters give the starting year and the last two, prefixed with "20",
        ' the ending year, so the picker allows April 1 of the first through March 31 of the
        ' second.
        Dim YY1 As String = Strings.Left(GlobalData.CurrentYear, 4)
        Dim YY2 As String = Strings.Right(GlobalData.CurrentYear, 2)
        YY2 = "20" & YY2
        Me.DTPDate.MinDate = New Date(YY1, 4, 1)
        Me.DTPDate.MaxDate = New Date(YY2, 3, 31)

        If GlobalData.IsDemo Then Me.BtnSave.Enabled = False

        AddHandler Me.TxtAmount1.KeyPress, AddressOf GlobalData.OnlyNumeric

        ' Input controls get Enter-to-next handling and the system font; labels get the font only
        ' when their Tag is empty, so tagged labels keep their own font.
        For Each Ctl As Control In Me.Controls
            If TypeOf Ctl Is TextBox Or TypeOf Ctl Is ComboBox Or TypeOf Ctl Is MaskedTextBox Or TypeOf Ctl Is DateTimePicker Then
                AddHandler Ctl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                Ctl.Font = GlobalData.SysFnt
            End If

            If TypeOf Ctl Is Label Then
                If Ctl.Tag = "" Then Ctl.Font = GlobalData.SysFnt
            End If
        Next
        ' NewEntry runs first so the form starts cleared with a proposed number; a passed record
        ' then overwrites the fields.
        NewEntry()

        If GlobalData.ReturnValue <> "" Then
            DisplayRecord()
            ReturnValue = ""
        End If
    End Sub

    Private Sub BtnAcCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode1.Click
        ' Adds the bank and cash group names to AcUnder before opening the search; the chosen code
        ' returns in ReturnValue, its name is looked up, and Tab moves focus on.
        GlobalData.AcUnder.Add("Bank Accounts")
        GlobalData.AcUnder.Add("Cash-in-hand")
        FrmAcSearch.ShowDialog()
        If GlobalData.ReturnValue <> "" Then
            Me.TxtAcCode1.Text = GlobalData.ReturnValue
            Me.TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(Me.TxtAcCode1.Text))
            SendKeys.Send("{tab}")
        End If
        GlobalData.ReturnValue = ""
    End Sub

    ''' <summary>
    ''' Same flow as BtnAcCode1_Click, filling the second (debit) account.
    ''' </summary>
    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        GlobalData.AcUnder.Add("Bank Accounts")
        GlobalData.AcUnder.Add("Cash-in-hand")
        FrmAcSearch.ShowDialog()
        If GlobalData.ReturnValue <> "" Then
            Me.TxtAcCode2.Text = GlobalData.ReturnValue
            Me.TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(Me.TxtAcCode2.Text))
            SendKeys.Send("{tab}")
        End If
        GlobalData.ReturnValue = ""
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click

        Dim File1 As String
        ' Blank or non-numeric text becomes 0 through Val, so it fails this check like any amount
        ' below 1.
        If Val(Me.TxtAmount1.Text) < 1 Then
            MsgBox("Enter Amount!", MsgBoxStyle.Critical, Me.Text)
            Me.TxtAmount1.Focus()
            Exit Sub
        End If
        If Me.TxtAcCode1.Text = "" Then
            MsgBox("Select Account 1", MsgBoxStyle.Critical, Me.Text)
            Me.BtnAcCode1.Focus()
            Exit Sub
        End If
        If Me.TxtAcCode2.Text = "" Then
            MsgBox("Select Account 2", MsgBoxStyle.Critical, Me.Text)
            Me.BtnAcCode2.Focus()
            Exit Sub
        End If
        ' An update deletes the voucher's existing rows of this number and type so the rows added
        ' below replace them; a new voucher re-reads the next number at save time rather than
        ' keeping the one shown since NewEntry.
        If UPD = True Then
            File1 = "Delete from Ledger where EntryNo=" & Val(Me.TxtVouNo.Text) & " and EntryType='" & Me.LblVouType.Text & "'"
            ExecuteCmd(File1)
        Else
            Me.TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger")
        End If
        ' The adapter fills the whole Ledger table so the command builder can derive the insert
        ' command; Update sends only the two added rows.
        File1 = "Select * from Ledger"
        Dim DA1 As New OleDbDataAdapter(File1, Cnstr)
        Dim DCB1 As New OleDbCommandBuilder(DA1)
        Dim DS1 As New DataSet
        DA1.Fill(DS1, "Tbl1")

        'Cr Entry
        Dim DRow As DataRow = DS1.Tables("Tbl1").NewRow
        DRow.Item("ManualNo") = ""
        DRow.Item("EntryNo") = Me.TxtVouNo.Text
        ' SrNo 1 marks the credit side and 2 the debit side; both rows carry the same amount, so
        ' the voucher balances.
        DRow.Item("SrNo") = 1
        DRow.Item("EntryType") = Me.LblVouType.Text
        DRow.Item("EntryDate") = Me.DTPDate.Value
        DRow.Item("RefNo") = Me.TxtVouNo.Text
        DRow.Item("Ac_ID") = Me.TxtAcCode1.Text
        DRow.Item("DR") = 0
        DRow.Item("CR") = Val(Me.TxtAmount1.Text)
        DRow.Item("Narration") = Me.TxtNarration.Text
        DRow.Item("IsClere") = "YES"
        DRow.Item("IsClere") = "YES"
        DS1.Tables("Tbl1").Rows.Add(DRow)

        'Dr Entry
        DRow = DS1.Tables("Tbl1").NewRow
        DRow.Item("ManualNo") = ""
        DRow.Item("EntryNo") = Me.TxtVouNo.Text
        DRow.Item("SrNo") = 2
        DRow.Item("EntryType") = Me.LblVouType.Text
        DRow.Item("EntryDate") = Me.DTPDate.Value
        DRow.Item("RefNo") = Me.TxtVouNo.Text
        DRow.Item("Ac_ID") = Me.TxtAcCode2.Text
        DRow.Item("DR") = Val(Me.TxtAmount1.Text)
        DRow.Item("CR") = 0
        DRow.Item("Narration") = Me.TxtNarration.Text
        DRow.Item("IsClere") = "YES"
        DRow.Item("IsClere") = "YES"
        DS1.Tables("Tbl1").Rows.Add(DRow)
        DA1.Update(DS1, "Tbl1")
        UpdateLog("UPDATE", "Ledger", Me.TxtVouNo.Text)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        NewEntry()
    End Sub

    Private Sub NewEntry()
        ClearForm(Me)
        ' DateTimePicker rejects a value outside MinDate and MaxDate, so today is clamped: a day
        ' after the range's March 31 becomes that March 31.
        Me.DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))
        UPD = False
        Me.TxtVouNo.Text = NextNo("Select Max(EntryNo) from Ledger")
    End Sub
End Class
