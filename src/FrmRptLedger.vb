''' <summary>
''' Shows one account's ledger for a date range in a grid, framed by computed opening, total and
''' closing rows, and lets the user open, print, delete or export the entries. The account comes
''' either from the search dialog in BtnAc_Click or, on load, from the shared ReturnValue. Both
''' paths fill the name, the photo and the account's Under group before ShowLedger rebuilds
''' DtLedger. ShowLedger runs again after every edit or delete started from the grid, so the grid is
''' reloaded from the database. BtnPrint_Click binds whatever DtLedger last held to the report, and
''' module-level globals carry values between this form and the dialogs it opens.
''' </summary>
Public Class FrmRptLedger
    ''' <summary>
    ''' Report rows built by ShowLedger, kept at form level so BtnPrint_Click can bind the same rows
    ''' to the report.
    ''' </summary>
    Dim DtLedger As New DataTable
    ''' <summary>
    ''' Under group of the chosen account, read from AcMaster. ShowLedger compares it with Sundry
    ''' Debtors, Sundry Creditors and Bank Accounts to word the balance tip, and it is reset on load
    ''' so a previous account's group is not reused.
    ''' </summary>
    Dim AcUnder_tm As String = ""
    Private Sub BtnAc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAc.Click
        ' On a cash or bank book the search is narrowed to the matching group and AcGroupSelect is
        ' turned off; otherwise no group is added here.
        If LblCashBank.Text = "CASH BOOK" Then
            AcUnder.Add("Cash-in-hand", Nothing, Nothing, Nothing)
            AcGroupSelect = False
        ElseIf LblCashBank.Text = "BANK BOOK" Then
            AcUnder.Add("Bank Accounts", Nothing, Nothing, Nothing)
            AcGroupSelect = False
        End If
        FrmAcSearch.ShowDialog()
        ' The search dialog hands back the chosen Ac_ID through ReturnValue, and empty means
        ' nothing was picked. It is cleared at the end either way, so a later form does not read a
        ' stale id.
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            Dim row As DataRow = HPLib.DBHandel.ViewRecord("Select * from AcMaster where Ac_ID=" & TxtAcCode.Text)
            If Not IsNothing(row) Then
                TxtAcName.Text = row("Account_Name").ToString

                AcUnder_tm = row("Under").ToString

                If Not IsDBNull(row("Photo")) Then
                    Dim arrImage() As Byte = row("Photo") 'GEt Image from table in the form of array
                    Dim ms As New IO.MemoryStream(arrImage) 'convert array into stream of memory
                    Dim image As Bitmap
                    ' The bitmap is copied so the result no longer depends on the memory stream. A
                    ' GDI+ bitmap made straight from a stream needs that stream open for its whole
                    ' life, so closing ms below would otherwise risk drawing errors later.
                    Using src As New Bitmap(ms) 'create an object of BitMap(Image) from stream
                        image = New Bitmap(src)
                    End Using
                    ms.Close()
                    PicPhoto.Image = image
                Else
                    PicPhoto.Image = Nothing
                End If
            End If
            BtnShow.Focus()
        End If
        ReturnValue = ""
    End Sub
    
    Private Sub ShowLedger()
        ' Without an account there is nothing to query, so focus goes back to the account picker.
        If TxtAcCode.Text = "" Then
            MsgBox("Select Account Number!", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
            Exit Sub
        Else
            LblTip.Text = ""
            ' Columns are rebuilt on each run. Their order matters because DR and CR are later
            ' read by position 4 and 5, both in the totals loop and in the grid styling.
            DtLedger.Rows.Clear()
            DtLedger.Columns.Clear()
            DtLedger.Columns.Add("EntryDate", Type.GetType("System.DateTime"))
            DtLedger.Columns.Add("EntryType")
            DtLedger.Columns.Add("Entry_No", Type.GetType("System.Int32"))
            DtLedger.Columns.Add("Particular")
            DtLedger.Columns.Add("DR", Type.GetType("System.Double"))
            DtLedger.Columns.Add("CR", Type.GetType("System.Double"))
            DtLedger.Columns.Add("ManualNo")
            DtLedger.Columns.Add("ProdutDetails")
            Dim SumOfDr As Double = 0.0
            Dim SumOfCr As Double = 0.0
            ' The opening balance is taken at the start date. A non-negative figure is a debit; a
            ' negative one is a credit shown as its absolute value, so -250 fills CR with 250 and
            ' leaves DR empty.
            Dim OpngAcClBal As Double = GetAcClBal(CInt(TxtAcCode.Text), DTPDate1.Value)
            Dim Opn_Dr_CrNote As String
            If OpngAcClBal >= 0 Then
                Opn_Dr_CrNote = "DR"
            Else
                Opn_Dr_CrNote = "CR"
            End If
            Dim MRow As DataRow = DtLedger.NewRow
            With MRow
                .Item("EntryDate") = DTPDate1.Value
                .Item("ManualNo") = ""
                .Item("ProdutDetails") = ""
                .Item("EntryType") = ""
                .Item("Particular") = "Opening Balance"
                If OpngAcClBal >= 0 Then
                    .Item("DR") = OpngAcClBal
                Else
                    .Item("CR") = Math.Abs(OpngAcClBal)
                End If
            End With
            DtLedger.Rows.Add(MRow)
            ' The column aliases match DtLedger's column names, so ImportRow below copies each
            ' value into the right column.
            Dim Qry As String = "Select EntryDate, EntryType, RefNo as Entry_No, (OppAcName + ' ' + Narration)as Particular, DR, CR,ManualNo, 'dk' as ProdutDetails from LedgerReportQuery where Ac_ID=" & TxtAcCode.Text & ""
            ' Bounced entries are left out, and rows are limited to the inclusive date range, in
            ' date order.
            Qry = Qry & " and IsClere<>'BOUNCE' and EntryDate between #" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and #" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            Qry = Qry & " Order By EntryDate"
            Dim DtR As DataTable = HPLib.DBHandel.GridSet(Qry)
            For Each CurrRow As DataRow In DtR.Rows
                DtLedger.ImportRow(CurrRow)
            Next
            Dim OpngBal As Double = 0.0
            ' The totals include the opening row, since the loop starts at the first row, and Val
            ' turns an empty DR or CR cell into 0. For example, opening DR 100 plus entries DR 50
            ' and CR 30 gives totals of DR 150 and CR 30.
            For i As Integer = 0 To DtLedger.Rows.Count - 1
                SumOfDr = SumOfDr + Val(DtLedger.Rows(i).Item(4).ToString)
                SumOfCr = SumOfCr + Val(DtLedger.Rows(i).Item(5).ToString)
            Next
            LblDrTotal.Text = Format(SumOfDr, "0.00")
            LblCrTotal.Text = Format(SumOfCr, "0.00")

            Dim MRow2 As DataRow = DtLedger.NewRow
            With MRow2
                .Item("EntryDate") = DTPDate2.Value
                .Item("EntryType") = ""
                .Item("Particular") = "Total:"
                .Item("DR") = SumOfDr
                .Item("CR") = SumOfCr
                .Item("ProdutDetails") = ""
            End With
            DtLedger.Rows.Add(MRow2)
            ' The closing balance is asked for on the day after the end date, mirroring the
            ' opening call on the start date, so the end date itself lies before the cut-off.
            Dim NxtDate As Date = DateAdd(DateInterval.Day, 1, DTPDate2.Value)
            Dim ClsAcClBal As Double = GetAcClBal(CInt(TxtAcCode.Text), NxtDate)
            
            Dim MRow1 As DataRow = DtLedger.NewRow
            With MRow1
                .Item("EntryDate") = DTPDate2.Value
                .Item("EntryType") = ""
                .Item("Particular") = "Closing Balance"
                ' The tip depends on the sign and the group. A positive closing balance reads as
                ' money to be received for Sundry Debtors and as an advance paid for Sundry
                ' Creditors. For any group other than these and Bank Accounts, the tip stays
                ' empty.
                If ClsAcClBal >= 0 Then
                    .Item("DR") = ClsAcClBal
                    If AcUnder_tm = "Sundry Debtors" Then
                        LblTip.Text = "Rs. " & ClsAcClBal & " to be received."
                    ElseIf AcUnder_tm = "Sundry Creditors" Then
                        LblTip.Text = "Rs. " & ClsAcClBal & " paid in advanced."
                    ElseIf AcUnder_tm = "Bank Accounts" Then
                        LblTip.Text = "Your Account Balance is Rs. " & ClsAcClBal
                    End If
                Else
                    .Item("CR") = Math.Abs(ClsAcClBal)
                    If AcUnder_tm = "Sundry Debtors" Then
                        LblTip.Text = "Rs. " & Math.Abs(ClsAcClBal) & " received in advanced."
                    ElseIf AcUnder_tm = "Sundry Creditors" Then
                        LblTip.Text = "Rs. " & Math.Abs(ClsAcClBal) & " to be paid."
                    ElseIf AcUnder_tm = "Bank Accounts" Then
                        ' The bank tip keeps the sign here, so a credit balance shows as a
                        ' negative amount.
                        LblTip.Text = "Your Account Balance is Rs. " & ClsAcClBal
                    End If
                End If
                .Item("ProdutDetails") = ""
            End With
            DtLedger.Rows.Add(MRow1)

            DGV1.DataSource = DtLedger
            ' Selecting the first cell puts the cursor on the opening balance row.
            DGV1.CurrentCell = DGV1(0, 0)
            With DGV1
                .Columns(0).DefaultCellStyle.Format = "dd-MMM-yyyy"
                .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

                ' Sorting is turned off because the opening, total and closing rows only make
                ' sense at the top and bottom of the list.
                .Columns(0).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(1).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(2).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(3).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(4).SortMode = DataGridViewColumnSortMode.NotSortable
                .Columns(5).SortMode = DataGridViewColumnSortMode.NotSortable

                ' The last grid row is the Closing Balance row, added last above, so its amounts
                ' are highlighted.
                .Rows(.Rows.Count - 1).Cells(4).Style.ForeColor = Color.Red
                .Rows(.Rows.Count - 1).Cells(4).Style.Font = New Font("Arial", 12, FontStyle.Bold)
                .Rows(.Rows.Count - 1).Cells(5).Style.ForeColor = Color.Red
                .Rows(.Rows.Count - 1).Cells(5).Style.Font = New Font("Arial", 12, FontStyle.Bold)
                ' Each row is looked up in Ledger by entry number and type, and rows whose IsClere
                ' is NO turn red. The summary rows have no entry number, so Val gives 0 and their
                ' lookup uses EntryNo 0 with an empty type.
                For i As Integer = 0 To .RowCount - 1
                    Dim Qry1 As String = "Select IsClere from Ledger where EntryNo=" & Val(.Rows(i).Cells(2).Value.ToString) & " and EntryType='" & .Rows(i).Cells(1).Value.ToString & "'"
                    If HPLib.DBHandel.ViewSingleRecord(Qry1) = "NO" Then
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    End If
                Next
            End With
        End If
    End Sub
    ''' <summary>
    ''' Finds the transaction lines for one RefNo, account and transaction type, joined to item
    ''' names, and strings them together as Item-Qty pairs. Two lines Pen 2 and Ink 5 give "Pen-2 ,
    ''' Ink-5", and no match gives an empty string. Quotes in EntryType are doubled so it fits
    ''' inside the SQL literal.
    ''' </summary>
    Function getProductDetails(ByVal EntryNo As String, ByVal EntryType As String, ByVal AcId As String, ByVal ByRefno As String) As String
        Dim PDetails As String = ""
        Dim Qry As String
        Qry = "SELECT c.Item_Name, A.Qty"
        Qry = Qry & " FROM (TransactionDetail AS A INNER JOIN TransactionMast AS B ON A.UTNO=B.UTNO) INNER JOIN ItemMast AS c ON A.ITEM_ID=c.ITEM_ID"
        Qry = Qry & " WHERE (((A.UTNO)=A.UTNO And (B.RefNo)= " & Val(ByRefno) & "  and (B.Ac_ID)= " & Val(AcId) & " and (B.Tr_type)= '" & Replace(EntryType, "'", "''") & "' ) And ((A.ITEM_ID) = c.ITEM_ID));"
        Dim MDt As DataTable = HPLib.DBHandel.GridSet(Qry)
        For Each curr_MRow As DataRow In MDt.Rows
            If PDetails <> "" Then PDetails = PDetails & " , "
            PDetails = PDetails & curr_MRow("Item_Name") & "-" & curr_MRow("Qty")
        Next
        Return PDetails
    End Function
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowLedger()
    End Sub

    Private Sub FrmRptLedger_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Resets the shared flags so the next form that opens starts with daily mode off and group
        ' selection back on.
        IsDaily = False
        AcGroupSelect = True
    End Sub

    Private Sub FrmRptLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form, and Ctrl+X exports the grid as it stands, titled with the
        ' account name.
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control = True And e.KeyCode = Keys.X Then
            HPLib.DBHandel.DGVToExcel(DGV1, "Ledger of " & TxtAcName.Text, 1)
        End If
    End Sub

    Private Sub FrmRptLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        HPLib.DBHandel.ClearForm(Me)
        ' CashBankBook is read here and then cleared, so only this opening of the form is labelled
        ' as a cash or bank book. The group filter in BtnAc_Click follows this label.
        LblCashBank.Text = CashBankBook
        If CashBankBook <> "" Then Me.Text = CashBankBook
        CashBankBook = ""
        LblTip.Text = ""
        CRV1.Visible = False
        ' Outside daily mode, the range spans the financial year in CurrentYear. Its first four
        ' characters give the year of April 1, and "20" plus its last two characters give the year
        ' of March 31. Daily mode shows only today and hides the photo.
        If IsDaily = False Then
            Dim Yr1 As String = Strings.Left(CurrentYear, 4)
            Dim Yr2 As String = Strings.Right(CurrentYear, 2)
            Yr2 = "20" & Yr2
            DTPDate1.Value = New Date(CInt(Yr1), 4, 1)
            DTPDate2.Value = New Date(CInt(Yr2), 3, 31)
        Else
            DTPDate1.Value = Now
            DTPDate2.Value = Now
            PicPhoto.Visible = False
        End If
        AcUnder_tm = ""
        ' A caller can preset ReturnValue with an Ac_ID to open straight into that account's
        ' ledger. It is cleared at once so the value is not picked up again.
        If ReturnValue <> "" Then
            TxtAcCode.Text = ReturnValue
            ReturnValue = ""
            Dim row As DataRow = HPLib.DBHandel.ViewRecord("Select * from AcMaster where Ac_ID=" & TxtAcCode.Text)
            If Not IsNothing(row) Then
                TxtAcName.Text = row("Account_Name").ToString
                AcUnder_tm = row("Under").ToString
                If Not IsDBNull(row("Photo")) Then
                    Dim arrImage() As Byte = row("Photo") 'GEt Image from table in the form of array
                    Dim ms As New IO.MemoryStream(arrImage) 'convert array into stream of memory
                    Dim image As Bitmap
                    Using src As New Bitmap(ms) 'create an object of BitMap(Image) from stream
                        image = New Bitmap(src)
                    End Using
                    ms.Close()
                    PicPhoto.Image = image
                Else
                    PicPhoto.Image = Nothing
                End If
            End If

            ShowLedger()
        End If

        For Each CTRL As Control In Me.Controls
            ' Input controls get the shared Enter-key handler and the system font. Only labels
            ' with an unset or empty Tag are restyled, so setting a Tag lets a label keep its own
            ' font.
            If TypeOf CTRL Is TextBox Or TypeOf CTRL Is ComboBox Or TypeOf CTRL Is MaskedTextBox Or TypeOf CTRL Is DateTimePicker Then AddHandler CTRL.KeyDown, AddressOf SetLeaveOnEnter_KeyDown : CTRL.Font = SysFnt
            If TypeOf CTRL Is Label Then If CTRL.Tag = "" Then CTRL.Font = SysFnt
        Next
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' There is nothing to act on when the grid has no current row.
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.Enter Then
            e.Handled = True
            With DGV1
                ' Enter opens the matching entry form for the row's type, passing the type and
                ' entry number through the shared globals, then rebuilds the ledger so any edit
                ' shows. Summary rows have an empty type and match none of these branches.
                If .CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or .CurrentRow.Cells(1).Value.ToString = "PAYMENT" Then
                    gblEntryType = .CurrentRow.Cells(1).Value.ToString
                    ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    LedgerType = .CurrentRow.Cells(1).Value.ToString
                    ' A form that is an MDI child cannot be shown as a modal dialog, so an open
                    ' child instance is closed first.
                    If FrmLedgerEntry.IsMdiChild Then FrmLedgerEntry.Close()
                    FrmLedgerEntry.ShowDialog()
                    ShowLedger()
                End If
                If .CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                    gblEntryType = .CurrentRow.Cells(1).Value.ToString
                    ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    LedgerType = .CurrentRow.Cells(1).Value.ToString
                    If FrmLedger.IsMdiChild Then FrmLedger.Close()
                    FrmLedger.ShowDialog()
                    ShowLedger()
                End If
                If .CurrentRow.Cells(1).Value.ToString = "PETTY CASH" Then
                    gblEntryType = .CurrentRow.Cells(1).Value.ToString
                    ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    If FrmPettyCash.IsMdiChild Then FrmPettyCash.Close()
                    FrmPettyCash.ShowDialog()
                    ShowLedger()
                End If
                If .CurrentRow.Cells(1).Value.ToString = "Credit Purchase" Or .CurrentRow.Cells(1).Value.ToString = "Cash Purchase" Or .CurrentRow.Cells(1).Value.ToString = "Purchase Return" Or .CurrentRow.Cells(1).Value.ToString = "Cash Sale" Or .CurrentRow.Cells(1).Value.ToString = "Credit Sale" Or .CurrentRow.Cells(1).Value.ToString = "Sale Return" Or .CurrentRow.Cells(1).Value.ToString = "WholeSale" Then
                    ' Transaction rows without an entry number are skipped.
                    If .CurrentRow.Cells(2).Value.ToString <> "" Then
                        gblEntryType = .CurrentRow.Cells(1).Value.ToString
                        ReturnValue = .CurrentRow.Cells(2).Value.ToString
                        TransactionType = .CurrentRow.Cells(1).Value.ToString
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        FrmTransaction.ShowDialog()
                        ShowLedger()
                    End If
                End If
                If .CurrentRow.Cells(1).Value.ToString = "Pesticide Sale" Then
                    If .CurrentRow.Cells(2).Value.ToString <> "" Then
                        gblEntryType = .CurrentRow.Cells(1).Value.ToString
                        ReturnValue = .CurrentRow.Cells(2).Value.ToString
                        TransactionType = .CurrentRow.Cells(1).Value.ToString
                        If FrmTranPesticide.IsMdiChild Then FrmTranPesticide.Close()
                        FrmTranPesticide.ShowDialog()
                        ShowLedger()
                    End If
                End If
            End With
        End If
        If e.Control = True And e.KeyCode = Keys.P Then
            With DGV1
                ' Ctrl+P prints a receipt, payment or journal voucher, then clears the globals it
                ' set.
                If .CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or .CurrentRow.Cells(1).Value.ToString = "PAYMENT" Or .CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                    gblEntryType = .CurrentRow.Cells(1).Value.ToString
                    ReturnValue = .CurrentRow.Cells(2).Value.ToString
                    LedgerType = .CurrentRow.Cells(1).Value.ToString
                    FrmRptPrintLedger.ShowDialog()
                    ReturnValue = ""
                    LedgerType = ""

                End If
            End With
        End If
        If e.KeyCode = Keys.Delete Then
            ' Delete removes every Ledger row sharing the RefNo and type, so all lines of that
            ' voucher go together. It then logs the deletion and reloads the ledger.
            If DGV1.CurrentRow.Cells(1).Value.ToString = "PAYMENT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "RECEIPT" Or DGV1.CurrentRow.Cells(1).Value.ToString = "JOURNAL" Then
                Dim u As Integer = MsgBox("Are you sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
                If u = vbYes Then
                    Dim REFNo As Integer = Val(DGV1.CurrentRow.Cells(2).Value.ToString)
                    Dim Qry As String = "Delete from Ledger where RefNo=" & REFNo & " and EntryType='" & DGV1.CurrentRow.Cells(1).Value.ToString & "'"
                    HPLib.DBHandel.ExecuteCmd(Qry)
                    UpdateLog("DELETE", "Ledger", REFNo)
                    MsgBox("Transaction Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                    ShowLedger()
                End If
            End If
        End If
        ' Cleared after any key so the entry type does not carry over to the next form.
        gblEntryType = ""
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        If TxtAcCode.Text = "" Then
            MsgBox("Select Account!", MsgBoxStyle.Critical, Me.Text)
            BtnAc.Focus()
            Exit Sub
        Else

            ' Report table 0 gets the rows from the last ShowLedger run, and table 1 gets the
            ' account's photo.
            Dim RptODBC As New PrintLedger
            RptODBC.Database.Tables(0).SetDataSource(DtLedger)
            Dim DtAcPhoto As DataTable = HPLib.DBHandel.GridSet("Select Photo from AcMaster where Ac_ID=" & TxtAcCode.Text)
            RptODBC.Database.Tables(1).SetDataSource(DtAcPhoto)

            ' The firm name and address come from CompanyInfo in the main database, matched on
            ' CmpName.
            Dim mR As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
            RptODBC.SetParameterValue("TxtFirmName", mR("CmpName").ToString)
            RptODBC.SetParameterValue("TxtAdd1", mR("Address1").ToString)
            RptODBC.SetParameterValue("TxtAdd2", mR("Address2").ToString)
            RptODBC.SetParameterValue("TxtAdd3", mR("Address3").ToString)
            RptODBC.SetParameterValue("TxtHead", "Ledger Report of " & TxtAcName.Text & " (" & Format(DTPDate1.Value, "dd-MMM-yyyy") & " to " & Format(DTPDate2.Value, "dd-MMM-yyy") & ")")

            CRV1.Dock = DockStyle.Fill
            ' The previous report is disposed only after the new one is attached, so the viewer
            ' never holds a disposed source.
            Dim OldRpt As Object = CRV1.ReportSource
            CRV1.ReportSource = RptODBC
            If TypeOf OldRpt Is IDisposable Then DirectCast(OldRpt, IDisposable).Dispose()
            CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            CRV1.Show()
        End If
    End Sub

End Class
