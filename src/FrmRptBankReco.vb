' Lists, for one bank account and date range, the ledger entries still marked IsClere='NO', in one
' grid. Deposits (DR > 0) and issued entries (CR > 0) appear in two sections, each under a red
' bold heading row. ShowLedger rebuilds the shared DtLedger table from two queries; it runs on
' Shown, on the show button and after every action started from the grid. Keys on the grid open
' the matching entry form, print, delete, or load a voucher into PanelClere. BtnClereEntry then
' marks that voucher cleared or bounced, posting a two-line journal for bounce charges, and
' refreshes the grid.
Imports HPLib.DBHandel
Imports HPLib.PrintDGV

Public Class FrmRptBankReco
    ''' <summary>
    ''' Kept for the life of the form: ShowLedger empties its rows and columns and refills it, so
    ''' the grid is always bound to this same table.
    ''' </summary>
    Dim DtLedger As New DataTable
    Dim AcUnder_tm As String = ""

    Private Sub FrmRptBankReco_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape is layered: an open clearing panel is hidden first, and only a second Escape
        ' closes the form.
        If e.KeyCode = Keys.Escape Then
            If PanelClere.Visible = True Then
                PanelClere.Visible = False
            Else
                Me.Close()
            End If
        End If
        If e.Control And e.KeyCode = Keys.X Then
            DGVToExcel(DGV1, "Ledger of " & TxtAcName.Text, 1)
        End If
    End Sub

    Private Sub FrmRptBankReco_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        PanelClere.Visible = False
        ' Outside daily mode the range is a financial year taken from CurrentYear: 1 April of the
        ' year in its first four characters, to 31 March of "20" plus its last two. Both parts are
        ' converted implicitly, so CurrentYear must start with four digits and end with two.
        If GlobalData.IsDaily = False Then
            Dim fyear, lyear As String
            fyear = Microsoft.VisualBasic.Left(GlobalData.CurrentYear, 4)
            lyear = Microsoft.VisualBasic.Right(GlobalData.CurrentYear, 2)
            lyear = "20" & lyear
            DTPDate1.Value = New Date(fyear, 04, 1)
            DTPDate2.Value = New Date(lyear, 03, 31)
        Else
            DTPDate1.Value = Now
            DTPDate2.Value = Now
        End If

        ' Only controls placed directly on the form or directly in PanelClere get the Enter
        ' handler and font; controls nested in other containers are not visited.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                ' A Label with a Tag keeps its designer font; a Tag of Nothing compares equal to
                ' "" here, so untagged labels are restyled.
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next
        For Each ctl As Control In PanelClere.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next

        ' The dialog opens on the account in BankAc. The code goes unquoted into the query, so it
        ' must be a numeric Ac_ID.
        TxtAcCode.Text = BankAc
        TxtAcName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode.Text)
    End Sub

    Private Sub BtnAc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnAc.Click
        ' The filter goes into AcUnder before the search dialog opens. The chosen code comes back
        ' in ReturnValue, which is emptied afterwards so a later dialog does not read a stale
        ' choice.
        GlobalData.AcUnder.Add("Bank Accounts")
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            TxtAcName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode.Text)
            SendKeys.Send("{tab}")
        Else
            SendKeys.Send("{tab}")
        End If
        GlobalData.ReturnValue = ""
    End Sub

    Private Sub BtnShow_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowLedger()
    End Sub

    Private Sub ShowLedger()
        ' An empty account code stops here, before any query runs.
        If TxtAcCode.Text = "" Then
            MsgBox("Select Account Number!", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
            Exit Sub
        End If

        DtLedger.Rows.Clear()
        ' The columns are rebuilt in a fixed order. The formatting below addresses them by index
        ' 0–4, and DGV1_KeyDown reads EntryType from cell 1 and Entry_No from cell 2.
        DtLedger.Columns.Clear()

        DtLedger.Columns.Add("EntryDate", Type.GetType("System.DateTime"))
        DtLedger.Columns.Add("EntryType")

        DtLedger.Columns.Add("Entry_No", Type.GetType("System.Int32"))
        DtLedger.Columns.Add("Particular")
        DtLedger.Columns.Add("Amount", Type.GetType("System.Double"))

        ' Heading row: only EntryType and Particular are set and the rest stay DBNull. EntryType
        ' is "" so that Enter on this row matches no branch in DGV1_KeyDown.
        Dim drOb As DataRow = DtLedger.NewRow()
        drOb("EntryType") = ""

        drOb("Particular") = "Chaque Collect But Not Cleared"
        DtLedger.Rows.Add(drOb)

        Dim rwIndex1 As Integer = DtLedger.Rows.Count - 1


        ' Deposit section: this account's uncleared entries with DR > 0 within the picked dates,
        ' oldest first. The dates are written as #...# literals for the OleDb provider.
        Dim StrSql As String = "Select EntryDate, EntryType, RefNo as Entry_No, (OppAcName + ' ' + Narration)as Particular, DR as Amount" & _
                                 " from LedgerReportQuery where Ac_ID=" & TxtAcCode.Text & ""
        StrSql = StrSql & " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
        StrSql = StrSql & " AND IsClere='NO' and DR>0 Order By EntryDate"

        Dim DtTemp1 As DataTable = GridSet(StrSql)

        ' ImportRow fills columns by name, which is why the query aliases RefNo as Entry_No and DR
        ' as Amount.
        For Each drCurrent As DataRow In DtTemp1.Rows
            DtLedger.ImportRow(drCurrent)
        Next

        ' A blank row separates the two sections, followed by the second heading row.
        drOb = DtLedger.NewRow()
        drOb("EntryType") = ""
        drOb("Particular") = ""
        DtLedger.Rows.Add(drOb)

        drOb = DtLedger.NewRow()
        drOb("EntryType") = ""

        drOb("Particular") = "Chaque Issued But Not Cleared"
        DtLedger.Rows.Add(drOb)

        Dim rwIndex2 As Integer = DtLedger.Rows.Count - 1

        ' Same query with CR in place of DR. An entry with both DR and CR above zero would appear
        ' in both sections.
        StrSql = "Select EntryDate, EntryType, RefNo as Entry_No, (OppAcName + ' ' + Narration)as Particular, CR as Amount" & _
                                  " from LedgerReportQuery where Ac_ID=" & TxtAcCode.Text & ""
        StrSql = StrSql & " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
        StrSql = StrSql & " AND IsClere='NO' and CR>0 Order By EntryDate"

        DtTemp1 = GridSet(StrSql)

        For Each drCurrent As DataRow In DtTemp1.Rows
            DtLedger.ImportRow(drCurrent)
        Next

        ' The columns below only exist after binding, so all formatting must follow this line.
        DGV1.DataSource = DtLedger

        With DGV1
            .Columns.Item(0).DefaultCellStyle.Format = "dd-MMM-yyyy"

            .Columns.Item(0).Width = 120
            .Columns.Item(1).Width = 120
            .Columns.Item(2).Width = 100
            .Columns.Item(3).Width = 300
            .Columns.Item(4).Width = 150

            .Columns.Item(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Sorting is turned off so the grid row order stays equal to the DtLedger row order.
            ' The heading styles below use rwIndex1 and rwIndex2 and rely on that.
            .Columns.Item(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns.Item(4).SortMode = DataGridViewColumnSortMode.NotSortable

            .Rows.Item(rwIndex1).Cells(3).Style.ForeColor = Color.Red
            .Rows.Item(rwIndex1).Cells(3).Style.Font = New Font("Arial", 12, FontStyle.Bold)

            .Rows.Item(rwIndex2).Cells(3).Style.ForeColor = Color.Red
            .Rows.Item(rwIndex2).Cells(3).Style.Font = New Font("Arial", 12, FontStyle.Bold)
        End With

    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Enter dispatches on EntryType in cell 1 and passes the voucher number from cell 2
        ' through GlobalData.ReturnValue. Each target form is closed first if it is open as an MDI
        ' child, then shown modally. Separator rows hold DBNull, whose ToString is "", so they
        ' match nothing.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            With DGV1
                ' Receipt and payment forms read both LedgerType and gblEntryType, so both are
                ' set.
                If .CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or .CurrentRow.Cells(1).Value.ToString = "PAYMENT" Then
                    GlobalData.ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    GlobalData.LedgerType = .CurrentRow.Cells(1).Value.ToString
                    GlobalData.gblEntryType = .CurrentRow.Cells(1).Value.ToString
                    If FrmLedgerEntry.IsMdiChild Then FrmLedgerEntry.Close()
                    FrmLedgerEntry.ShowDialog()
                    ShowLedger()
                    ' ShowLedger has bound the grid again, so CurrentRow is no longer there.
                    Exit Sub
                End If

                If .CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                    GlobalData.ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    GlobalData.LedgerType = .CurrentRow.Cells(1).Value.ToString
                    If FrmLedger.IsMdiChild Then FrmLedger.Close()
                    FrmLedger.ShowDialog()
                    ShowLedger()
                    Exit Sub
                End If

                If .CurrentRow.Cells(1).Value.ToString = "PETTY CASH" Then
                    GlobalData.ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    If FrmPettyCash.IsMdiChild Then FrmPettyCash.Close()
                    FrmPettyCash.ShowDialog()
                    ShowLedger()
                    Exit Sub
                End If

                ' Sale and purchase rows are opened only when they carry an Entry_No.
                If .CurrentRow.Cells(1).Value.ToString = "Credit Purchase" Or .CurrentRow.Cells(1).Value.ToString = "Cash Purchase" Or .CurrentRow.Cells(1).Value.ToString = "Purchase Return" _
                    Or .CurrentRow.Cells(1).Value.ToString = "Cash Sale" Or .CurrentRow.Cells(1).Value.ToString = "Credit Sale" Or .CurrentRow.Cells(1).Value.ToString = "Sale Return" Then
                    If Not .CurrentRow.Cells(2).Value.ToString = "" Then
                        GlobalData.ReturnValue = .CurrentRow.Cells(2).Value.ToString
                        GlobalData.TransactionType = .CurrentRow.Cells(1).Value.ToString
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        FrmTransaction.ShowDialog()
                        ShowLedger()
                    End If
                End If
            End With
        End If

        If e.Control And e.KeyCode = Keys.P Then
            With DGV1
                ' Ctrl+P prints only ledger vouchers. The globals are emptied afterwards so later
                ' forms start clean.
                If .CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or .CurrentRow.Cells(1).Value.ToString = "PAYMENT" Or _
                    .CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                    GlobalData.ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    GlobalData.LedgerType = .CurrentRow.Cells(1).Value.ToString
                    FrmRptPrintLedger.ShowDialog()
                    GlobalData.ReturnValue = ""
                    GlobalData.LedgerType = ""
                End If
            End With
        End If


        ' The delete matches RefNo and EntryType, so it removes every line of the voucher,
        ' including lines of other accounts, not only the row shown. Val turns the cell text into
        ' the number, for example "12" to 12.
        If e.KeyCode = Keys.Delete Then
            If DGV1.CurrentRow.Cells(1).Value.ToString = "PAYMENT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                Dim answer As Integer
                answer = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
                If answer = vbYes Then
                    Dim rno As Integer
                    rno = Val(DGV1.CurrentRow.Cells(2).Value.ToString)
                    Dim StrSql As String = "Delete from Ledger where RefNo=" & rno & " and EntryType='" & DGV1.CurrentRow.Cells(1).Value.ToString & "'"
                    ExecuteCmd(StrSql)

                    UpdateLog("DELETE", "Ledger", rno)

                    MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                    ShowLedger()
                End If
            End If
        End If

        ' Ctrl+L loads the selected voucher into PanelClere for clearing. Nothing is written until
        ' BtnClereEntry is pressed.
        If e.Control And e.KeyCode = Keys.L Then
            If DGV1.CurrentRow.Cells(1).Value.ToString = "PAYMENT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                Dim answer As Integer
                ' Taken before the message box, by when Paint has bound the grid again. Val returns
                ' 0 for non-numeric text.
                Dim rno As Integer = Val(DGV1.CurrentRow.Cells(2).Value.ToString)
                Dim rtype As String = DGV1.CurrentRow.Cells(1).Value.ToString
                answer = MsgBox("Are you sure to Change Status of this Entry?", MsgBoxStyle.YesNo, Me.Text)
                If answer = vbYes Then
                    TxtVouNo.Text = rno
                    Dim StrSql As String
                    Dim DtTemp As DataTable
                    ' The debit line supplies the voucher type, date, narration, first account and
                    ' amount. This lookup uses EntryNo, while delete and SetClereStatus match on
                    ' RefNo.
                    StrSql = "Select * from Ledger where EntryNo=" & TxtVouNo.Text & " and DR>0 and EntryType=?"
                    DtTemp = GridSetParam(StrSql, rtype)
                    If DtTemp.Rows.Count > 0 Then
                        LblVouType.Text = DtTemp.Rows(0).Item("EntryType").ToString
                        TxtManualNo.Text = DtTemp.Rows(0).Item("ManualNo").ToString
                        TxtDate.Text = Format(DtTemp.Rows(0).Item("EntryDate"), "dd-MMM-yyyy")
                        TxtNarration.Text = DtTemp.Rows(0).Item("Narration").ToString
                        TxtAcCode1.Text = DtTemp.Rows(0).Item("AC_ID").ToString
                        TxtAcName1.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & DtTemp.Rows(0).Item("AC_ID").ToString)
                        TxtAmount1.Text = Val(DtTemp.Rows(0).Item("DR").ToString)
                    End If

                    ' When a credit line exists, it supplies the second account and overwrites
                    ' ManualNo and TxtAmount1 with its own values.
                    StrSql = "Select * from Ledger where EntryNo=" & TxtVouNo.Text & " and CR>0 and EntryType=?"
                    DtTemp = GridSetParam(StrSql, rtype)
                    If DtTemp.Rows.Count > 0 Then
                        TxtManualNo.Text = DtTemp.Rows(0).Item("ManualNo").ToString
                        TxtAcCode2.Text = DtTemp.Rows(0).Item("AC_ID").ToString
                        TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & DtTemp.Rows(0).Item("AC_ID").ToString)
                        TxtAmount1.Text = Val(DtTemp.Rows(0).Item("CR").ToString)
                    End If
                    ReturnValue = ""

                    ' The clearing date defaults to today. SetClereStatus writes it into EntryDate
                    ' of the voucher's lines.
                    DTPDate.Value = Now.Date
                    PanelClere.Visible = True
                End If
            End If
        End If
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Prints the grid as bound, heading and blank rows included.
        Print_DataGridView(DGV1, GlobalData.CmpFullName, "Bank Recognize Statement", "Bank : " & TxtAcName.Text)
    End Sub

    Private Sub BtnClereEntry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClereEntry.Click
        ' Cleared: only the status and date change. Otherwise the voucher is marked BOUNCE and a
        ' bounce-charge journal is posted.
        If RadClere.Checked = True Then
            SetClereStatus("YES")
        Else
            Dim StrSql As String
            SetClereStatus("BOUNCE")
            Dim eno As Integer
            ' One number serves as EntryNo, ManualNo and RefNo for both journal lines; SrNo 1 and
            ' 2 tell the lines apart.
            eno = NextNo("Select Max(EntryNo) from Ledger")
            StrSql = "Select * from Ledger"
            ' The adapter fills the whole Ledger table only to obtain its schema. The command
            ' builder then produces the INSERT that Update runs for the two new rows.
            Dim LedgerDataAdapter As New OleDb.OleDbDataAdapter(StrSql, Cnstr)
            Dim builder As New OleDb.OleDbCommandBuilder(LedgerDataAdapter)

            Dim ledgerDs As New DataSet
            LedgerDataAdapter.Fill(ledgerDs, "Tbl1")
            Dim dr As DataRow

            dr = ledgerDs.Tables("Tbl1").NewRow()
            dr("EntryNo") = eno
            dr("ManualNo") = eno
            dr("SrNo") = 1
            dr("EntryType") = "JOURNAL"
            dr("EntryDate") = DTPDate.Value
            dr("RefNo") = eno
            dr("Ac_ID") = MissExp
            dr("DR") = Val(TxtBounce.Text)
            dr("CR") = 0
            dr("Narration") = "Chaque Bounce Charges of Vou No " & TxtVouNo.Text
            ' Both journal lines are stored already cleared, so they never appear in this report's
            ' uncleared sections.
            dr("IsClere") = "YES"
            ledgerDs.Tables("Tbl1").Rows.Add(dr)

            dr = ledgerDs.Tables("Tbl1").NewRow()
            dr("EntryNo") = eno
            dr("ManualNo") = eno
            dr("SrNo") = 2
            dr("EntryType") = "JOURNAL"
            dr("EntryDate") = DTPDate.Value
            dr("RefNo") = eno
            dr("Ac_ID") = TxtAcCode2.Text
            dr("DR") = 0
            dr("CR") = Val(TxtBounce.Text)
            dr("Narration") = "Chaque Bounce Charges of Vou No " & TxtVouNo.Text
            dr("IsClere") = "YES"
            ledgerDs.Tables("Tbl1").Rows.Add(dr)
            LedgerDataAdapter.Update(ledgerDs, "Tbl1")

            UpdateLog("UPDATE", "Ledger", CInt(TxtVouNo.Text))
        End If
        ' Both branches end the same way: confirm, hide the panel and rebuild the grid.
        MsgBox("Transaction Sucessfully Completed!", MsgBoxStyle.Information, Me.Text)
        PanelClere.Visible = False
        ShowLedger()
    End Sub

    Private Sub SetClereStatus(ByVal status As String)
        ' OleDb binds ? placeholders by position, not by name, so the parameters must be added in
        ' this exact order.
        Dim StrSql As String = "Update Ledger set IsClere=?, EntryDate=? where RefNo=? and EntryType=?"
        ' The adapter serves only as a holder for a command with its own connection built from
        ' Cnstr. The connection is opened if needed and closed again in Finally.
        Using da As New OleDb.OleDbDataAdapter(StrSql, Cnstr)
            Dim cmd As OleDb.OleDbCommand = da.SelectCommand
            cmd.Parameters.Add("@IsClere", OleDb.OleDbType.VarWChar).Value = status
            cmd.Parameters.Add("@EntryDate", OleDb.OleDbType.Date).Value = DTPDate.Value.Date
            ' TxtVouNo and LblVouType come from the Ctrl+L load. The update touches every line of
            ' that voucher, for all accounts, and moves each line's EntryDate to the chosen date.
            cmd.Parameters.Add("@RefNo", OleDb.OleDbType.Integer).Value = CInt(TxtVouNo.Text)
            cmd.Parameters.Add("@EntryType", OleDb.OleDbType.VarWChar).Value = LblVouType.Text
            Dim wasOpen As Boolean = (cmd.Connection.State = ConnectionState.Open)
            If Not wasOpen Then cmd.Connection.Open()
            Try
                cmd.ExecuteNonQuery()
            Finally
                If Not wasOpen Then cmd.Connection.Close()
            End Try
        End Using
    End Sub

    Private Sub FrmRptBankReco_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        ' The grid is filled once the form is visible, after Load has set the account and dates.
        ShowLedger()
    End Sub

    Private Sub RadBounce_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadBounce.CheckedChanged
        ' The bounce-charge field shows only for a bounce; BtnClereEntry reads TxtBounce only in
        ' that branch.
        If RadBounce.Checked = True Then
            LblBounce.Visible = True
            TxtBounce.Visible = True
        Else
            LblBounce.Visible = False
            TxtBounce.Visible = False
        End If
    End Sub
End Class
