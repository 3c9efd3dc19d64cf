' Builds a day-by-day stock register for one item over a chosen date range in DGV1, which can be
' printed or exported. The user picks a month (or edits the range) and enters an item through a
' search dialog; the result comes back through the shared ItemType and ReturnValue values. BtnShow
' then picks one of two grid layouts by CmbFormat's text. For every day in the range, both layouts
' take an opening balance from FunModule.GetItemClBal and the day's summed movements. Only days
' with movement get rows.
Imports HPLib
Public Class FrmRptStkReg

    ''' <summary>
    ''' Escape closes the form, Ctrl+X exports DGV1 through DBHandel.DGVToExcel and Ctrl+P prints
    ''' it. Comparison binds tighter than And, so each test reads as e.Control And (KeyCode = key).
    ''' Unlike BtnPrint, the Ctrl+P title leaves out CmbFormat's text.
    ''' </summary>
    Private Sub FrmRptStkReg_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then DBHandel.DGVToExcel(DGV1, "Stock Register Of : " & TxtItemName.Text & " Size: " & TxtSize.Text & " - Company Name: " & TxtCmpName.Text, 1)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Stock Register Of : " & TxtItemName.Text, "Size: " & TxtSize.Text & " - Company Name: " & TxtCmpName.Text)
    End Sub

    Private Sub FrmRptStkReg_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Selects the first format so BtnShow has a layout to dispatch to before the user picks
        ' one.
        CmbFormat.SelectedIndex = 0
        DTPMY.Value = Now
        Dim Ctrl As Control
        ' Sets the range directly as well as through DTPMY_ValueChanged, so it is set even if
        ' assigning Now raises no change event. In a 30-day month this gives day 1 to day 30,
        ' using DaysInMonth for the last day.
        DTPDate1.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, 1)
        DTPDate2.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, DateTime.DaysInMonth(DTPMY.Value.Year, DTPMY.Value.Month))
        ' Me.Controls holds only the form's direct children, so controls placed inside containers
        ' are not visited here.
        For Each Ctrl In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Or TypeOf Ctrl Is DateTimePicker Then
                AddHandler Ctrl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                Ctrl.Font = GlobalData.SysFnt
            End If
            ' Labels with a non-empty Tag keep their designer font.
            If TypeOf Ctrl Is Label Then If Ctrl.Tag = "" Then Ctrl.Font = GlobalData.SysFnt
        Next
    End Sub

    ''' <summary>
    ''' Picking a month overwrites any range the user typed into DTPDate1 and DTPDate2.
    ''' </summary>
    Private Sub DTPMY_ValueChanged(sender As System.Object, e As System.EventArgs) Handles DTPMY.ValueChanged
        DTPDate1.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, 1)
        DTPDate2.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, DateTime.DaysInMonth(DTPMY.Value.Year, DTPMY.Value.Month))
    End Sub

    ''' <summary>
    ''' Enter opens the modal item search. CmbFormat's text is placed in the shared ItemType only
    ''' while the dialog is open, then cleared so later searches don't inherit it.
    ''' </summary>
    Private Sub TxtITemID_KeyPress(sender As Object, e As KeyPressEventArgs) Handles TxtITemID.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            Dim dr As DataRow
            ItemType = CmbFormat.Text
            FrmItemSearch.ShowDialog()
            ItemType = ""
            ' An empty ReturnValue leaves the item fields as they were. If no ItemMast row matches
            ' the ID, the fields are also left unchanged. Val turns a non-numeric value into 0.
            If ReturnValue <> "" Then
                dr = DBHandel.ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(ReturnValue))
                If IsNothing(dr) = False Then
                    TxtITemID.Text = ReturnValue
                    TxtItemName.Text = dr("Item_Name").ToString
                    TxtCmpName.Text = dr("Company_Name").ToString
                    TxtSize.Text = dr("Packing_Size").ToString
                End If
                dr = Nothing
            End If
        End If
    End Sub 

    ''' <summary>
    ''' Seed and Pesticide share the second layout. Any other format text does nothing.
    ''' </summary>
    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        If CmbFormat.Text = "Fertilizers" Then
            ShowRecordInGrid()
        ElseIf CmbFormat.Text = "Seed" Then
            ShowRecordInGrid_Format2()
        ElseIf CmbFormat.Text = "Pesticide" Then
            ShowRecordInGrid_Format2()
        End If
       
    End Sub
    ''' <summary>
    ''' Fertilizer layout. It needs an item ID and rebuilds every column on each call. The progress
    ''' bar and a disabled BtnShow show the work in progress until the loop ends.
    ''' </summary>
    Private Sub ShowRecordInGrid()
        If TxtITemID.Text = "" Then
            MsgBox("Select Item", MsgBoxStyle.Critical, Me.Text) : TxtITemID.Focus() : Exit Sub
        End If
        PB1.Visible = True
        BtnShow.Enabled = False

        With DGV1
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("Date1", "Date")
            .Columns.Add("OpStk", "Op. Stock")
            .Columns.Add("Inward", "Inward")
            .Columns.Add("SupplierName", "Supplier Name")
            .Columns.Add("InvNoDate", "Inv No/Date")
            .Columns.Add("Total", "Total")
            .Columns.Add("Outward", "Outward")
            .Columns.Add("ClStk", "Cl. Stock")
            .Columns.Add("Remark", "Remark")
            .Columns.Add("Sign", "Sign")


            Dim i, NoOfDays As Integer
            Dim Str As String
            Dim OpSt, Inwd, OutWrd, CLSt As Double
            Dim dr As DataRow
            Dim TTlInward As Double

            ' DateDiff counts day boundaries, so the loop runs NoOfDays + 1 times to include both
            ' ends. For example, day 1 to day 30 gives 29, and the loop runs 30 times.
            NoOfDays = DateDiff(DateInterval.Day, DTPDate1.Value, DTPDate2.Value)
            ' Rebuilding the date from year, month and day drops any time of day the picker holds.
            ' This keeps the per-day queries and the DateAdd steps on whole days.
            Dim ClDate As Date = New Date(DTPDate1.Value.Year, DTPDate1.Value.Month, DTPDate1.Value.Day)

            PB1.Maximum = NoOfDays + 1
            PB1.Minimum = 0 : PB1.Value = 0
            For i = 1 To NoOfDays + 1
                OpSt = FunModule.GetItemClBal(CInt(TxtITemID.Text), ClDate, "")
                ' The lower and upper bounds are the same date, so the sums cover exactly one day.
                ' Entries of type ITEM_MASTER are left out. Dates go into the query as
                ' #dd-MMM-yyyy# literals.
                Str = "Select Sum(Inward),Sum(OutWard) from ItemStock where Item_ID=" & TxtITemID.Text & " and TDate>=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TDate<=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
                dr = DBHandel.ViewRecord(Str)
                ' With no matching rows, Sum yields DBNull. Its ToString is empty and Val turns
                ' that into 0.
                Inwd = Val(dr(0).ToString) : OutWrd = Val(dr(1).ToString)
                CLSt = Inwd + OpSt - OutWrd
                dr = Nothing
                TTlInward = 0
                ' Days with neither inward nor outward movement produce no row at all.
                If Inwd > 0 Or OutWrd > 0 Then
                    With DGV1
                        ' The first row of each day holds the date and opening stock. TTlInward
                        ' starts from the opening stock so that Total means opening plus receipts.
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = Format(ClDate, "dd-MMM-yyyy")
                        .Rows(.Rows.Count - 1).Cells(1).Value = Format(OpSt, "0.00")
                        TTlInward = OpSt

                        ' Lists that day's individual receipts. Each receipt gets its own row
                        ' under the date row, with supplier and transaction number and date.
                        Str = "Select * from StockQueryForMonthlySP where Item_ID=" & TxtITemID.Text & " and TDate>=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TDate<=#" & Format(ClDate, "dd-MMM-yyyy") & "# and InWard>0 and TrEntryType<>'ITEM_MASTER'"
                        Dim dt As DataTable = DBHandel.GridSet(Str)
                        For iRwCnt = 0 To dt.Rows.Count - 1
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(2).Value = Format(Val(dt.Rows(iRwCnt).Item("InWard").ToString), "0.00")
                            .Rows(.Rows.Count - 1).Cells(3).Value = dt.Rows(iRwCnt).Item("Party_Name")
                            .Rows(.Rows.Count - 1).Cells(4).Value = dt.Rows(iRwCnt).Item("TNO") & "-" & Format(dt.Rows(iRwCnt).Item("TrDate"), "dd-MMM-yyyy")
                            TTlInward = TTlInward + Val(dt.Rows(iRwCnt).Item("InWard").ToString)
                        Next
                        ' Total, Outward and Closing go on the last row of the day's block, which
                        ' is the date row itself when there were no receipts. Example: opening 10
                        ' with receipts of 5 and 3 and outward 4 gives Total 18 and closing 14 on
                        ' the second receipt row.
                        .Rows(.Rows.Count - 1).Cells(5).Value = Format(TTlInward, "0.00")

                        .Rows(.Rows.Count - 1).Cells(6).Value = Format(OutWrd, "0.00")
                        ' Closing stock is derived from the running total minus the day's summed
                        ' outward.
                        .Rows(.Rows.Count - 1).Cells(7).Value = Format(TTlInward - OutWrd, "0.00")

                        .Rows(.Rows.Count - 1).Cells(8).Value = ""
                        .Rows(.Rows.Count - 1).Cells(9).Value = ""

                    End With
                End If
                ' Moves to the next day and steps the progress bar, whose Maximum matches the loop
                ' count.
                ClDate = DateAdd(DateInterval.Day, 1, ClDate)
                PB1.Value = PB1.Value + 1
            Next

            With DGV1
                ' Right-aligns the numeric columns once all rows are filled.
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With
           

            PB1.Visible = False
            BtnShow.Enabled = True
        End With
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        ' The title includes the selected format, so the printout shows which layout was used.
        PrintDGV.Print_DataGridView(DGV1, GlobalData.CmpFullName, "Stock Register Of : " & TxtItemName.Text & " (" & CmbFormat.Text & ")", "Size: " & TxtSize.Text & " - Company Name: " & TxtCmpName.Text)
    End Sub


    ''' <summary>
    ''' Seed and pesticide layout. It adds batch and expiry to each receipt line. It also lists each
    ''' sale by customer in separate columns that share rows with the receipt lines, appending rows
    ''' when there are more sales than receipts.
    ''' </summary>
    Private Sub ShowRecordInGrid_Format2()
        If TxtITemID.Text = "" Then
            MsgBox("Select Item", MsgBoxStyle.Critical, Me.Text) : TxtITemID.Focus() : Exit Sub
        End If
        PB1.Visible = True
        BtnShow.Enabled = False

        With DGV1
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("Date1", "Date")
            .Columns.Add("OpStk", "Op. Stock")
            .Columns.Add("Inward", "Inward")
            .Columns.Add("SupplierName", "Supplier Name")
            .Columns.Add("InvNoDate", "Inv No/Date")
            .Columns.Add("BatchNo", "Batch No")
            .Columns.Add("ExpDate", "Exp. Date")
            .Columns.Add("Total", "Total")
            .Columns.Add("CustomerName", "Customer Name")
            .Columns.Add("SaleQty", "SaleQty")
            .Columns.Add("Outward", "Outward")
            .Columns.Add("ClStk", "Cl. Stock")
            .Columns.Add("Remark", "Remark")
            .Columns.Add("Sign", "Sign")


            Dim i, NoOfDays As Integer
            Dim Str As String
            Dim OpSt, Inwd, OutWrd, CLSt As Double
            Dim dr As DataRow
            Dim TTlInward, TotalSaleQty As Double
            Dim OutRow, RowCnt As Integer

            NoOfDays = DateDiff(DateInterval.Day, DTPDate1.Value, DTPDate2.Value)
            Dim ClDate As Date = New Date(DTPDate1.Value.Year, DTPDate1.Value.Month, DTPDate1.Value.Day)

            PB1.Maximum = NoOfDays + 1
            PB1.Minimum = 0 : PB1.Value = 0
            For i = 1 To NoOfDays + 1
                OpSt = FunModule.GetItemClBal(CInt(TxtITemID.Text), ClDate, "")
                Str = "Select Sum(Inward),Sum(OutWard) from ItemStock where Item_ID=" & TxtITemID.Text & " and TDate>=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TDate<=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
                dr = DBHandel.ViewRecord(Str)
                Inwd = Val(dr(0).ToString) : OutWrd = Val(dr(1).ToString)
                CLSt = Inwd + OpSt - OutWrd
                dr = Nothing
                TTlInward = 0
                If Inwd > 0 Or OutWrd > 0 Then
                    With DGV1
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = Format(ClDate, "dd-MMM-yyyy")
                        .Rows(.Rows.Count - 1).Cells(1).Value = Format(OpSt, "0.00")
                        TTlInward = OpSt

                        Str = "Select * from StockQueryForMonthlySP where Item_ID=" & TxtITemID.Text & " and TDate>=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TDate<=#" & Format(ClDate, "dd-MMM-yyyy") & "# and InWard>0 and TrEntryType<>'ITEM_MASTER'"
                        Dim dt As DataTable = DBHandel.GridSet(Str)
                        ' OutRow is one more than the index of the first row that takes sales. It
                        ' starts at the date row, or at the first receipt row when receipts exist.
                        OutRow = .RowCount
                        If dt.Rows.Count > 0 Then OutRow = OutRow + 1
                        For iRwCnt = 0 To dt.Rows.Count - 1
                            .Rows.Add()
                            .Rows(.Rows.Count - 1).Cells(2).Value = Format(Val(dt.Rows(iRwCnt).Item("InWard").ToString), "0.00")
                            .Rows(.Rows.Count - 1).Cells(3).Value = dt.Rows(iRwCnt).Item("Party_Name")
                            .Rows(.Rows.Count - 1).Cells(4).Value = dt.Rows(iRwCnt).Item("TNO") & "-" & Format(dt.Rows(iRwCnt).Item("TrDate"), "dd-MMM-yyyy")
                            TTlInward = TTlInward + Val(dt.Rows(iRwCnt).Item("InWard").ToString)
                            .Rows(.Rows.Count - 1).Cells(5).Value = dt.Rows(iRwCnt).Item("Batch_No")
                            ' The expiry value is shown as stored, without the dd-MMM-yyyy
                            ' formatting used for dates elsewhere.
                            .Rows(.Rows.Count - 1).Cells(6).Value = dt.Rows(iRwCnt).Item("ExpiryDate")
                        Next
                        ' Total goes on the last receipt row (or the date row) before any sale
                        ' rows are appended.
                        .Rows(.Rows.Count - 1).Cells(7).Value = Format(TTlInward, "0.00")


                        TotalSaleQty = 0
                        Str = "Select * from StockQueryForMonthlySP where Item_ID=" & TxtITemID.Text & " and TDate>=#" & Format(ClDate, "dd-MMM-yyyy") & "# and TDate<=#" & Format(ClDate, "dd-MMM-yyyy") & "# and OutWard>0 and TrEntryType<>'ITEM_MASTER'"
                        dt = DBHandel.GridSet(Str)
                        RowCnt = 0
                        ' Sales fill existing rows first, then appended rows. Example: date row at
                        ' index 4 and receipts at 5 and 6 give OutRow 6. The first two sales go to
                        ' rows 5 and 6, and the third adds row 7.
                        For iRwCnt = 0 To dt.Rows.Count - 1
                            If OutRow <= .RowCount Then
                                RowCnt = OutRow - 1 : OutRow = OutRow + 1
                            Else
                                .Rows.Add() : RowCnt = .RowCount - 1
                            End If

                            .Rows(RowCnt).Cells(8).Value = dt.Rows(iRwCnt).Item("Party_Name")
                            .Rows(RowCnt).Cells(9).Value = Format(Val(dt.Rows(iRwCnt).Item("OutWard").ToString), "0.00") : TotalSaleQty = TotalSaleQty + Val(dt.Rows(iRwCnt).Item("OutWard").ToString)
                        Next

                        ' Outward and Closing go on the block's final row, which may be an
                        ' appended sales row. The row is chosen after sales are placed for this
                        ' reason.
                        .Rows(.Rows.Count - 1).Cells(10).Value = Format(OutWrd, "0.00")
                        .Rows(.Rows.Count - 1).Cells(11).Value = Format(TTlInward - OutWrd, "0.00")

                        .Rows(.Rows.Count - 1).Cells(12).Value = ""
                        .Rows(.Rows.Count - 1).Cells(13).Value = ""

                    End With
                End If
                ClDate = DateAdd(DateInterval.Day, 1, ClDate)
                PB1.Value = PB1.Value + 1
            Next

            With DGV1
                .Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                ' Right-aligns Total, SaleQty, Outward and Closing, the shifted positions of this
                ' layout's numeric columns.
                .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            End With


            PB1.Visible = False
            BtnShow.Enabled = True
        End With
        
    End Sub


    Private Sub TxtITemID_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtITemID.TextChanged

    End Sub
End Class
