' Builds a due report for one customer account. The account picker fills the code, name and credit
' limits. Show reads the account's debit ledger entries between the two dates, applies a pool of
' receipts to them oldest first, and binds the rows to the grid. SetAlertColour then marks rows
' that pass the limits. Show relies on a picked account, because it reads TxtAcCode and the limit
' labels.
Imports HPLib.DBHandel
Public Class FrmRptDue
    Private Sub BtnAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAc.Click
        AcUnder.Add("Sundry Debtors")
        FrmAcSearch.ShowDialog()
        ' ReturnValue is filled by the search dialog and is empty when nothing was chosen. It is
        ' cleared afterwards so that a later search does not reuse the old code.
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            TxtAcName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcCode.Text))
            ' The limits are kept in labels for SetAlertColour. Val turns a non-numeric result
            ' into 0, and a limit of 0 flags every positive value.
            LblDaysLimit.Text = Val(ViewSingleRecord("Select Credit_Limit_Days from AcMaster where Ac_ID=" & Val(TxtAcCode.Text)))
            LblAmtLimit.Text = Val(ViewSingleRecord("Select Credit_Limit_Amount from AcMaster where Ac_ID=" & Val(TxtAcCode.Text)))
        End If
        ReturnValue = ""

    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        If TxtAcCode.Text = "" Then
            MsgBox("Select Customer", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
        Else
            Dim I As Integer
            Dim dtDue As New DataTable
            Dim dt As DataTable
            Dim Str As String
            dtDue.Columns.Add("Entry_Date", GetType(System.DateTime))
            dtDue.Columns.Add("Entry_Type")
            dtDue.Columns.Add("Entry_No")
            dtDue.Columns.Add("DR_Amount", GetType(System.Double))
            dtDue.Columns.Add("Receipt_Amount", GetType(System.Double))
            dtDue.Columns.Add("Due_Amount", GetType(System.Double))
            dtDue.Columns.Add("Due_Days", GetType(System.Double))
            Dim CLBal As Double
            CLBal = GetAcClBal(CInt(TxtAcCode.Text), DTPDate1.Value)
            Dim Total As Double = 0.0
            ' These are # date literals in dd-MMM-yyyy form, and BETWEEN includes both end dates.
            Str = "Select Sum(CR) as CR_Amt from Ledger where AC_ID=" & CInt(TxtAcCode.Text) & "" & _
                    " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            ' Total is the receipt pool applied to the debits below: all credits in the range
            ' less the balance from GetAcClBal at the start date (a debit, which they pay first).
            ' For example, 1500 - 1000 = 500 applied to debits of 1800 and 50 leaves 1300 due on
            ' the first and 50 on the second.
            Total = Val(ViewSingleRecord(Str)) - CLBal

            ' Only debits are read, sorted by date, so the receipt pool pays the oldest entries
            ' first.
            Str = "Select * from Ledger where AC_ID=" & CInt(TxtAcCode.Text) & "" & _
                    " and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and DR>0 Order by EntryDate"
            dt = GridSet(Str)
            For I = 0 To dt.Rows.Count - 1
                Dim DtRow As DataRow
                DtRow = dtDue.NewRow
                DtRow("Entry_Date") = dt.Rows(I).Item("EntryDate")
                DtRow("Entry_Type") = dt.Rows(I).Item("EntryType")
                DtRow("Entry_No") = dt.Rows(I).Item("RefNo")
                DtRow("DR_Amount") = dt.Rows(I).Item("DR")
                ' A fully covered debit shows 0 due and 0 days.
                If Total >= Val(dt.Rows(I).Item("DR").ToString) Then
                    DtRow("Receipt_Amount") = Val(dt.Rows(I).Item("DR").ToString)
                    Total = Total - Val(dt.Rows(I).Item("DR").ToString)
                    DtRow("Due_Amount") = 0
                    DtRow("Due_Days") = 0
                Else
                    ' Once the pool runs out, Total is 0, so every later row gets 0 receipt and
                    ' its full debit due. If Total starts negative, say -200 against a debit of
                    ' 1800, the receipt shows -200 and the due shows 2000.
                    DtRow("Receipt_Amount") = Total
                    DtRow("Due_Amount") = Val(dt.Rows(I).Item("DR").ToString) - Total
                    Total = 0.0
                    Dim interval_type As DateInterval = DateInterval.Day
                    ' Days are counted from the entry date to today, not to DTPDate2. For example,
                    ' an entry on 1 Apr seen on 11 Apr gives 10.
                    Dim date1 As Date = CDate(dt.Rows(I).Item("EntryDate"))
                    Dim date2 As Date = Now()
                    Dim diff As Integer = DateDiff(interval_type, date1, date2.Date)
                    DtRow("Due_Days") = diff
                End If
                dtDue.Rows.Add(DtRow)
            Next
            DGV1.DataSource = dtDue
            ' Columns 3 to 6 are the numeric columns in dtDue's column order.
            DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' This must run after binding, because it reads the grid cells.
            SetAlertColour()
        End If
    End Sub
#Region "KeyDown Property"
    Private Sub FrmRptDue_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        'Import to Excel
        If e.Control And e.KeyCode = Keys.X Then
            DGVToExcel(DGV1, "Due Report of " & TxtAcName.Text, 2)
        End If
        'Print Grid
        If e.Control And e.KeyCode = Keys.P Then
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Due Report of " & TxtAcName.Text, "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        End If
    End Sub
#End Region

    Private Sub FrmRptDue_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' CurrentYear is read as a start year plus a two-digit end year. For example, "2023-24"
        ' gives 1 Apr 2023 to 31 Mar 2024.
        Dim stYr = Strings.Left(CurrentYear, 4)
        Dim eYr = Strings.Right(CurrentYear, 2)
        eYr = "20" & eYr
        DTPDate1.Value = New Date(CInt(stYr), 4, 1)
        DTPDate2.Value = New Date(CInt(eYr), 3, 31)

        Dim ctl As Control

        'Add Handler for All TextBox , ComboBox and DatTimePikcer
        For Each ctl In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If

            If TypeOf ctl Is Label Then
                ' Only labels with an empty Tag take the system font; tagged labels keep their
                ' own.
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt

                End If
            End If
        Next

    End Sub

    Private Sub SetAlertColour()
        Dim I As Integer
        Dim TotalAlertAmt As Double
        With DGV1
            TotalAlertAmt = 0.0
            For I = 0 To .RowCount - 1
                ' Cell 6 is Due_Days; a row is flagged when its days exceed the days limit.
                Dim IsAlert As Boolean = (Val(DGV1.Rows(I).Cells(6).Value.ToString)) > Val(LblDaysLimit.Text)
                If IsAlert = True Then
                    DGV1.Rows(I).Cells(6).Style.Font = New Font("Arial", 12, FontStyle.Bold)
                    DGV1.Rows(I).Cells(6).Style.ForeColor = Color.Red
                End If
                ' Due_Amount values are summed in grid order, and a row is flagged once the
                ' running total passes the amount limit. For example, with a limit of 1000 and
                ' dues of 0, 800 and 300, only the third row is flagged.
                TotalAlertAmt = TotalAlertAmt + (Val(DGV1.Rows(I).Cells(5).Value.ToString))
                IsAlert = TotalAlertAmt > Val(LblAmtLimit.Text)
                If IsAlert = True Then
                    DGV1.Rows(I).Cells(5).Style.Font = New Font("Arial", 12, FontStyle.Bold)
                    DGV1.Rows(I).Cells(5).Style.ForeColor = Color.Red
                End If
            Next
        End With
    End Sub

    ''' <summary>
    ''' This prints the same output as Ctrl+P.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Due Report of " & TxtAcName.Text, "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
