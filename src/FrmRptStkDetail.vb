''' <summary>
''' Builds a stock movement report in DGV1 for every item with Maintain_Stock='YES' that matches the
''' filter controls. Each item gets an opening-stock row, then its inward entries in the date range
''' in the left column group and its outward entries in the right group, then a Total row and a
''' Closing Stock row. Load fills the combos and builds the report at once when the shared
''' ReturnValue is set, and BtnShow rebuilds it. Key shortcuts export, print or sum the selection.
''' Pressing Enter on an entry sets ReturnValue (and TransactionType for FrmTransaction) and opens
''' FrmTransaction or FrmProduction as a dialog, so ReturnValue is both an item filter here and the
''' entry number handed to those forms.
''' </summary>
Public Class FrmRptStkDetail
    ''' <summary>
    ''' Export and print act on whatever DGV1 currently holds. The print subtitle repeats the godown
    ''' text and both dates as dd-MMM-yyyy, the same as BtnPrint.
    ''' </summary>
    Private Sub FrmRptStkDetail_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control = True And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Stock Details Report", 1)
        If e.Control = True And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Stock Detail Report", "Godown: " & CmbGodown.Text & " - Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
    Private Sub FrmRptStkDetail_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date
        HPLib.DBHandel.AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        HPLib.DBHandel.AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        HPLib.DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        HPLib.DBHandel.ClearForm(Me)
        HPLib.DBHandel.ClearForm(TableLayoutPanel1)

        DGV1.Rows.Clear()
        DGV1.Columns.Clear()

        ' The godown combo gets "-Select-" as its extra AddCombo argument, and ShowRecordInGrid
        ' compares against that exact text to mean no godown filter, so the two must stay
        ' identical.
        HPLib.DBHandel.AddCombo("Select Godown from GodownMast Order By Godown", CmbGodown, "-Select-")
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0
        ' A non-empty ReturnValue on opening builds the report straight away, limited to that
        ' Item_ID, before the font and key-handler loops below run.
        If ReturnValue <> "" Then ShowRecordInGrid()

        '-------------------- Font Setting --------------------
        For Each Ctrl As Control In TableLayoutPanel1.Controls
            ' The first loop covers the children of TableLayoutPanel1 and the second the form's
            ' direct children, because Controls does not include nested controls. Input controls
            ' get SetLeaveOnEnter_KeyDown and SysFnt, while a label keeps its designer font
            ' whenever its Tag is non-empty.
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Or TypeOf Ctrl Is DateTimePicker Then
                AddHandler Ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ctrl.Font = SysFnt
            End If
            If TypeOf Ctrl Is Label Then
                If Ctrl.Tag = "" Then Ctrl.Font = SysFnt
            End If
        Next
        For Each Ctrl As Control In Me.Controls
            If TypeOf Ctrl Is TextBox Or TypeOf Ctrl Is ComboBox Or TypeOf Ctrl Is MaskedTextBox Or TypeOf Ctrl Is DateTimePicker Then
                AddHandler Ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                Ctrl.Font = SysFnt
            End If
            If TypeOf Ctrl Is Label Then
                If Ctrl.Tag = "" Then Ctrl.Font = SysFnt
            End If
        Next
        '-------------------------------------------------------
    End Sub
    ''' <summary>
    ''' Doubles single quotes so text can sit inside a quoted SQL literal, e.g. O'Neil becomes
    ''' O''Neil. The numeric Item_ID and the date parts of the queries do not go through it.
    ''' </summary>
    Private Function SqlText(ByVal Value As String) As String
        Return Replace(Value, "'", "''")
    End Function
    ''' <summary>
    ''' PB1 is shown and BtnShow and Panel1 are disabled for the duration, and they are restored
    ''' only by the last three lines. The grid is rebuilt from scratch on each call.
    ''' </summary>
    Private Sub ShowRecordInGrid()
        PB1.Visible = True
        BtnShow.Enabled = False
        Panel1.Enabled = False
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            ' Columns 4-7 form the inward group, 8 is a narrow separator and 9-12 form the outward
            ' group. DGV1_KeyDown and the formatting block below address cells by these indices,
            ' so inserting a column shifts all of them.
            .Columns.Add("SrNo", "SrNo")
            .Columns.Add("Item_ID", "Item_ID")
            .Columns.Add("Item_Name", "Item_Name")
            .Columns.Add("Unit", "Unit")
            .Columns.Add("In_Entry_Date", "Entry_Date")
            .Columns.Add("In_Entry_Type", "Entry Type")
            .Columns.Add("In_Entry_No", "Entry_No")
            .Columns.Add("InWard", "In (Qty)")
            .Columns.Add("C1", " ") 'Seprate In and Out 
            .Columns.Add("Out_Entry_Date", "Entry_Date")
            .Columns.Add("Out_Entry_Type", "Entry_Type")
            .Columns.Add("Out_Entry_No", "Entry_No")
            .Columns.Add("OutWard", "Out (Qty)")
        End With
        ' Each filled filter adds an AND clause. Text boxes match substrings with LIKE '%...%' and
        ' combos match exactly. Trim only decides whether a filter applies; the untrimmed text
        ' goes into the query.
        Dim Qry As String = "Select * from ItemMast Where Maintain_Stock='YES'"
        If ReturnValue <> "" Then Qry &= " and Item_ID=" & ReturnValue
        If Trim(TxtItemCode.Text) <> "" Then Qry &= " and Item_Code like '%" & SqlText(TxtItemCode.Text) & "%'"
        If Trim(CmbBrandName.Text) <> "" Then Qry &= " and Brand_Name='" & SqlText(CmbBrandName.Text) & "'"
        If Trim(TxtItemName.Text) <> "" Then Qry &= " and Item_Name like '%" & SqlText(TxtItemName.Text) & "%'"
        If Trim(TxtItemDesc.Text) <> "" Then Qry &= " and Item_Description like '%" & SqlText(TxtItemDesc.Text) & "%'"
        If Trim(CmbItemType.Text) <> "" Then Qry &= " and Item_Type='" & SqlText(CmbItemType.Text) & "'"
        If Trim(CmbCompanyName.Text) <> "" Then Qry &= " and Company_Name='" & SqlText(CmbCompanyName.Text) & "'"
        If Trim(TxtPackingSize.Text) <> "" Then Qry &= " and Packing_Size like '%" & SqlText(TxtPackingSize.Text) & "%'"
        If Trim(CmbExempted.Text) <> "" Then Qry &= " and Exempted='" & SqlText(CmbExempted.Text) & "'"
        Qry &= " Order By Item_ID"
        Dim dt As DataTable = HPLib.DBHandel.GridSet(Qry)
        PB1.Value = 0
        PB1.Maximum = dt.Rows.Count
        ' Rcnt is the next free row on the inward side and RcntOut the row the next outward entry
        ' writes into. Starting RcntOut at 1 keeps the first item's opening-stock row free of
        ' outward data.
        Dim Rcnt As Integer = 0, RcntOut As Integer = 1
        Dim InWard As Double, Closing As Double, OutWard As Double
        For Cnt As Integer = 0 To dt.Rows.Count - 1
            InWard = 0
            OutWard = 0
            If CmbGodown.Text <> "-Select-" Then
                ' Any godown other than "-Select-" is passed through, otherwise an empty string.
                ' The result is placed in the In column as the opening figure and seeds InWard, so
                ' Total In includes it and Closing Stock = opening + inward - outward. For
                ' example, opening 10, inward 5 and outward 8 give Total In 15, Out 8 and Closing
                ' 7.
                Closing = GetItemClBal_Batch(dt.Rows(Cnt).Item("Item_ID"), DTPDate1.Value, TxtBatchNo.Text, CmbGodown.Text)
            Else
                Closing = GetItemClBal_Batch(dt.Rows(Cnt).Item("Item_ID"), DTPDate1.Value, TxtBatchNo.Text, "")
            End If
            With DGV1
                .Rows.Add()
                .Rows(Rcnt).Cells(0).Value = Rcnt + 1
                .Rows(Rcnt).Cells(1).Value = dt.Rows(Cnt).Item("ITEM_ID")
                .Rows(Rcnt).Cells(2).Value = dt.Rows(Cnt).Item("Item_Name")
                .Rows(Rcnt).Cells(3).Value = dt.Rows(Cnt).Item("Unit")
                .Rows(Rcnt).Cells(4).Value = DTPDate1.Value
                .Rows(Rcnt).Cells(5).Value = "Opening Stock"
                .Rows(Rcnt).Cells(6).Value = ""
                .Rows(Rcnt).Cells(7).Value = Closing
                InWard += Closing
                Rcnt += 1
            End With
            ' Both date bounds are inclusive and are written as dd-MMM-yyyy between # delimiters.
            ' ITEM_MASTER entries are excluded here and in the outward query; the godown and batch
            ' filters are appended only when given.
            Qry = "Select * from ItemStock where Item_ID=" & dt.Rows(Cnt).Item("Item_ID") & " and InWard>0 and TDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
            If CmbGodown.Text <> "-Select-" Then Qry &= " and Godown='" & SqlText(CmbGodown.Text) & "'"
            If Trim(TxtBatchNo.Text) <> "" Then Qry &= " and Batch_No='" & SqlText(TxtBatchNo.Text) & "'"
            Dim dtItem As DataTable = HPLib.DBHandel.GridSet(Qry)
            For K As Integer = 0 To dtItem.Rows.Count - 1
                With DGV1
                    .Rows.Add()
                    .Rows(Rcnt).Cells(0).Value = Rcnt + 1
                    .Rows(Rcnt).Cells(1).Value = ""
                    .Rows(Rcnt).Cells(2).Value = ""
                    .Rows(Rcnt).Cells(3).Value = ""
                    .Rows(Rcnt).Cells(4).Value = dtItem.Rows(K).Item("TDate")
                    .Rows(Rcnt).Cells(5).Value = dtItem.Rows(K).Item("TrEntryType").ToString
                    .Rows(Rcnt).Cells(6).Value = dtItem.Rows(K).Item("TrEntryNo").ToString
                    ' Val reads the leading number of the text, so an empty InWard value counts as
                    ' 0.
                    .Rows(Rcnt).Cells(7).Value = Val(dtItem.Rows(K).Item("InWard").ToString)
                    InWard += Val(dtItem.Rows(K).Item("InWard").ToString)
                    Rcnt += 1
                End With
            Next

            Qry = "Select * from ItemStock where Item_ID=" & dt.Rows(Cnt).Item("Item_ID") & " and OutWard>0 and TDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
            If CmbGodown.Text <> "-Select-" Then Qry &= " and Godown='" & SqlText(CmbGodown.Text) & "'"
            If Trim(TxtBatchNo.Text) <> "" Then Qry &= " and Batch_No='" & SqlText(TxtBatchNo.Text) & "'"
            Dim dtOut As DataTable = HPLib.DBHandel.GridSet(Qry)
            For K As Integer = 0 To dtOut.Rows.Count - 1
                With DGV1
                    ' Outward entries fill the rows already created for inward entries and append
                    ' a new row only once they run past them. For example, with an opening row at
                    ' 0 and inward rows 1-2 (Rcnt=3), three outward entries fill rows 1 and 2 and
                    ' add row 3, which gets SrNo 4 but no inward data.
                    If RcntOut >= Rcnt Then
                        .Rows.Add()
                        .Rows(RcntOut).Cells(0).Value = RcntOut + 1
                    End If
                    .Rows(RcntOut).Cells(9).Value = dtOut.Rows(K).Item("TDate")
                    .Rows(RcntOut).Cells(10).Value = dtOut.Rows(K).Item("TrEntryType").ToString
                    .Rows(RcntOut).Cells(11).Value = dtOut.Rows(K).Item("TrEntryNo").ToString
                    .Rows(RcntOut).Cells(12).Value = Val(dtOut.Rows(K).Item("OutWard").ToString)
                    OutWard += Val(dtOut.Rows(K).Item("OutWard").ToString)
                    RcntOut += 1
                End With
            Next
            ' Moves Rcnt below whichever side ran longer, so the Total and Closing Stock rows sit
            ' under both groups.
            If RcntOut > Rcnt Then Rcnt = RcntOut
            With DGV1
                .Rows.Add()
                .Rows(Rcnt).Cells(2).Value = "Total"
                .Rows(Rcnt).Cells(7).Value = InWard
                .Rows(Rcnt).Cells(12).Value = OutWard
                ' The fonts are built per row, so every item's Total and Closing Stock rows get
                ' the same style.
                .Rows(Rcnt).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Bold)
                .Rows(Rcnt).DefaultCellStyle.ForeColor = Color.Blue
                .Rows(Rcnt).DefaultCellStyle.BackColor = Color.Beige
                Rcnt += 1
                .Rows.Add()
                .Rows(Rcnt).Cells(2).Value = "Closing Stock"
                .Rows(Rcnt).Cells(12).Value = InWard - OutWard
                .Rows(Rcnt).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Bold)
                .Rows(Rcnt).DefaultCellStyle.ForeColor = Color.Red
                .Rows(Rcnt).DefaultCellStyle.BackColor = Color.LavenderBlush
                Rcnt += 1
                ' Rcnt+1 is the row after the next item's opening-stock row. This matches the
                ' initial RcntOut of 1, so outward entries never land beside an opening row.
                RcntOut = Rcnt + 1
            End With
            PB1.Value += 1
        Next
        ' Formatting runs after all rows exist. Sorting is turned off because a sort would pull
        ' entry rows away from their item's opening, Total and Closing rows.
        With DGV1
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(12).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Format = "dd-MMM-yyyy"
            .Columns(9).DefaultCellStyle.Format = "dd-MMM-yyyy"
            .Columns(8).Width = 5
            For I As Integer = 0 To DGV1.Columns.Count - 1
                DGV1.Columns(I).SortMode = DataGridViewColumnSortMode.NotSortable
            Next
        End With
        PB1.Visible = False
        BtnShow.Enabled = True
        Panel1.Enabled = True
    End Sub
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.Control = True And e.KeyCode = Keys.S Then HPLib.DBHandel.GetSelectedTotal(DGV1)
        ' Inward cells 4-7 read the entry number from column 6 and its type from column 5. Outward
        ' cells 10-12 read columns 11 and 10; the outward date column 9 is not in that set.
        ' Opening, Total and Closing rows have an empty entry number and fall through.
        If e.KeyCode = Keys.Enter AndAlso DGV1.CurrentCell IsNot Nothing Then
            If DGV1.CurrentCell.ColumnIndex = 4 Or DGV1.CurrentCell.ColumnIndex = 5 Or DGV1.CurrentCell.ColumnIndex = 6 Or DGV1.CurrentCell.ColumnIndex = 7 Then
                If Convert.ToString(DGV1.CurrentRow.Cells(6).Value) <> "" Then
                    ' Val then CInt turns text such as "12" into 12, and non-numeric text into 0.
                    Dim EntryNo As Integer = CInt(Val(DGV1.CurrentRow.Cells(6).Value.ToString))
                    Dim EntryType As String = DGV1.CurrentRow.Cells(5).Value.ToString
                    ' An MDI-child FrmTransaction is closed first because Windows Forms will not
                    ' show an MDI child modally. ReturnValue and TransactionType are set before
                    ' ShowDialog so the form can read them while opening.
                    If EntryType = "Credit Purchase" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Credit Purchase"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Cash Purchase" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Cash Purchase"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Purchase Delivery Challan" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Purchase Delivery Challan"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Sale Return" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Sale Return"
                        FrmTransaction.ShowDialog()
                    End If
                    ' PRODUCTION sets only ReturnValue, so TransactionType keeps whatever value it
                    ' last held.
                    If EntryType = "PRODUCTION" Then
                        ReturnValue = EntryNo
                        FrmProduction.ShowDialog()
                    End If
                End If
            End If
            If DGV1.CurrentCell.ColumnIndex = 10 Or DGV1.CurrentCell.ColumnIndex = 11 Or DGV1.CurrentCell.ColumnIndex = 12 Then
                If Convert.ToString(DGV1.CurrentRow.Cells(11).Value) <> "" Then
                    Dim EntryNo As Integer = CInt(Val(DGV1.CurrentRow.Cells(11).Value.ToString))
                    Dim EntryType As String = DGV1.CurrentRow.Cells(10).Value.ToString
                    ' The outward side opens the sale, sale challan and purchase return types,
                    ' plus PRODUCTION, in the same way as the inward side. Any other entry type
                    ' does nothing.
                    If EntryType = "Credit Sale" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Credit Sale"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Cash Sale" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Cash Sale"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Sale Delivery Challan" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Sale Delivery Challan"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "Purchase Return" Then
                        If FrmTransaction.IsMdiChild Then FrmTransaction.Close()
                        ReturnValue = EntryNo
                        TransactionType = "Purchase Return"
                        FrmTransaction.ShowDialog()
                    End If
                    If EntryType = "PRODUCTION" Then
                        ReturnValue = EntryNo
                        FrmProduction.ShowDialog()
                    End If
                End If
            End If
        End If
    End Sub
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ' Re-reads every filter, so changes to the filters take effect only when Show is pressed
        ' again.
        ShowRecordInGrid()
    End Sub
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' Prints what DGV1 currently holds, with the same subtitle as the Ctrl+P shortcut.
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Stock Detail Report", "Godown: " & CmbGodown.Text & " - Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
