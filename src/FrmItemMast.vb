''' <summary>
''' Keeps the item master and, with it, each item's opening stock. Two settings tables, the item one
''' named by SettingTable and StockSetting, decide which fields show and which are required before
''' NewEntry blanks the form for a new item. A save writes the ItemMast row through SaveTable1,
''' then, unless the stock fields are locked, replaces the item's ITEM_MASTER rows in ItemStock with
''' at most one row from SaveTable2. F2 on a grid row loads an item and its opening stock and sets
''' UPD; Delete removes both. SettingTable, ItemEntryType and ListFilter are what
''' FrmItemMastPestisize changes.
''' </summary>
Public Class FrmItemMast
    ''' <summary>
    ''' True while an item loaded by F2 is on screen; NewEntry clears it, and BtnSave takes a new
    ''' ITEM_ID only while it is False.
    ''' </summary>
    Dim UPD As Boolean = False
    ' FrmItemMastPestisize sets these three in its constructor; everything else is shared.
    Protected SettingTable As String = "ItemMastSetting"
    Protected ItemEntryType As String = ""
    ''' <summary>
    ''' Items saved by the plain screen never get EntryType written, so the null test keeps them in
    ''' its list.
    ''' </summary>
    Protected ListFilter As String = "(EntryType is null or EntryType<>'Pesticide')"
    ' Read by SaveTable2 for the opening stock row.
    Dim SysBatchNo As Integer
    ''' <summary>
    ''' Holds the parsed expiry between BtnSave and SaveTable2; Nothing means the ExpiryDate column
    ''' is not written.
    ''' </summary>
    Dim ExpDate As Date

    Private Sub FrmItemMast_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmItemMast_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmItemMast_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        AddCombo("Select Unit from UnitMast Order By Unit", CmbUnit, "")
        AddCombo("Select Godown from GodownMast Order By Godown", CmbGodown, "")
        ' Item fields, then the opening stock fields; a field is required (non-empty Tag, as
        ' CheckError reads it) when AllowNull is N and it is shown. FieldName is the column, matched
        ' to the controls as in FrmAcMaster (Item_Name: TxtItemName, LblItemName).
        SetFields("Select * from " & SettingTable & " Order By IndexNo")
        ' Stock fields come second, so if a field name appeared in both tables the StockSetting
        ' row would decide its control.
        SetFields("Select * from StockSetting Order By IndexNo")

        SetFocusColor(Me)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag = "" Then ctl.Font = SysFnt
            End If
        Next
        ' Only these rate, percent and quantity boxes get the numeric key filter.
        For Each Txt As TextBox In {TxtMRP, TxtCashSaleRate, TxtCreditSaleRate, TxtWholeSaleRate, TxtDiscinPer, TxtVatinPer, TxtExpinPer, TxtIGSTPer, TxtReorderLevelStock, TxtInWard, TxtRate}
            AddHandler Txt.KeyPress, AddressOf OnlyNumeric
        Next
        NewEntry()
    End Sub

    ''' <summary>
    ''' Same control matching as in FrmAcMaster_Load, for any settings query with FieldName,
    ''' IsVisible, AllowNull and AlliesName columns.
    ''' </summary>
    Private Sub SetFields(Qry As String)
        Dim DT As DataTable = GridSet(Qry)
        For i As Integer = 0 To DT.Rows.Count - 1
            Dim Key As String = DT.Rows(i)("FieldName").ToString.Replace("_", "").Replace(" ", "")
            Dim Ctl As Control = Me.Controls("Txt" & Key)
            If Ctl Is Nothing Then Ctl = Me.Controls("Cmb" & Key)
            If Ctl Is Nothing Then Continue For
            Dim Vis As Boolean = DT.Rows(i)("IsVisible").ToString <> "N"
            Ctl.Visible = Vis
            ' A hidden field is never required, even with AllowNull N.
            Ctl.Tag = IIf(Vis And DT.Rows(i)("AllowNull").ToString = "N", DT.Rows(i)("AlliesName").ToString, "")
            If Not IsNothing(Me.Controls("Lbl" & Key)) Then
                Me.Controls("Lbl" & Key).Text = DT.Rows(i)("AlliesName").ToString
                Me.Controls("Lbl" & Key).Visible = Vis
            End If
        Next
    End Sub

    ''' <summary>
    ''' Blank entry for the next new item, with the grid refreshed.
    ''' </summary>
    Private Sub NewEntry()
        ClearForm(Me)
        UPD = False
        ' A preview only; BtnSave takes the number again for a new item.
        TxtItemID.Text = NextNo("Select Max(ITEM_ID) from ItemMast")
        CmbMaintainStock.Text = "YES"
        CmbExempted.Text = "NO"
        ' The first godown listed is the default place for opening stock; with no godowns nothing
        ' is picked.
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0
        ' A new item has no opening rows yet, so its stock fields are open.
        SetStockEnabled(True)
        ' ListFilter is joined into the SQL as text; the plain screen lists every item not marked
        ' Pesticide.
        DGV1.DataSource = GridSet("Select ITEM_ID,Item_Code,Item_Name,Brand_Name,Item_Type,Company_Name,Unit,MRP from ItemMast where " & ListFilter & " Order By ITEM_ID")
        TxtItemName.Focus()
    End Sub

    ' An item brought forward by the year end has one opening row per batch; those are kept as
    ' they are, so the opening stock fields are locked for it.
    Private Sub SetStockEnabled(Value As Boolean)
        ' BtnSave reads TxtInWard.Enabled to decide whether the opening stock is rewritten.
        CmbGodown.Enabled = Value : TxtInWard.Enabled = Value : TxtRate.Enabled = Value
        TxtBatchNo.Enabled = Value : TxtExpiryDate.Enabled = Value
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        ErrorProvider1.Clear()
        If CheckError(ErrorProvider1, Me) = True Then Exit Sub
        ' The expiry is typed as eight digits, day, month and four-digit year, with no separators.
        Dim HasExp As Boolean = Date.TryParseExact(TxtExpiryDate.Text, "ddMMyyyy", Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, ExpDate)
        ' An empty expiry is allowed; only text that fails to parse stops the save, before
        ' anything is written.
        If HasExp = False And TxtExpiryDate.Text <> "" Then
            MsgBox("Invalid Expiry Date!", MsgBoxStyle.Critical, Me.Text)
            TxtExpiryDate.Focus()
            Exit Sub
        End If
        ' Taken again so a number used by another save since NewEntry is not reused; ItemID then
        ' keys both tables.
        If UPD = False Then TxtItemID.Text = NextNo("Select Max(ITEM_ID) from ItemMast")
        Dim ItemID As Integer = Val(TxtItemID.Text)
        SaveRecordParam("Select * from ItemMast where ITEM_ID=?", UPD, 1, Me, ItemID)

        ' The opening stock row is written again; an edited item keeps its batch number so the
        ' sales already taken from that batch still point at it.
        If TxtInWard.Enabled = True Then
            Dim Qry As String = "Select * from ItemStock where TrEntryType='ITEM_MASTER' and TrEntryNo=?"
            Dim Old As DataTable = GridSetParam(Qry, ItemID)
            ' An edited item reuses its old SysBatchNo; a new item, or one with no opening row,
            ' gets 0 here and a fresh number below.
            SysBatchNo = If(Old.Rows.Count > 0, Old.Rows(0)("SysBatchNo"), 0)
            ' All of the item's opening rows go, so the row written next is the only one; with
            ' InWard 0 or empty the item is left with no opening stock.
            ExecuteCmdParam("Delete from ItemStock where TrEntryType='ITEM_MASTER' and TrEntryNo=?", ItemID)
            If Val(TxtInWard.Text) > 0 Then
                ' The number is drawn from the series and written back to it, so the next new
                ' opening row gets a different SysBatchNo.
                If SysBatchNo = 0 Then
                    SysBatchNo = FunModule.GetNextSeriesNo("SysBatchNo")
                    FunModule.UpdateSeriesNo("SysBatchNo", SysBatchNo)
                End If
                ' With no expiry, ExpDate equals Nothing, which SaveTable2 reads as leaving
                ' ExpiryDate unset.
                If HasExp = False Then ExpDate = Nothing
                ' False asks for a new row, since the matching rows were deleted just above;
                ' SaveTable2 fills it.
                SaveRecordParam(Qry, False, 2, Me, ItemID)
            End If
        End If
        UpdateLog("UPDATE", "Item Master", ItemID)
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        NewEntry()
    End Sub

    ''' <summary>
    ''' Numeric boxes go through Val, so empty or non-numeric text is stored as 0.
    ''' </summary>
    Public Sub SaveTable1(RW As DataRow)
        RW("ITEM_ID") = Val(TxtItemID.Text)
        RW("Item_Code") = TxtItemCode.Text
        RW("Brand_Name") = CmbBrandName.Text
        RW("Item_Name") = TxtItemName.Text
        RW("Item_Description") = TxtItemDescription.Text
        RW("Item_Type") = CmbItemType.Text
        RW("Company_Name") = CmbCompanyName.Text
        RW("Packing_Size") = TxtPackingSize.Text
        RW("Colour") = TxtColour.Text
        RW("ItemSize") = TxtItemSize.Text
        RW("ModelNo") = TxtModelNo.Text
        RW("Unit") = CmbUnit.Text
        RW("MRP") = Val(TxtMRP.Text)
        RW("Cash_Sale_Rate") = Val(TxtCashSaleRate.Text)
        RW("Credit_Sale_Rate") = Val(TxtCreditSaleRate.Text)
        RW("WholeSale_Rate") = Val(TxtWholeSaleRate.Text)
        RW("Disc_in_Per") = Val(TxtDiscinPer.Text)
        RW("Vat_in_Per") = Val(TxtVatinPer.Text)
        RW("Exp_in_Per") = Val(TxtExpinPer.Text)
        RW("IGSTPer") = Val(TxtIGSTPer.Text)
        RW("Maintain_Stock") = CmbMaintainStock.Text
        RW("Exempted") = CmbExempted.Text
        RW("Reorder_Level_Stock") = Val(TxtReorderLevelStock.Text)
        RW("MRK_BY") = TxtMRKBY.Text
        ' Only the pesticide screen sets ItemEntryType; otherwise EntryType is left as the row
        ' already holds it.
        If ItemEntryType <> "" Then RW("EntryType") = ItemEntryType
    End Sub

    ' The opening stock, in the shape the year end writes it, dated at the start of the
    ' financial year so the reports count it as stock before their from-date.
    Public Sub SaveTable2(RW As DataRow)
        ' Each opening row takes the next SrNo of the whole ItemStock table, not of this item.
        RW("SrNo") = NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = Val(TxtItemID.Text)
        RW("TrEntryType") = "ITEM_MASTER"
        ' Always 1, since the form writes a single opening row per item.
        RW("SubTrNo") = 1
        RW("SysBatchNo") = SysBatchNo
        RW("ITEM_ID") = Val(TxtItemID.Text)
        ' The first four characters of CurrentYear are read as the year; month 4, day 1 are fixed.
        RW("TDate") = New Date(CInt(Strings.Left(CurrentYear, 4)), 4, 1)
        RW("InWard") = Val(TxtInWard.Text)
        RW("OutWard") = 0
        RW("Rate") = Val(TxtRate.Text)
        RW("Narration") = "Opening Stock"
        RW("Godown") = CmbGodown.Text
        RW("Batch_No") = TxtBatchNo.Text
        ' ExpiryDate is set only when an expiry was given; otherwise the column keeps what a new
        ' row starts with.
        If ExpDate <> Nothing Then RW("ExpiryDate") = ExpDate
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' Cell 0 is ITEM_ID, the first column of the grid query.
        Dim ItemID As Integer = Val(DGV1.CurrentRow.Cells(0).Value.ToString)
        If e.KeyCode = Keys.F2 Then
            Dim DT As DataTable = GridSetParam("Select * from ItemMast where ITEM_ID=?", ItemID)
            If DT.Rows.Count > 0 Then
                Dim Dr As DataRow = DT.Rows(0)
                UPD = True
                TxtItemID.Text = Dr("ITEM_ID").ToString
                TxtItemCode.Text = Dr("Item_Code").ToString
                CmbBrandName.Text = Dr("Brand_Name").ToString
                TxtItemName.Text = Dr("Item_Name").ToString
                TxtItemDescription.Text = Dr("Item_Description").ToString
                CmbItemType.Text = Dr("Item_Type").ToString
                CmbCompanyName.Text = Dr("Company_Name").ToString
                TxtPackingSize.Text = Dr("Packing_Size").ToString
                TxtColour.Text = Dr("Colour").ToString
                TxtItemSize.Text = Dr("ItemSize").ToString
                TxtModelNo.Text = Dr("ModelNo").ToString
                CmbUnit.Text = Dr("Unit").ToString
                TxtMRP.Text = Dr("MRP").ToString
                TxtCashSaleRate.Text = Dr("Cash_Sale_Rate").ToString
                TxtCreditSaleRate.Text = Dr("Credit_Sale_Rate").ToString
                TxtWholeSaleRate.Text = Dr("WholeSale_Rate").ToString
                TxtDiscinPer.Text = Dr("Disc_in_Per").ToString
                TxtVatinPer.Text = Dr("Vat_in_Per").ToString
                TxtExpinPer.Text = Dr("Exp_in_Per").ToString
                TxtIGSTPer.Text = Dr("IGSTPer").ToString
                CmbMaintainStock.Text = Dr("Maintain_Stock").ToString
                CmbExempted.Text = Dr("Exempted").ToString
                TxtReorderLevelStock.Text = Dr("Reorder_Level_Stock").ToString
                TxtMRKBY.Text = Dr("MRK_BY").ToString
                ' The opening rows are read by the same key BtnSave deletes and writes by.
                DT = GridSetParam("Select * from ItemStock where TrEntryType='ITEM_MASTER' and TrEntryNo=?", ItemID)
                ' Cleared first so an item with no opening row does not show the previous item's
                ' stock figures.
                TxtInWard.Text = "" : TxtRate.Text = "" : TxtBatchNo.Text = "" : TxtExpiryDate.Text = ""
                If DT.Rows.Count > 0 Then
                    CmbGodown.Text = DT.Rows(0)("Godown").ToString
                    TxtInWard.Text = DT.Rows(0)("InWard").ToString
                    TxtRate.Text = DT.Rows(0)("Rate").ToString
                    TxtBatchNo.Text = DT.Rows(0)("Batch_No").ToString
                    ' Shown back in the ddMMyyyy form BtnSave parses.
                    If Not IsDBNull(DT.Rows(0)("ExpiryDate")) Then TxtExpiryDate.Text = Format(DT.Rows(0)("ExpiryDate"), "ddMMyyyy")
                End If
                ' With 0 or 1 row the fields stay open and only row 0 is shown; with 2 or more
                ' they lock and BtnSave leaves those rows untouched.
                SetStockEnabled(DT.Rows.Count < 2)
                TxtItemName.Focus()
            End If
        End If
        If e.KeyCode = Keys.Delete Then
            If MsgBox("Are you sure to Delete this Record!", MsgBoxStyle.YesNo, Me.Text) = vbYes Then
                ' Only the ITEM_MASTER opening rows are removed with the item; other ItemStock
                ' rows for it are not touched here.
                ExecuteCmdParam("Delete from ItemStock where TrEntryType='ITEM_MASTER' and TrEntryNo=?", ItemID)
                ExecuteCmdParam("Delete from ItemMast where ITEM_ID=?", ItemID)
                UpdateLog("DELETE", "Item Master", ItemID)
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                NewEntry()
            End If
        End If
    End Sub
End Class
