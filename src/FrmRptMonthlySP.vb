' Builds a monthly stock report for stock-maintained items in DGV1. For each item it shows the
' opening stock at the start of the chosen month, one row per receipt in that month, and the
' month's inward, outward and closing totals. The month picker sets the DTPDate1/DTPDate2 bounds,
' and both queries in ShowRecordInGrid read them. Load fills the item-type filter and fonts, the
' Show button builds the grid, and printing or exporting outputs whatever the grid currently
' holds.
Imports HPLib

Public Class FrmRptMonthlySP

    Private Sub DTPMY_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles DTPMY.ValueChanged
        ' Snaps the range to the whole calendar month; picking 15 Feb 2024 gives 1 Feb to 29 Feb,
        ' because DaysInMonth accounts for leap years.
        DTPDate1.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, 1)
        Dim LastDayDate As Integer = Date.DaysInMonth(DTPMY.Value.Year, DTPMY.Value.Month)
        DTPDate2.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, LastDayDate)
    End Sub

    Private Sub FrmRptMonthlySP_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Ctrl+X exports and Ctrl+P prints the grid as it stands, so using them before Show
        ' outputs an empty or stale grid.
        If e.Control And e.KeyCode = Keys.X Then
            HPLib.DBHandel.DGVToExcel(DGV1, "Monthly Sale/Purchase Report (Item Type :" & CmbItemType.Text & " - Month:" & DTPMY.Text, 1)
        End If
        If e.Control And e.KeyCode = Keys.P Then
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Monthly Sale/Purchase Report", "Item Type: " & CmbItemType.Text & " - Month: " & DTPMY.Text)
        End If
    End Sub

    Private Sub FrmRptMonthlySP_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPMY.Value = Now
        ' Mirrors the month-range calculation in DTPMY_ValueChanged so both bounds are set when
        ' the form opens.
        DTPDate1.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, 1)
        Dim LastDayDate As Integer = Date.DaysInMonth(DTPMY.Value.Year, DTPMY.Value.Month)
        DTPDate2.Value = New Date(DTPMY.Value.Year, DTPMY.Value.Month, LastDayDate)
        DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        '-----Set Font---------
        For Each LblObj As Control In Me.Controls
            If TypeOf LblObj Is TextBox Or TypeOf LblObj Is ComboBox Or TypeOf LblObj Is MaskedTextBox Or TypeOf LblObj Is DateTimePicker Then
                ' Only input controls get the Enter-key handler and the system font; labels get
                ' the font only when their Tag is empty, so tagged labels keep their own font.
                AddHandler LblObj.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                LblObj.Font = SysFnt
            End If
            If TypeOf LblObj Is Label Then If LblObj.Tag = "" Then LblObj.Font = SysFnt
        Next
    End Sub

    Private Sub ShowRecordInGrid()
        ' Show is disabled while the grid is rebuilt and re-enabled at the end, together with
        ' hiding the progress bar.
        PB1.Visible = True : BtnShow.Enabled = False
        With DGV1
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("Item_ID", "Item ID")
            .Columns.Add("Item_Name", "Item Name")
            .Columns.Add("Unit", "Unit")
            .Columns.Add("MfgCompany", "Mfg Company")
            .Columns.Add("OpStock", "Op_Stock")
            .Columns.Add("Inward", "Inward")
            .Columns.Add("PartyName", "Party Name")
            .Columns.Add("BatchNo", "Batch No")
            .Columns.Add("ExpDate", "Exp. Date")
            .Columns.Add("TotalInward", "Total Inward")
            .Columns.Add("Outward", "Outward")
            .Columns.Add("ClStock", "Cl Stock")
        End With
        Dim StrQuery As String = "Select * from ItemMast Where Maintain_Stock='YES'"
        ' A blank item type leaves this filter off, so every stock-maintained item is listed;
        ' single quotes are doubled to keep the SQL literal intact.
        If Trim(CmbItemType.Text) <> "" Then StrQuery = StrQuery & " and Item_Type='" & Replace(CmbItemType.Text, "'", "''") & "'"
        StrQuery = StrQuery & " Order By Item_ID"
        Dim DtItem As DataTable = DBHandel.GridSet(StrQuery)
        PB1.Maximum = DtItem.Rows.Count : PB1.Minimum = 0 : PB1.Value = 0
        For I As Integer = 0 To DtItem.Rows.Count - 1
            Dim DtRow As DataRow
            ' Opening stock comes from GetItemClBal at DTPDate1, the first day of the month.
            Dim OpStock As Double = GetItemClBal(CInt(DtItem.Rows(I)("Item_ID")), DTPDate1.Value, "")

            ' Rows with TrEntryType ITEM_MASTER are left out, so only the month's transactions
            ' count as movement.
            StrQuery = "Select Sum(Inward),Sum(OutWard) from ItemStock where Item_ID=" & DtItem.Rows(I)("Item_ID") & _
            " and TDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") _
            & "# and TrEntryType<>'ITEM_MASTER'"

            DtRow = DBHandel.ViewRecord(StrQuery)
            ' When an item has no movement the sums come back null, and Val of the empty string
            ' turns them into 0.
            Dim TInWard As Double = Val(DtRow(0).ToString) : Dim OutWard As Double = Val(DtRow(1).ToString)
            ' For example, opening 10, inward 5 and outward 3 gives a closing stock of 12.
            Dim ClStock As Double = OpStock + TInWard - OutWard
            DtRow = Nothing

            With DGV1
                .Rows.Add()
                ' The item's own row carries its details and opening stock; its receipts follow as
                ' separate rows beneath it.
                .Rows(.Rows.Count - 1).Cells(0).Value = DtItem.Rows(I)("ITEM_ID")
                .Rows(.Rows.Count - 1).Cells(1).Value = DtItem.Rows(I)("Item_Name")
                .Rows(.Rows.Count - 1).Cells(2).Value = DtItem.Rows(I)("Unit")
                .Rows(.Rows.Count - 1).Cells(3).Value = DtItem.Rows(I)("Company_Name")
                .Rows(.Rows.Count - 1).Cells(4).Value = Format(OpStock, "0.00")

                ' Only receipts (rows with InWard>0, not the opening stock) get their own grid rows;
                ' outward movement appears only as the monthly total.
                StrQuery = "Select * from StockQueryForMonthlySP where Item_ID=" & DtItem.Rows(I)("ITEM_ID") & " and TDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and InWard>0 and TrEntryType<>'ITEM_MASTER'"
                Dim DtMonthly As DataTable = DBHandel.GridSet(StrQuery)
                For J As Integer = 0 To DtMonthly.Rows.Count - 1
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(5).Value = DtMonthly.Rows(J)("InWard")
                    .Rows(.Rows.Count - 1).Cells(6).Value = DtMonthly.Rows(J)("Party_Name").ToString
                    .Rows(.Rows.Count - 1).Cells(7).Value = DtMonthly.Rows(J)("Batch_No")
                    If Not IsDBNull(DtMonthly.Rows(J)("ExpiryDate")) Then .Rows(.Rows.Count - 1).Cells(8).Value = Format((DtMonthly.Rows(J)("ExpiryDate")), "dd-MMM-yyyy")
                Next
                DtMonthly = Nothing
                ' Totals go on the last row added, which is the item's final receipt row, or the
                ' item row itself when the month had no receipts.
                .Rows(.Rows.Count - 1).Cells(9).Value = Format(TInWard, "0.00")
                .Rows(.Rows.Count - 1).Cells(10).Value = Format(OutWard, "0.00")
                .Rows(.Rows.Count - 1).Cells(11).Value = Format(ClStock, "0.00")
            End With
            ' The bar's maximum is the item count, so it advances once per item.
            PB1.Value = PB1.Value + 1
        Next
        With DGV1
            ' Right-aligns the numeric columns, including per-receipt inward quantities.
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        PB1.Visible = False : BtnShow.Enabled = True
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowRecordInGrid()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Monthly Sale/Purchase Report", "Item Type: " & CmbItemType.Text & " - Month: " & DTPMY.Text)
    End Sub
End Class
