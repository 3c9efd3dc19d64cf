' Builds an interest-bearing ledger for one account over a date range and shows it in a grid, with
' an option to print it through a Crystal report. Picking an account, or arriving with a preset
' ReturnValue, fills the account fields and photo. ShowLedger then reads the opening balance and
' the range's entries, charges interest on the running balance for the days between entries, and
' appends a closing row and a Total row. BtnPrint_Click reuses the DtLedger table that ShowLedger
' last built, so the ledger has to be shown before it is printed.
Imports System
Imports System.Data.SqlClient
Imports System.IO
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports HPLib
Public Class FrmRptLedgerInterest
    ''' <summary>
    ''' Rebuilt from scratch on every ShowLedger run and also read by BtnPrint_Click as the report's
    ''' first data table.
    ''' </summary>
    Dim DtLedger As New DataTable

    ''' <summary>
    ''' Holds the Under group of the selected account and is cleared on each load.
    ''' </summary>
    Dim AcUnder_tm As String = ""
    ''' <summary>
    ''' Opens the account search dialog and, if an account comes back, shows its name and photo.
    ''' </summary>
    Private Sub BtnAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAc.Click

        ' When the label names a cash or bank book, the search is narrowed to that group by adding
        ' it to AcUnder and turning off AcGroupSelect; FormClosing turns AcGroupSelect back on.
        If LblCashBank.Text = "CASH BOOK" Then
            AcUnder.Add("Cash Account")
            AcGroupSelect = False
        ElseIf LblCashBank.Text = "BANK BOOK" Then
            AcUnder.Add("Bank Accounts")
            AcGroupSelect = False
        End If
        My.Forms.FrmAcSearch.ShowDialog()
        ' FrmAcSearch hands its pick back through the shared ReturnValue, and an empty value means
        ' nothing was chosen.
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            Dim drac As DataRow = ViewRecord("Select * from AcMaster where Ac_ID=" & Val(TxtAcCode.Text))
            If Not IsNothing(drac) Then
                TxtAcName.Text = drac("Account_Name").ToString
                AcUnder_tm = drac("Under").ToString
                If IsDBNull(drac("Photo")) = False Then
                    Dim bytes As Byte() = DirectCast(drac("Photo"), Byte())
                    Dim ms As New System.IO.MemoryStream(bytes)
                    Dim bmp As Bitmap
                    ' A Bitmap made from a stream needs that stream to stay open, so the image is
                    ' copied into a second Bitmap before the stream is closed.
                    Using src As New Bitmap(ms)
                        bmp = New Bitmap(src)
                    End Using
                    ms.Close()
                    PicPhoto.Image = bmp
                Else
                    PicPhoto.Image = Nothing
                End If
            End If
            BtnShow.Focus()


        End If
        ' Clears the shared value so a later search or form load does not pick up this account
        ' again.
        ReturnValue = ""
    End Sub

    ''' <summary>
    ''' Validates the inputs, rebuilds DtLedger, and fills the grid and the opening, closing and
    ''' interest labels.
    ''' </summary>
    Private Sub ShowLedger()
        DGV1.DataSource = Nothing
        lblclsIntt.Text = Format(0, "0.00")
        lblClsBal.Text = Format(0, "0.00")
        lblOB.Text = Format(0, "0.00")

        If TxtAcCode.Text = "" Then
            MsgBox("Select Account Number!", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
            Exit Sub
        End If
        ' A zero rate is rejected, and so is text that Val cannot read as a number.
        If Val(txtInttRate.Text) = 0 Then
            MsgBox("Please enter Interest Rate!", MsgBoxStyle.Critical, Me.Text)
            txtInttRate.Focus()
            Exit Sub
        End If
        LblTip.Text = ""

        ' Both columns and rows are cleared so that repeated runs do not add the schema a second
        ' time.
        DtLedger.Rows.Clear()
        DtLedger.Columns.Clear()

        DtLedger.Columns.Add("EntryDate", GetType(Date))
        DtLedger.Columns.Add("EntryType")
        ' Int32 holds the full range of RefNo values.
        DtLedger.Columns.Add("Entry_No", GetType(Int32))
        DtLedger.Columns.Add("Particular")
        DtLedger.Columns.Add("DR", GetType(Double))
        DtLedger.Columns.Add("CR", GetType(Double))
        DtLedger.Columns.Add("Balance", GetType(Double))
        DtLedger.Columns.Add("Days", GetType(Double))
        DtLedger.Columns.Add("Rate_Of_Interest", GetType(Double))
        DtLedger.Columns.Add("Interest", GetType(Double))

        Dim DrTotal As Double = 0
        Dim CrTotal As Double = 0
        Dim totalInterest As Double = 0
        Dim Balance As Double = 0
        ' A zero or positive opening balance is shown as DR and a negative one as CR, and this
        ' matches the sign rule used in the loop below.
        Dim OPb As Double = GetAcClBal(TxtAcCode.Text, DTPDate1.Value)


        Dim OpName As String = ""
        If OPb >= 0 Then
            OpName = "DR"

            lblCRDR.Text = "DR"
        Else
            OpName = "CR"
            lblCRDR.Text = "CR"
        End If

        lblOB.Text = Format(OPb, "0.00")

        Dim sql As String = "Select   EntryDate, EntryType, RefNo as Entry_No, (OppAcName + ' ' + Narration)as Particular, DR, CR,ManualNo from LedgerReportQuery where Ac_ID=" & Val(TxtAcCode.Text) & ""

        ' Entries marked BOUNCE are left out, and the date range includes both ends, using
        ' #-delimited literals in dd-MMM-yyyy form.
        sql = sql & " and IsClere<>'BOUNCE' and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"

        sql = sql & " Order By EntryDate"

        Dim Dt As DataTable = GridSet(sql)
        Dim interestdate As Date = DTPDate1.Value
        Dim TotalDayies As Double = 0
        ' The rate is divided by 30 in Month mode and by 365 otherwise, so it is read as a monthly
        ' or a yearly rate.
        If cboMode.Text = "Month" Then
            TotalDayies = 30
        Else
            TotalDayies = 365
        End If
        Dim interestBaselineOb As Double = 0

        ' The running balance starts from the label's two-decimal text, so the opening balance is
        ' rounded to cents before it is used.
        Dim DayBaselineBalance As Double = Val(lblOB.Text)

        For Each DR As DataRow In Dt.Rows
            Dim DRNew As DataRow = DtLedger.NewRow
            Dim DORQty As Double

            If DR("DR") > 0 Then
                DORQty = DR("DR")
            Else
                DORQty = DR("CR")
            End If

            ' Days are counted from the previous entry, or from the start date for the first
            ' entry.
            Dim Indays As Integer = DateDiff(DateInterval.Day, interestdate, CDate(DR("EntryDate")))

            ' The per-day interest uses the balance before this entry is applied. For example,
            ' with a 10000 balance, a rate of 12 and Month mode it is 10000*12/100/30 = 40, so 15
            ' days give 600.
            Dim InterestRateperDay As Double

            ' Before the first row interestBaselineOb is 0, so the opening balance is used. After
            ' that it always equals DayBaselineBalance, so both branches give the same figure.
            If interestBaselineOb = 0 Then
                InterestRateperDay = Val(DayBaselineBalance * Val(txtInttRate.Text) / 100 / TotalDayies)
            Else
                InterestRateperDay = Val(interestBaselineOb * Val(txtInttRate.Text) / 100 / TotalDayies)
            End If

            ' A non-zero DR raises the balance and otherwise CR lowers it, so positive balances
            ' stay on the debit side.
            If DR("DR") <> 0 Then
                DayBaselineBalance = DayBaselineBalance + DR("DR")
            Else
                DayBaselineBalance = DayBaselineBalance - DR("CR")

            End If
            interestBaselineOb = DayBaselineBalance

            DRNew("EntryDate") = DR("EntryDate")
            DRNew("EntryType") = DR("EntryType")
            DRNew("Entry_No") = DR("Entry_No")
            DRNew("Particular") = DR("Particular")
            DRNew("DR") = DR("DR")
            DRNew("CR") = DR("CR")
            DRNew("Balance") = interestBaselineOb
            DRNew("Days") = Indays
            ' Format returns text that the Double column converts back, which rounds the stored
            ' rate and interest to two decimals. The interest is worked out from the unrounded
            ' rate.
            DRNew("Rate_Of_Interest") = Format(InterestRateperDay, "0.00")
            DRNew("Interest") = Format(Indays * InterestRateperDay, "0.00")

            DtLedger.Rows.Add(DRNew)
            ' Moves the day-count anchor to this entry for the next row.
            interestdate = DR("EntryDate")

        Next

        ' Adds a closing row that charges interest on the final balance from the last entry, or
        ' from the start date if there are no entries, up to the end date. Entry_No is left empty.
        Dim TailDays As Integer = DateDiff(DateInterval.Day, interestdate.Date, DTPDate2.Value.Date)
        If TailDays > 0 Then
            Dim TailRate As Double = DayBaselineBalance * Val(txtInttRate.Text) / 100 / TotalDayies
            Dim DRTail As DataRow = DtLedger.NewRow
            DRTail("EntryDate") = DTPDate2.Value
            DRTail("EntryType") = ""
            DRTail("Particular") = "Closing Balance"
            DRTail("DR") = 0
            DRTail("CR") = 0
            DRTail("Balance") = DayBaselineBalance
            DRTail("Days") = TailDays
            DRTail("Rate_Of_Interest") = Format(TailRate, "0.00")
            DRTail("Interest") = Format(TailDays * TailRate, "0.00")
            DtLedger.Rows.Add(DRTail)
        End If

        Dim PrOB As Double = 0
        Dim TotalIntt As Double = 0

        Dim TotalRate As Double = 0

        Dim TotalDays As Double = 0
        ' Columns 4 and 5 are DR and CR by position. The closing row takes part here, adding its
        ' interest but no DR or CR.
        For i As Integer = 0 To DtLedger.Rows.Count - 1
            DrTotal = DrTotal + Val(DtLedger.Rows(i).Item(4).ToString)
            CrTotal = CrTotal + Val(DtLedger.Rows(i).Item(5).ToString)
            totalInterest = totalInterest + Val(DtLedger.Rows(i).Item("Interest").ToString)
            TotalIntt = TotalIntt + Val(DtLedger.Rows(i).Item("Balance").ToString)
            TotalDays += Val(DtLedger.Rows(i).Item("Days").ToString)
            TotalRate += Val(DtLedger.Rows(i).Item("Rate_Of_Interest").ToString)
        Next
        LblDrTotal.Text = Format(DrTotal, "0.00")
        LblCrTotal.Text = Format(CrTotal, "0.00")
        lbltotalInterest.Text = Format(totalInterest, "0.00")

        ' The Total row is added last, so the grid styling below, which targets the last row,
        ' picks it out.
        Dim NewDRTotal As DataRow = DtLedger.NewRow
        NewDRTotal("EntryDate") = DTPDate2.Value
        NewDRTotal("EntryType") = ""
        NewDRTotal("Particular") = "Total:"
        NewDRTotal("DR") = Format(DrTotal, "0.00")
        NewDRTotal("CR") = Format(CrTotal, "0.00")
        NewDRTotal("Balance") = 0
        NewDRTotal("Days") = 0
        NewDRTotal("Rate_Of_Interest") = 0
        NewDRTotal("Interest") = Format(totalInterest, "0.00")

        DtLedger.Rows.Add(NewDRTotal)

        ' Asks GetAcClBal for the day after the end date, the same way the opening balance was
        ' asked for the start date, so the closing figure covers the end date itself.
        Dim op As Date = DateAdd(DateInterval.Day, 1, DTPDate2.Value)
        Dim OP1 As Double = 0
        OP1 = GetAcClBal(TxtAcCode.Text, op)
        ' The interest-inclusive closing figure is OP1 plus the summed row interest. For example,
        ' 12000 plus 1080 gives 13080.00.
        lblclsIntt.Text = Format(OP1 + totalInterest, "0.00")
        lblClsBal.Text = Format(OP1, "0.00")

        DGV1.DataSource = DtLedger
        With DGV1
            .Columns(0).DefaultCellStyle.Format = "dd-MMM-yyyy"
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Turning sorting off keeps the grid in ledger order with the Total row at the bottom.
            .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
            .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

            .Rows(.Rows.Count - 1).Cells(4).Style.ForeColor = Color.Red
            .Rows(.Rows.Count - 1).Cells(4).Style.Font = New Font("Arial", 12, FontStyle.Bold)
            .Rows(.Rows.Count - 1).Cells(5).Style.ForeColor = Color.Red
            .Rows(.Rows.Count - 1).Cells(5).Style.Font = New Font("Arial", 12, FontStyle.Bold)
            .Rows(.Rows.Count - 1).Cells("Interest").Style.ForeColor = Color.Red
            .Rows(.Rows.Count - 1).Cells("Interest").Style.Font = New Font("Arial", 12, FontStyle.Bold)

        End With

    End Sub


    ''' <summary>
    ''' Returns the items and quantities of the transaction that matches the reference number,
    ''' account and type, joined as "Name-Qty" pairs separated by " , ". For example, two lines give
    ''' "A-5 , B-2", and no match gives an empty string.
    ''' </summary>
    Function getProductDetails(ByVal EntryNo As String, ByVal EntryType As String, ByVal AcId As String, ByVal ByRefno As String) As String
        getProductDetails = ""
        Dim sql As String = "SELECT c.Item_Name, A.Qty"
        sql = sql & " FROM (TransactionDetail AS A INNER JOIN TransactionMast AS B ON A.UTNO=B.UTNO) INNER JOIN ItemMast AS c ON A.ITEM_ID=c.ITEM_ID"
        ' The reference number and account go in through Val, and the type has its quotes doubled
        ' before it is placed in the SQL text.
        sql = sql & " WHERE (((A.UTNO)=A.UTNO And (B.RefNo)= " & Val(ByRefno) & " " & " and (B.Ac_ID)= " & Val(AcId) & " and (B.Tr_type)= '" & Replace(EntryType, "'", "''") & "' ) And ((A.ITEM_ID) = c.ITEM_ID));"

        Dim Dt As DataTable = GridSet(sql)
        For Each DR As DataRow In Dt.Rows
            If getProductDetails <> "" Then
                getProductDetails = getProductDetails & " , "
            End If
            getProductDetails = getProductDetails & DR("Item_Name") & "-" & DR("Qty")
        Next
    End Function

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowLedger()
    End Sub

    ''' <summary>
    ''' Puts the shared flags back to their defaults so the next form that uses them starts clean.
    ''' </summary>
    Private Sub FrmRptLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        IsDaily = False
        AcGroupSelect = True
    End Sub

    Private Sub FrmRptLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
        ' Ctrl+X exports the grid to Excel, with the account name in the title.
        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "Ledger of " & TxtAcName.Text, 1)
        End If
    End Sub

    ''' <summary>
    ''' Sets the default range, opens any account preset through ReturnValue, and wires Enter-key
    ''' navigation and fonts.
    ''' </summary>
    Private Sub FrmRptLedger_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ClearForm(Me)
        LblCashBank.Text = "Interest Calculator"
        cboMode.Text = "Month"
        If CashBankBook <> "" Then
            Me.Text = CashBankBook
        End If
        CashBankBook = ""
        LblTip.Text = ""
        CRV1.Visible = False
        ' In the normal mode the range is the financial year in CurrentYear. Its first four
        ' characters become the start year and its last two, prefixed with "20", become the end
        ' year, giving April 1 to March 31.
        If IsDaily = False Then
            Dim F As String = Strings.Left(CurrentYear, 4)
            Dim T As String = Strings.Right(CurrentYear, 2)
            T = "20" & T
            DTPDate1.Value = New Date(F, 4, 1)
            DTPDate2.Value = New Date(T, 3, 31)
        Else
            DTPDate1.Value = Now
            DTPDate2.Value = Now
            PicPhoto.Visible = False
        End If
        AcUnder_tm = ""
        ' A caller can set ReturnValue before opening the form so that it goes straight to that
        ' account's ledger.
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            ReturnValue = ""
            Dim drac As DataRow = ViewRecord("Select * from AcMaster where Ac_ID=" & Val(TxtAcCode.Text))
            If Not IsNothing(drac) Then
                TxtAcName.Text = drac("Account_Name").ToString
                AcUnder_tm = drac("Under").ToString
                If IsDBNull(drac("Photo")) = False Then
                    Dim bytes As Byte() = DirectCast(drac("Photo"), Byte())
                    Dim ms As New System.IO.MemoryStream(bytes)
                    Dim bmp As Bitmap
                    Using src As New Bitmap(ms)
                        bmp = New Bitmap(src)
                    End Using
                    ms.Close()
                    PicPhoto.Image = bmp
                Else
                    PicPhoto.Image = Nothing
                End If
            End If
            ShowLedger()
        End If
        ' Only the form's direct child controls are visited, so controls inside containers get
        ' neither the handler nor the font. Labels keep their own font when their Tag is set.
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Or TypeOf C Is MaskedTextBox Or TypeOf C Is DateTimePicker Then
                AddHandler C.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                C.Font = SysFnt
            End If
            If TypeOf C Is Label Then
                If C.Tag = "" Then
                    C.Font = SysFnt
                End If
            End If
        Next


    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If TxtAcCode.Text = "" Then
            MsgBox("Select Account!", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
            Exit Sub
        End If
        ' Table 0 receives DtLedger exactly as the last ShowLedger run left it, and table 1
        ' receives the account photo.
        Dim RptLedger As New PrintLedger
        RptLedger.Database.Tables(0).SetDataSource(DtLedger)
        Dim DtAc As DataTable = GridSet("Select Photo from AcMaster where Ac_ID=" & Val(TxtAcCode.Text))
        RptLedger.Database.Tables(1).SetDataSource(DtAc)

        Dim DR As DataRow = ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        RptLedger.SetParameterValue("TxtFirmName", DR("CmpName").ToString)
        RptLedger.SetParameterValue("TxtAdd1", DR("Address1").ToString)
        RptLedger.SetParameterValue("TxtAdd2", DR("Address2").ToString)
        RptLedger.SetParameterValue("TxtAdd3", DR("Address3").ToString)
        RptLedger.SetParameterValue("TxtHead", "Ledger Report of " & Me.TxtAcName.Text & " (" & Format(DTPDate1.Value, "dd-MMM-yyyy") & " to " & Format(DTPDate2.Value, "dd-MMM-yyy") & ")")

        CRV1.Dock = DockStyle.Fill

        ' The new report is attached first and the old source is disposed afterwards, which
        ' releases the previous report's resources on each print.
        Dim OldRpt As Object = CRV1.ReportSource
        CRV1.ReportSource = RptLedger
        If TypeOf OldRpt Is IDisposable Then DirectCast(OldRpt, IDisposable).Dispose()
        CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        CRV1.Show()
    End Sub
End Class
