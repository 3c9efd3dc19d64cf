' Records a stock transfer of items from one godown to another. Load builds the line grid and the
' entry fields from the ItemSetting rows. Pressing Enter in the item field shows that item's
' batches in the source godown, BtnAdd moves the entry fields into a grid line, and F2 or Delete
' on a line edits or removes it. BtnSave writes the header and the detail lines, then splits each
' line across batches as paired outward and inward ItemStock rows. The SaveTable methods take no
' row index and read the form fields RwNo, Qty and SysBatchNo, so BtnSave sets those before each
' SaveRecord call.
Imports HPLib

Public Class FrmStockTransfer
    ''' <summary>
    ''' False while a new transfer is being keyed. The Ctrl+F load sets it to True, so BtnSave keeps
    ''' the loaded EntryNo and passes True to SaveRecord for the header. It is reset after each
    ''' save.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' The grid line that SaveTable2, SaveTable3 and SaveTable4 read. Only BtnSave's loops assign
    ''' it, because BtnAdd and DGV1_KeyDown declare a local RwNo that hides this field.
    ''' </summary>
    Dim RwNo As Integer = 0
    ''' <summary>
    ''' The size of the batch slice being booked. SaveTable3 writes it as OutWard and SaveTable4
    ''' writes it as InWard.
    ''' </summary>
    Dim Qty As Double = 0
    ''' <summary>
    ''' The batch number of the slice being booked, which SaveTable3 and SaveTable4 write into both
    ''' stock rows.
    ''' </summary>
    Dim SysBatchNo As Integer = 0
    Private Sub FrmStockTransfer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Escape closes the form. Ctrl+F opens FrmList with the shared SearchType and reads the pick
    ''' back from the shared ReturnValue, where an empty value means nothing was chosen. It then
    ''' reloads the saved header and lines and switches the form to update mode.
    ''' </summary>
    Private Sub FrmStockTransfer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.F Then
            SearchType = "STOCK_TRANSFER"
            FrmList.ShowDialog()
            If Not ReturnValue = "" Then
                ' Val turns the picked text into a number, so text that is not numeric looks up
                ' entry 0.
                Dim Q As String = "Select * from ItemTransfer where EntryNo=" & Val(ReturnValue)
                Dim Rw As DataRow = DBHandel.ViewRecord(Q)
                ' If no header row is found, the header controls keep their current values but the
                ' detail lines are still loaded.
                If Not IsNothing(Rw) Then
                    TxtEntryNo.Text = Rw("EntryNo").ToString
                    DTPDate.Value = Rw("TransferDate")
                    CmbFromGodown.Text = Rw("FromGodown").ToString
                    CmbToGodown.Text = Rw("ToGodown").ToString
                    TxtRemark.Text = Rw("Remark").ToString
                End If
                Rw = Nothing
                Q = "Select * from ItemTranferDetail where EntryNo=" & Val(ReturnValue) & " Order By SrNo"
                Dim DT As DataTable = DBHandel.GridSet(Q)
                Dim RW1 As DataRow
                ' Rows are filled by index i, so the grid is emptied first.
                DGV1.Rows.Clear()
                ' The cell indexes follow the column order that AddColumnsInGrid leaves: 0 serial,
                ' 1 item id, 2 to 11 item master fields, 12 batch, 13 expiry, 14 qty, 15 unit, 16
                ' rate, 17 UENo and 18 SysBatchNo.
                For i As Integer = 0 To DT.Rows.Count - 1
                    RW1 = DT.Rows(i)
                    With DGV1
                        .Rows.Add()
                        .Rows(i).Cells(0).Value = RW1("SrNo")
                        .Rows(i).Cells(1).Value = RW1("ITEM_ID")
                        Q = "Select * from ItemMast where Item_ID=" & RW1("Item_ID")
                        Dim RW2 As DataRow = DBHandel.ViewRecord(Q)
                        ' If the item no longer exists in ItemMast, cells 2 to 11 and 15 stay
                        ' empty, but the line still loads with its stored batch, qty and rate.
                        If Not IsNothing(RW2) Then
                            .Rows(i).Cells(2).Value = RW2("Item_Code").ToString
                            .Rows(i).Cells(3).Value = RW2("Brand_Name").ToString
                            .Rows(i).Cells(4).Value = RW2("Item_Name").ToString
                            .Rows(i).Cells(5).Value = RW2("Item_Description").ToString
                            .Rows(i).Cells(6).Value = RW2("Item_Type").ToString
                            .Rows(i).Cells(7).Value = RW2("Company_Name").ToString
                            .Rows(i).Cells(8).Value = RW2("Packing_Size").ToString
                            .Rows(i).Cells(9).Value = RW2("Colour").ToString
                            .Rows(i).Cells(10).Value = RW2("ItemSize").ToString
                            .Rows(i).Cells(11).Value = RW2("ModelNo").ToString
                            .Rows(i).Cells(15).Value = RW2("Unit").ToString
                        End If
                        .Rows(i).Cells(12).Value = RW1("BatchNo")
                        ' The expiry is stored as dd/MM/yyyy text, which is the layout the
                        ' SaveTable methods cut apart by position. A null date becomes "", and
                        ' those methods skip it.
                        If Not IsDBNull(RW1("ExpDate")) Then
                            .Rows(i).Cells(13).Value = Format(RW1("ExpDate"), "dd/MM/yyyy")
                        Else
                            .Rows(i).Cells(13).Value = ""
                        End If
                        .Rows(i).Cells(14).Value = RW1("Qty").ToString
                        .Rows(i).Cells(16).Value = RW1("Rate").ToString
                        .Rows(i).Cells(17).Value = RW1("UENo").ToString
                        .Rows(i).Cells(18).Value = RW1("SysBatchNo").ToString
                    End With
                Next
                DT = Nothing
                RW1 = Nothing
                ' The next save now replaces this entry's lines and stock rows instead of taking a
                ' new number. ReturnValue is cleared so a later search does not reuse this pick.
                UPD = True
                ReturnValue = ""
            End If
        End If
    End Sub

    ''' <summary>
    ''' AddColumnsInGrid runs first so the grid columns and field visibility exist before any data
    ''' arrives. Both godown lists are filled from the same query. Every text, combo, masked and
    ''' date input in the panel and on the form gets the Enter handler and the system font. Labels
    ''' get the font only when their Tag is empty, so a tagged label keeps its own font.
    ''' </summary>
    Private Sub FrmStockTransfer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocusColor(TableLayoutPanel2)
        SetFocusColor(Me)
        AddColumnsInGrid()
        ' This number is only shown for now. For a new entry, BtnSave asks again just before
        ' writing the header.
        TxtEntryNo.Text = DBHandel.NextNo("Select Max(EntryNo) from ItemTransfer")
        DBHandel.AddCombo("Select Godown from GodownMast Order By Godown", CmbFromGodown, "")
        DBHandel.AddCombo("Select Godown from GodownMast Order By Godown", CmbToGodown, "")
        For Each Ct As Control In TableLayoutPanel2.Controls
            If TypeOf (Ct) Is TextBox Or TypeOf (Ct) Is ComboBox Or TypeOf (Ct) Is MaskedTextBox Or TypeOf (Ct) Is DateTimePicker Then
                AddHandler Ct.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ct.Font = SysFnt
            End If
            If TypeOf (Ct) Is Label Then
                If Ct.Tag = "" Then
                    Ct.Font = SysFnt
                End If
            End If
        Next
        For Each Ct As Control In Me.Controls
            If TypeOf (Ct) Is TextBox Or TypeOf (Ct) Is ComboBox Or TypeOf (Ct) Is MaskedTextBox Or TypeOf (Ct) Is DateTimePicker Then
                AddHandler Ct.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ct.Font = SysFnt
            End If
            If TypeOf (Ct) Is Label Then
                If Ct.Tag = "" Then
                    Ct.Font = SysFnt
                End If
            End If
        Next
        ' A new transfer defaults to today's date with no time part.
        DTPDate.Value = Now.Date
    End Sub

    ''' <summary>
    ''' Each ItemSetting row, in IndexNo order, becomes a grid column named FieldName with the
    ''' header AlliesName. Item(3) is Visible_In_SDC, and "N" hides that column. The code indexes
    ''' rows 1 to 16 and the last two rows separately, so the table needs at least 19 rows in this
    ''' order.
    ''' </summary>
    Private Sub AddColumnsInGrid()
        Dim Q As String = ""
        Q = "Select IndexNo, FieldName, AlliesName, Visible_In_SDC from ItemSetting Order By IndexNo"
        Dim DT As DataTable = DBHandel.GridSet(Q)
        Dim RW As DataRow
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            For i As Integer = 0 To DT.Rows.Count - 1
                .Columns.Add(DT.Rows(i)("FieldName"), DT.Rows(i)("AlliesName"))
            Next
            ' Visibility is set by settings index before any column is removed, so the two columns
            ' that end up at 17 and 18 keep the flags of the last two settings rows.
            For i As Integer = 0 To DT.Rows.Count - 1
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                If DT.Rows(i).Item(3) = "N" Then
                    .Columns(i).Visible = False
                End If
            Next
            ' Column 14 holds the quantity, so numbers line up on the right.
            .Columns(14).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' RemoveAt(17) drops settings rows 17 up to the last two (UNO and SysBatchNo), which
            ' become grid columns 17 and 18.
            For i As Integer = 17 To DT.Rows.Count - 3
                .Columns.RemoveAt(17)
            Next
        End With
        ' Settings rows 1 to 16 and the last two drive the entry fields. Visible_In_SDC "Y" relabels the
        ' field with AlliesName, and anything else hides it.
        RW = DT.Rows(1)
        If RW.Item(3) = "Y" Then
            LblItemID.Text = DT.Rows(1)("AlliesName").ToString
        Else
            ' Panel column n holds the field for settings row n. Setting its width to 0 collapses
            ' the slot, so the other fields close up around the hidden one.
            TableLayoutPanel2.ColumnStyles.Item(1).Width = 0
            LblItemID.Visible = False
            TxtITemID.Visible = False
        End If
        RW = DT.Rows(2)
        If RW.Item(3) = "Y" Then
            LblItemCode.Text = DT.Rows(2)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(2).Width = 0
            LblItemCode.Visible = False
            TxtItemCode.Visible = False
        End If
        RW = DT.Rows(3)
        If RW.Item(3) = "Y" Then
            LblBrandName.Text = DT.Rows(3)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(3).Width = 0
            LblBrandName.Visible = False
            TxtBrandName.Visible = False
        End If
        RW = DT.Rows(4)
        If RW.Item(3) = "Y" Then
            LblItemName.Text = DT.Rows(4)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(4).Width = 0
            LblItemName.Visible = False
            TxtItemName.Visible = False
        End If
        RW = DT.Rows(5)
        If RW.Item(3) = "Y" Then
            LblItemDesc.Text = DT.Rows(5)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(5).Width = 0
            LblItemDesc.Visible = False
            TxtItemDesc.Visible = False
        End If
        RW = DT.Rows(6)
        If RW.Item(3) = "Y" Then
            LblItemType.Text = DT.Rows(6)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(6).Width = 0
            LblItemType.Visible = False
            TxtItemType.Visible = False
        End If
        RW = DT.Rows(7)
        If RW.Item(3) = "Y" Then
            LblCompany.Text = DT.Rows(7)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(7).Width = 0
            LblCompany.Visible = False
            TxtCompany.Visible = False
        End If
        RW = DT.Rows(8)
        If RW.Item(3) = "Y" Then
            LblPackingSize.Text = DT.Rows(8)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(8).Width = 0
            LblPackingSize.Visible = False
            TxtPackingSize.Visible = False
        End If
        RW = DT.Rows(9)
        If RW.Item(3) = "Y" Then
            LblColour.Text = DT.Rows(9)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(9).Width = 0
            LblColour.Visible = False
            TxtColour.Visible = False
        End If
        RW = DT.Rows(10)
        If RW.Item(3) = "Y" Then
            LblItemSize.Text = DT.Rows(10)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(10).Width = 0
            LblItemSize.Visible = False
            TxtItemSize.Visible = False
        End If
        RW = DT.Rows(11)
        If RW.Item(3) = "Y" Then
            LblModelNo.Text = DT.Rows(11)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(11).Width = 0
            LblModelNo.Visible = False
            TxtModel.Visible = False
        End If
        RW = DT.Rows(12)
        If RW.Item(3) = "Y" Then
            LblBatchNo.Text = DT.Rows(12)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(12).Width = 0
            LblBatchNo.Visible = False
            TxtBatchNo.Visible = False
        End If
        RW = DT.Rows(13)
        If RW.Item(3) = "Y" Then
            LblExpDate.Text = DT.Rows(13)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(13).Width = 0
            LblExpDate.Visible = False
            TxtExpDate.Visible = False
        End If
        RW = DT.Rows(14)
        If RW.Item(3) = "Y" Then
            LblQty.Text = DT.Rows(14)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(14).Width = 0
            LblQty.Visible = False
            TxtQty.Visible = False
        End If
        RW = DT.Rows(15)
        If RW.Item(3) = "Y" Then
            LblUnit.Text = DT.Rows(15)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(15).Width = 0
            LblUnit.Visible = False
            TxtUnit.Visible = False
        End If
        RW = DT.Rows(16)
        If RW.Item(3) = "Y" Then
            LblRate.Text = DT.Rows(16)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(16).Width = 0
            LblRate.Visible = False
            TxtRate.Visible = False
        End If
        ' The last two settings rows always drive panel slots 17 and 18, whatever number of rows
        ' sits between them and row 16.
        RW = DT.Rows(DT.Rows.Count - 2)
        If RW.Item(3) = "Y" Then
            LblUno.Text = DT.Rows(DT.Rows.Count - 2)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(17).Width = 0
            LblUno.Visible = False
            TxtUNO.Visible = False
        End If
        RW = DT.Rows(DT.Rows.Count - 1)
        If RW.Item(3) = "Y" Then
            LblSysBatchNo.Text = DT.Rows(DT.Rows.Count - 1)("AlliesName").ToString
        Else
            TableLayoutPanel2.ColumnStyles.Item(18).Width = 0
            LblSysBatchNo.Visible = False
            TxtSysBatchNo.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Validates the entry fields and then writes them to a new grid line, or to the line whose
    ''' index TxtRwNo holds after an F2 edit. Val("") is 0, so a blank quantity fails the first
    ''' quantity check.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If TxtITemID.Text = "" Then
            MsgBox("Select Item", MsgBoxStyle.Critical, Text)
            TxtITemID.Focus()
            Exit Sub
        End If
        If Val(TxtQty.Text) < 1 Then
            MsgBox("Enter Quantity", MsgBoxStyle.Critical, Text)
            TxtQty.Focus()
            Exit Sub
        End If
        ' LblCrStock holds the total across every batch of the item in the source godown. For
        ' example, with 10 in stock a quantity of 12 is refused.
        If Val(TxtQty.Text) > Val(LblCrStock.Text) Then
            Dim I As Integer = MsgBox("Stock Not Available!", MsgBoxStyle.Critical, Text)
            TxtQty.Focus()
            Exit Sub
        End If
        ' "  /  /" is the empty text of the date mask, so only a filled-in date is checked. A day
        ' of 31 in month 02 makes New Date throw, and the entry is refused.
        If Not TxtExpDate.Text = "  /  /" Then
            ' The first five characters are day/month, so the left two are the day, the right two
            ' are the month, and the last four characters are the year.
            Dim DD As String = Strings.Left(TxtExpDate.Text, 5)
            Dim Dy As Integer = Val(Strings.Left(DD, 2))
            Dim Mn As Integer = Val(Strings.Right(DD, 2))
            Dim Yr As Integer = Val(Strings.Right(TxtExpDate.Text, 4))
            Dim TDate As Date
            Try
                TDate = New Date(Yr, Mn, Dy)
            Catch ex As Exception
                MsgBox("Invalid Expiry Date", MsgBoxStyle.Critical, Text)
                TxtExpDate.Focus()
                Exit Sub
            End Try
        End If
        With DGV1
            Dim RwNo As Integer
            ' A blank TxtRwNo means a new line is appended. Cell 0 is rewritten as the index plus
            ' one, so an appended line's serial number equals its position.
            If Not Trim(TxtRwNo.Text) = "" Then
                RwNo = Val(TxtRwNo.Text)
            Else
                .Rows.Add()
                RwNo = .Rows.Count - 1
            End If
            .Rows(RwNo).Cells(0).Value = RwNo + 1
            .Rows(RwNo).Cells(1).Value = TxtITemID.Text
            .Rows(RwNo).Cells(2).Value = TxtItemCode.Text
            .Rows(RwNo).Cells(3).Value = TxtBrandName.Text
            .Rows(RwNo).Cells(4).Value = TxtItemName.Text
            .Rows(RwNo).Cells(5).Value = TxtItemDesc.Text
            .Rows(RwNo).Cells(6).Value = TxtItemType.Text
            .Rows(RwNo).Cells(7).Value = TxtCompany.Text
            .Rows(RwNo).Cells(8).Value = TxtPackingSize.Text
            .Rows(RwNo).Cells(9).Value = TxtColour.Text
            .Rows(RwNo).Cells(10).Value = TxtItemSize.Text
            .Rows(RwNo).Cells(11).Value = TxtModel.Text
            .Rows(RwNo).Cells(12).Value = TxtBatchNo.Text
            If Not TxtExpDate.Text = "  /  /" Then
                .Rows(RwNo).Cells(13).Value = TxtExpDate.Text
            Else
                .Rows(RwNo).Cells(13).Value = ""
            End If
            .Rows(RwNo).Cells(14).Value = TxtQty.Text
            .Rows(RwNo).Cells(15).Value = TxtUnit.Text
            .Rows(RwNo).Cells(16).Value = TxtRate.Text
            .Rows(RwNo).Cells(17).Value = TxtUNO.Text
            .Rows(RwNo).Cells(18).Value = TxtSysBatchNo.Text
        End With
        ' Clearing TxtRwNo ends edit mode. The expiry goes back to its empty mask, and the batch
        ' panel stays hidden until the next item is picked.
        DBHandel.ClearForm(TableLayoutPanel2)
        TxtRwNo.Text = ""
        TxtExpDate.Text = "  /  /"
        PanelStock.Visible = False
        TxtITemID.Focus()
    End Sub

    ''' <summary>
    ''' Enter copies the chosen batch's rate, batch number, expiry and SysBatchNo into the entry
    ''' fields. The cell indexes follow the column order of the SysBatchWiseStock query in
    ''' TxtITemID_KeyPress. An empty expiry leaves the old TxtExpDate in place.
    ''' </summary>
    Private Sub DGVStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVStock.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGVStock.RowCount < 1 Then Exit Sub
            TxtRate.Text = DGVStock.CurrentRow.Cells(2).Value.ToString
            TxtSysBatchNo.Text = DGVStock.CurrentRow.Cells(7).Value.ToString
            TxtBatchNo.Text = DGVStock.CurrentRow.Cells(4).Value.ToString
            If Not DGVStock.CurrentRow.Cells(5).Value.ToString = "" Then
                TxtExpDate.Text = DGVStock.CurrentRow.Cells(5).Value.ToString
            End If
            ' Marking the key as handled stops the grid from also moving to the next row before
            ' focus jumps to the quantity.
            e.Handled = True
            TxtQty.Focus()
        End If
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbFromGodown.Text = "" Then
            MsgBox("Select Godown", MsgBoxStyle.Critical, Text)
            CmbFromGodown.Focus()
            Exit Sub
        End If
        If CmbToGodown.Text = "" Then
            MsgBox("Select Godown", MsgBoxStyle.Critical, Text)
            CmbToGodown.Focus()
            Exit Sub
        End If
        If DGV1.RowCount < 1 Then
            MsgBox("Select Items!", MsgBoxStyle.Critical, Text)
            TxtITemID.Focus()
            Exit Sub
        End If
        ' A new entry takes its number right before the header is written. An updated entry keeps
        ' the number it was loaded with.
        If UPD = False Then
            TxtEntryNo.Text = DBHandel.NextNo("Select Max(EntryNo) from ItemTransfer")
        End If
        Dim Q As String = "Select * from ItemTransfer where EntryNo=" & TxtEntryNo.Text
        DBHandel.SaveRecord(Q, UPD, 1, Me)

        ' The old detail and stock rows for this entry are deleted first, so saving an existing
        ' entry rewrites it in full instead of adding to it.
        Q = "Delete from ItemTranferDetail where EntryNo=" & TxtEntryNo.Text
        DBHandel.ExecuteCmd(Q)

        Q = "Delete from ItemStock where TrEntryType='STOCK_TRANSFER' and TrEntryNo=" & TxtEntryNo.Text & ""
        DBHandel.ExecuteCmd(Q)

        ' RwNo is set before each call because SaveTable2 finds its line through that field. For a
        ' new line, SaveTable2 also writes the UENo into cell 17, which the stock loop below then
        ' uses as SubTrNo.
        For i As Integer = 0 To DGV1.RowCount - 1
            RwNo = i
            Q = "Select * from ItemTranferDetail"
            DBHandel.SaveRecord(Q, False, 2, Me)
        Next
        For I As Integer = 0 To DGV1.Rows.Count - 1
            ' The line is booked only when no stock row for this entry and SubTrNo is found. Since
            ' the rows were deleted above, each line is normally booked fresh.
            Q = "Select SrNo from ItemStock where TrEntryType='STOCK_TRANSFER' and TrEntryNo=" & TxtEntryNo.Text & " and SubTrNo=" & Val(DGV1.Rows(I).Cells(17).Value.ToString) & ""
            If Not DBHandel.RowStatus(Q) Then
                TxtSysBatchNo.Text = ""
                RwNo = I
                ' The quantity is drawn first from the line's own batch, capped by that batch's
                ' stock in the source godown, and then from the other batches in SrNo order. For
                ' example, a qty of 10 with 4 in its own batch and 3 and 5 in the others books
                ' slices of 4, 3 and 3. Each slice writes an outward row and an inward row.
                Dim NewQty As Double = Val(DGV1.Rows(RwNo).Cells(14).Value.ToString)
                If Not DGV1.Rows(RwNo).Cells(18).Value.ToString = "" Then
                    TxtSysBatchNo.Text = Val(DGV1.Rows(RwNo).Cells(18).Value.ToString)
                    Q = "Select Qty from SysBatchWiseStock where Item_ID=" & DGV1.Rows(RwNo).Cells(1).Value.ToString & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "' and SysBatchNo=" & Val(TxtSysBatchNo.Text) & " Order By SrNo"
                    Dim BatchQty As Double = Val(DBHandel.ViewSingleRecord(Q))
                    If NewQty <= BatchQty Then
                        Qty = NewQty
                    Else
                        Qty = BatchQty
                    End If
                    SysBatchNo = Val(TxtSysBatchNo.Text)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 3, Me)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 4, Me)
                    NewQty = NewQty - Qty
                End If
                Q = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & DGV1.Rows(RwNo).Cells(1).Value.ToString & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "'"
                ' The line's own batch was already drawn above, so it is left out here to avoid
                ' taking from it twice.
                If Val(TxtSysBatchNo.Text) > 0 Then Q = Q & " and SysBatchNo<>" & Val(TxtSysBatchNo.Text) & ""
                Q = Q & " Order By SrNo"
                Dim DT As DataTable = DBHandel.GridSet(Q)
                Dim I1 As Integer = 0
                ' The loop stops as soon as the quantity is covered or the batch list runs out,
                ' whichever comes first.
                While NewQty > 0 And I1 < DT.Rows.Count
                    Dim Bqty As Double = Val(DT.Rows(I1).Item(1).ToString)
                    If NewQty <= Bqty Then
                        Qty = NewQty
                    Else
                        Qty = Bqty
                    End If
                    SysBatchNo = Val(DT.Rows(I1).Item(7).ToString)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 3, Me)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 4, Me)
                    I1 = I1 + 1
                    NewQty = NewQty - Qty
                End While
                ' What no batch holds is booked to the line's own batch, so the line moves in full.
                If NewQty > 0 Then
                    ' An empty cell 18 gives a SysBatchNo of 0 for this leftover slice.
                    Qty = NewQty : SysBatchNo = Val(DGV1.Rows(RwNo).Cells(18).Value.ToString)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 3, Me)
                    DBHandel.SaveRecord("Select * from ItemStock", False, 4, Me)
                End If
            End If
        Next
        ' After logging, the form returns to new-entry mode. AddColumnsInGrid also empties the
        ' grid and reapplies field visibility, and a fresh entry number is shown.
        UpdateLog("UPDATE", "Stock Sransfer", TxtEntryNo.Text)
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Text)
        UPD = False
        DBHandel.ClearForm(Me)
        DBHandel.ClearForm(TableLayoutPanel2)
        AddColumnsInGrid()
        TxtEntryNo.Text = DBHandel.NextNo("Select Max(EntryNo) from ItemTransfer")
        DTPDate.Focus()
    End Sub
    ''' <summary>
    ''' Copies the header controls into an ItemTransfer row, with the EntryNo text assigned to the
    ''' column as it is.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        RW("EntryNo") = TxtEntryNo.Text
        RW("TransferDate") = DTPDate.Value
        RW("FromGodown") = CmbFromGodown.Text
        RW("ToGodown") = CmbToGodown.Text
        RW("Remark") = TxtRemark.Text
    End Sub
    ''' <summary>
    ''' Fills an ItemTranferDetail row from grid line RwNo. A line with no UENo gets one from the
    ''' table's current maximum, and the number is written back into cell 17 so the stock rows and
    ''' later deletes can find the line. An expiry that does not form a valid date leaves ExpDate
    ''' unset, and a blank SysBatchNo leaves that column unset.
    ''' </summary>
    Public Sub SaveTable2(ByVal RW As DataRow)
        Dim UENo As Integer
        If DGV1.Rows(RwNo).Cells(17).Value.ToString = "" Then
            UENo = DBHandel.NextNo("Select Max(UENO) from ItemTranferDetail")
            DGV1.Rows(RwNo).Cells(17).Value = UENo
        Else
            UENo = Val(DGV1.Rows(RwNo).Cells(17).Value.ToString)
        End If
        RW("UENo") = UENo
        RW("EntryNo") = TxtEntryNo.Text
        RW("SrNo") = DGV1.Rows(RwNo).Cells(0).Value
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value
        RW("BatchNo") = DGV1.Rows(RwNo).Cells(12).Value
        If Not DGV1.Rows(RwNo).Cells(13).Value.ToString = "" Then
            Dim DD As String = Strings.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            Dim Dy As Integer = Val(Strings.Left(DD, 2))
            Dim Mn As Integer = Val(Strings.Right(DD, 2))
            Dim Yr As Integer = Val(Strings.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            Dim Dn As Date
            Try
                Dn = New Date(Yr, Mn, Dy)
                RW("ExpDate") = Dn.Date
            Catch ex As Exception

            End Try
        End If
        RW("Qty") = Val(DGV1.Rows(RwNo).Cells(14).Value.ToString)
        RW("Rate") = Val(DGV1.Rows(RwNo).Cells(16).Value.ToString)
        If Not DGV1.Rows(RwNo).Cells(18).Value.ToString = "" Then
            RW("SysBatchNo") = Val(DGV1.Rows(RwNo).Cells(18).Value.ToString)
        End If
    End Sub
    ''' <summary>
    ''' Builds the outward half of a slice: Qty leaves the source godown under the SysBatchNo field.
    ''' Its SubTrNo is the line's UENo, which ties the row to its detail line for the deletes in
    ''' BtnSave and DGV1_KeyDown.
    ''' </summary>
    Public Sub SaveTable3(ByVal RW As DataRow)
        ' Both SaveTable3 and SaveTable4 ask for their own SrNo from the ItemStock maximum, so the
        ' outward and inward rows of one slice get separate numbers.
        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtEntryNo.Text
        RW("TrEntryType") = "STOCK_TRANSFER"
        RW("SubTrNo") = DGV1.Rows(RwNo).Cells(17).Value.ToString
        RW("SysBatchNo") = SysBatchNo
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
        RW("TDate") = DTPDate.Value
        RW("InWard") = 0
        RW("OutWard") = Qty
        RW("Rate") = Val(DGV1.Rows(RwNo).Cells(16).Value.ToString)
        RW("Narration") = "Stock Transfer No:" & TxtEntryNo.Text
        RW("Godown") = CmbFromGodown.Text
        RW("Batch_No") = DGV1.Rows(RwNo).Cells(12).Value.ToString
        ' The expiry text is cut up the same way as in SaveTable2. An unparsable date leaves
        ' ExpiryDate unset.
        If Not DGV1.Rows(RwNo).Cells(13).Value.ToString = "" Then
            Dim DD As String = Strings.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            Dim Dy As Integer = Val(Strings.Left(DD, 2))
            Dim Mn As Integer = Val(Strings.Right(DD, 2))
            Dim Yr As Integer = Val(Strings.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            Dim Dn As Date
            Try
                Dn = New Date(Yr, Mn, Dy)
                RW("ExpiryDate") = Dn.Date
            Catch ex As Exception

            End Try
        End If
    End Sub
    ''' <summary>
    ''' Mirror of SaveTable3: the same Qty and batch arrive in the destination godown as InWard,
    ''' with OutWard set to 0.
    ''' </summary>
    Public Sub SaveTable4(ByVal RW As DataRow)
        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtEntryNo.Text
        RW("TrEntryType") = "STOCK_TRANSFER"
        RW("SubTrNo") = DGV1.Rows(RwNo).Cells(17).Value.ToString
        RW("SysBatchNo") = SysBatchNo
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
        RW("TDate") = DTPDate.Value
        RW("InWard") = Qty
        RW("OutWard") = 0
        RW("Rate") = Val(DGV1.Rows(RwNo).Cells(16).Value.ToString)
        RW("Narration") = "Stock Transfer No:" & TxtEntryNo.Text
        RW("Godown") = CmbToGodown.Text
        RW("Batch_No") = DGV1.Rows(RwNo).Cells(12).Value.ToString
        If Not DGV1.Rows(RwNo).Cells(13).Value.ToString = "" Then
            Dim DD As String = Strings.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            Dim Dy As Integer = Val(Strings.Left(DD, 2))
            Dim Mn As Integer = Val(Strings.Right(DD, 2))
            Dim Yr As Integer = Val(Strings.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            Dim Dn As Date
            Try
                Dn = New Date(Yr, Mn, Dy)
                RW("ExpiryDate") = Dn.Date
            Catch ex As Exception

            End Try
        End If
    End Sub

    ''' <summary>
    ''' F2 loads the current line into the entry fields and puts its index in TxtRwNo, so the next
    ''' BtnAdd overwrites it. Delete removes the line's detail and stock rows from the database at
    ''' once, before the grid line goes, and other lines keep their serial numbers.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        Dim RwNo As Integer = DGV1.CurrentRow.Index
        If e.KeyCode = Keys.F2 Then
            With DGV1
                TxtITemID.Text = .Rows(RwNo).Cells(1).Value.ToString
                TxtItemCode.Text = .Rows(RwNo).Cells(2).Value
                TxtBrandName.Text = .Rows(RwNo).Cells(3).Value
                TxtItemName.Text = .Rows(RwNo).Cells(4).Value
                TxtItemDesc.Text = .Rows(RwNo).Cells(5).Value
                TxtItemType.Text = .Rows(RwNo).Cells(6).Value
                TxtCompany.Text = .Rows(RwNo).Cells(7).Value
                TxtPackingSize.Text = .Rows(RwNo).Cells(8).Value
                TxtColour.Text = .Rows(RwNo).Cells(9).Value
                TxtItemSize.Text = .Rows(RwNo).Cells(10).Value
                TxtModel.Text = .Rows(RwNo).Cells(11).Value
                TxtBatchNo.Text = .Rows(RwNo).Cells(12).Value
                If Not .Rows(RwNo).Cells(13).Value.ToString = "" Then
                    TxtExpDate.Text = Format(.Rows(RwNo).Cells(13).Value, "dd/MM/yyyy")
                End If
                TxtQty.Text = .Rows(RwNo).Cells(14).Value
                TxtUnit.Text = .Rows(RwNo).Cells(15).Value
                TxtRate.Text = .Rows(RwNo).Cells(16).Value
                TxtUNO.Text = .Rows(RwNo).Cells(17).Value
                TxtSysBatchNo.Text = .Rows(RwNo).Cells(18).Value
                TxtRwNo.Text = RwNo
                TxtQty.Focus()
            End With
        End If
        If e.KeyCode = Keys.Delete Then
            Dim I As Integer = MsgBox("Are you sure to Remove this Item?", MsgBoxStyle.YesNo, Text)
            ' 6 is the value MsgBox returns for Yes.
            If I = 6 Then
                ' An unsaved line has no UENo yet, so Val gives 0 for both deletes.
                Dim Q As String = "Delete from ItemTranferDetail where UENO=" & Val(DGV1.CurrentRow.Cells(17).Value.ToString)
                DBHandel.ExecuteCmd(Q)
                Q = "Delete from ItemStock where TrEntryType='STOCK_TRANSFER' and TrEntryNo=" & TxtEntryNo.Text & " and SubTrNo=" & Val(DGV1.CurrentRow.Cells(17).Value.ToString) & ""
                DBHandel.ExecuteCmd(Q)
                DGV1.Rows.RemoveAt(RwNo)
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Text)
                TxtItemCode.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter opens the item search, which needs a source godown because the batch list is filtered
    ''' by it. The item master fields are filled and the item's batches in that godown are listed.
    ''' The entry fields are prefilled from the first batch, and LblCrStock is set to the batch
    ''' total.
    ''' </summary>
    Private Sub TxtITemID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtITemID.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            If CmbFromGodown.Text = "" Then
                MsgBox("Select Godown!", MsgBoxStyle.Critical, Text)
                CmbFromGodown.Focus()
                Exit Sub
            End If
            FrmItemSearch.ShowDialog()
            If Not ReturnValue = "" Then
                Dim Rw As DataRow = DBHandel.ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(ReturnValue))
                If Not IsNothing(Rw) Then
                    TxtITemID.Text = ReturnValue
                    TxtItemCode.Text = Rw("Item_Code").ToString
                    TxtBrandName.Text = Rw("Brand_Name").ToString
                    TxtItemName.Text = Rw("Item_Name").ToString
                    TxtItemDesc.Text = Rw("Item_Description").ToString
                    TxtItemType.Text = Rw("Item_Type").ToString
                    TxtCompany.Text = Rw("Company_Name").ToString
                    TxtPackingSize.Text = Rw("Packing_Size").ToString
                    TxtColour.Text = Rw("Colour").ToString
                    TxtItemSize.Text = Rw("ItemSize").ToString
                    TxtModel.Text = Rw("ModelNo").ToString
                    TxtUnit.Text = Rw("Unit").ToString
                End If
                Rw = Nothing
                Dim Q As String = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & Val(ReturnValue) & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "' Order By SrNo"
                DGVStock.DataSource = DBHandel.GridSet(Q)
                PanelStock.Visible = True
                ' Starting at 0 means an item with no stock in this godown fails BtnAdd's stock
                ' check for any quantity of 1 or more.
                LblCrStock.Text = 0
                If DGVStock.RowCount > 0 Then
                    DGVStock.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(1).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(2).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(1).DefaultCellStyle.ForeColor = Color.Red
                    DGVStock.Columns(2).DefaultCellStyle.ForeColor = Color.Blue

                    TxtRate.Text = DGVStock.Rows(0).Cells(2).Value.ToString
                    TxtBatchNo.Text = DGVStock.Rows(0).Cells(4).Value.ToString
                    If Not DGVStock.Rows(0).Cells(5).Value.ToString = "" Then
                        TxtExpDate.Text = DGVStock.Rows(0).Cells(5).Value.ToString
                    End If
                    TxtSysBatchNo.Text = DGVStock.Rows(0).Cells(7).Value.ToString
                    Dim SQty As Double = 0
                    ' The stock figure is the sum of the Qty column. For example, batches holding
                    ' 4 and 6 show 10.
                    For I As Integer = 0 To DGVStock.RowCount - 1
                        SQty = SQty + Val(DGVStock.Rows(I).Cells(1).Value.ToString)
                    Next
                    LblCrStock.Text = SQty
                End If
                DGVStock.Focus()
            Else
                ' Closing the search without a pick sends focus to the save button.
                BtnSave.Focus()
            End If
            ReturnValue = ""
        End If
    End Sub
End Class
