' Records a production run: a finished item made on a machine by an operator, the raw materials it
' draws from one godown's stock, and its consumable costs, stored in ProdMast, ProdDetail,
' ProdMaterial and ItemStock. Generating expands the item's BOM and BOM_Material rows by the
' produce quantity into two grids, allocating each raw material across stock batches in SysBatchNo
' order to price it. Saving re-runs that allocation, stops on any shortfall, then rewrites the
' header, detail, material and stock rows for the production number. The shared ReturnValue
' carries a record to open at load and each search dialog's pick, while RwNo and the batch fields
' hand the current row to the SaveTable methods.
Imports HPLib

Public Class FrmProduction
    ''' <summary>
    ''' True once an existing production has been loaded; at save it keeps the shown ProdID instead
    ''' of fetching a new one, and it is passed to SaveRecord for the ProdMast header.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' Index of the grid row being written; SaveTable2, SaveTable3 and SaveTable5 read their cells
    ''' from the row at RwNo, so it is set before each SaveRecord call in the save loops.
    ''' </summary>
    Dim RwNo As Integer = 0
    ''' <summary>
    ''' BtNo, SysBatchNo and Qty hold the stock batch currently being drawn in the save loop, and
    ''' SaveTable3 copies them into the outward ItemStock row.
    ''' </summary>
    Dim BtNo As String = ""
    Dim SysBatchNo As Integer = 0
    ''' <summary>
    ''' Set from the batch's expiry date only when that column is not DBNull.
    ''' </summary>
    Dim ExpDt As Date
    Dim Qty As Double = 0
    Private Sub FrmProduction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmProduction_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub
    Private Sub FrmProduction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Duration and the two quantity boxes get the shared numeric-only key filter, since their
        ' text is later read with Val.
        AddHandler TxtDuration.KeyPress, AddressOf GlobalData.OnlyNumeric
        AddHandler TxtProduceQty.KeyPress, AddressOf GlobalData.OnlyNumeric
        AddHandler TxtRejectedQty.KeyPress, AddressOf GlobalData.OnlyNumeric
        TxtProdID.Text = DBHandel.NextNo("Select MAx(ProdID) from ProdMast")
        SetFocusColor(Me)
        ' Only direct children of the form are visited; input controls get Enter-to-next handling
        ' and the system font, while labels keep their own font when their Tag is non-empty.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then ctrl.Font = SysFnt
            End If
        Next
        ' Both times start at midnight of today, so the duration shows 0 until one of them is
        ' changed.
        DTPDate.Value = Now.Date
        DtpSTTime.Value = Now.Date
        DTPEnTime.Value = Now.Date

        AddCombo("Select Godown from GodownMast Order By Godown", CmbFromGodown, "")
        If CmbFromGodown.Items.Count > 0 Then CmbFromGodown.SelectedIndex = 0
        ' A non-empty ReturnValue at load is a ProdID to open for editing; it is cleared at the
        ' end so the search pickers later start from an empty value.
        If ReturnValue <> "" Then
            Dim sql As String = "Select * from ProdMast where ProdID=" & ReturnValue
            Dim RW As DataRow = ViewRecord(sql)
            If Not IsNothing(RW) Then
                UPD = True
                TxtProdID.Text = RW("ProdID").ToString
                DTPDate.Value = RW("ProdDate")
                TxtItemID1.Text = RW("Item_ID").ToString
                TxtItemName1.Text = ViewSingleRecord("Select Item_Name from ItemMast where ITEM_ID=" & TxtItemID1.Text)
                TxtMCode.Text = RW("AssetCode").ToString
                TxtMachine.Text = ViewSingleRecord("Select AssetName from AssetMast where AssetCode=" & TxtMCode.Text)
                TxtOpCode.Text = RW("Ac_ID").ToString
                TxtOPName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtOpCode.Text)
                ' Setting the times and the produce quantity fires their change handlers, which
                ' recompute duration and final quantity; the stored TotalDuration and FinalQty are
                ' assigned afterwards, so the saved values are what the form shows.
                DtpSTTime.Value = RW("StartTime")
                DTPEnTime.Value = RW("EndTime")
                TxtDuration.Text = RW("TotalDuration").ToString
                TxtProduceQty.Text = RW("ProduceQty").ToString
                TxtRejectedQty.Text = RW("RejectedQty").ToString
                TxtFinalQty.Text = RW("FinalQty").ToString
                CmbFromGodown.Text = RW("Godown").ToString

                TxtRawMaterialAmt.Text = RW("RawMaterielAmt").ToString
                TxtConsumAmt.Text = RW("CosumableAmt").ToString
                TxtProdAmt.Text = RW("ProdAmount").ToString
            End If

            ' AddColumnsInGrid must run before rows are added, because it builds (and clears) the
            ' columns of both grids.
            Dim DTii As DataTable = GridSet("Select * from ProdDetail where ProdID=" & ReturnValue)
            AddColumnsInGrid()
            For i As Integer = 0 To DTii.Rows.Count - 1
                With DGV1
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = DTii.Rows(i)("SrNo").ToString
                    .Rows(.Rows.Count - 1).Cells(1).Value = DTii.Rows(i)("RowItem_ID").ToString
                    Dim RWi As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & DTii.Rows(i)("RowItem_ID").ToString)
                    If Not IsNothing(RWi) Then
                        .Rows(.Rows.Count - 1).Cells(2).Value = RWi("Item_Name").ToString
                        .Rows(.Rows.Count - 1).Cells(3).Value = RWi("Unit").ToString
                    End If
                    .Rows(.Rows.Count - 1).Cells(4).Value = DTii.Rows(i)("ReqQty").ToString
                    .Rows(.Rows.Count - 1).Cells(5).Value = DTii.Rows(i)("AvailQty").ToString
                    .Rows(.Rows.Count - 1).Cells(6).Value = DTii.Rows(i)("AvgRate").ToString
                    .Rows(.Rows.Count - 1).Cells(7).Value = DTii.Rows(i)("Amount").ToString
                    ' The stored UENO goes into the hidden column, so saving an edited record
                    ' reuses it rather than taking a new number.
                    .Rows(.Rows.Count - 1).Cells(8).Value = DTii.Rows(i)("UENO").ToString
                End With
            Next
            DTii = GridSet("Select * from ProdMaterial where ProdID=" & ReturnValue)
            For i As Integer = 0 To DTii.Rows.Count - 1
                With DGVC
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = DTii.Rows(i)("SrNo").ToString
                    .Rows(.Rows.Count - 1).Cells(1).Value = DTii.Rows(i)("Material").ToString
                    .Rows(.Rows.Count - 1).Cells(2).Value = DTii.Rows(i)("Qty").ToString
                    .Rows(.Rows.Count - 1).Cells(3).Value = DTii.Rows(i)("Rate").ToString
                    .Rows(.Rows.Count - 1).Cells(4).Value = DTii.Rows(i)("Amount").ToString
                End With
            Next
            ReturnValue = ""
        End If
    End Sub

    ''' <summary>
    ''' Duration is whole minutes from start to end, e.g. 09:00 to 10:30 gives 90; an end before the
    ''' start gives a negative value.
    ''' </summary>
    Private Sub DtpSTTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DtpSTTime.ValueChanged
        Dim D As Integer
        D = DateDiff(DateInterval.Minute, DtpSTTime.Value, DTPEnTime.Value)
        TxtDuration.Text = D
    End Sub
    Private Sub DTPEnTime_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DTPEnTime.ValueChanged
        Dim D As Integer
        D = DateDiff(DateInterval.Minute, DtpSTTime.Value, DTPEnTime.Value)
        TxtDuration.Text = D
    End Sub
    Private Sub TxtProduceQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtProduceQty.TextChanged
        ' Final quantity is produced minus rejected, with a blank box read as 0; e.g. 100 and 5
        ' give 95.
        TxtFinalQty.Text = Val(TxtProduceQty.Text) - Val(TxtRejectedQty.Text)
    End Sub
    Private Sub TxtRejectedQty_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtRejectedQty.TextChanged
        TxtFinalQty.Text = Val(TxtProduceQty.Text) - Val(TxtRejectedQty.Text)
    End Sub
    Private Sub LnkGenrate_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkGenrate.LinkClicked
        CalculateRowMaterial()
    End Sub
    ''' <summary>
    ''' Rebuilds both grids from the bill of materials for the selected item, discarding any edits
    ''' already made in them.
    ''' </summary>
    Private Sub CalculateRowMaterial()
        If TxtItemID1.Text = "" Then
            MsgBox("Select Manufacturing Item", MsgBoxStyle.Critical, Me.Text)
            BtnItemCode1.Focus()
            Exit Sub
        End If
        If CmbFromGodown.Text = "" Then
            MsgBox("Select Godown for Raw Material!", MsgBoxStyle.Critical, Me.Text)
            CmbFromGodown.Focus()
            Exit Sub
        End If
        AddColumnsInGrid()
        Dim sql As String = "Select * from BOM where ForItemID=" & TxtItemID1.Text
        Dim DT As DataTable = GridSet(sql)
        Dim TotalRawMaterialAmt As Double
        With DGV1
            TotalRawMaterialAmt = 0
            For i As Integer = 0 To DT.Rows.Count - 1
                .Rows.Add()
                ' Read after the row is added, so serial numbers run 1, 2, 3 and so on.
                .Rows(.Rows.Count - 1).Cells(0).Value = .Rows.Count
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i)("ItemID").ToString
                Dim RW As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & DT.Rows(i)("ItemID").ToString)
                If Not IsNothing(RW) Then
                    .Rows(.Rows.Count - 1).Cells(2).Value = RW("Item_Name").ToString
                    .Rows(.Rows.Count - 1).Cells(3).Value = RW("Unit").ToString
                End If
                ' Required quantity is the BOM quantity per unit times the produce quantity, e.g.
                ' 2 per unit for 10 units gives 20.
                Dim ReqQty As Double = Val(DT.Rows(i)("Qty").ToString())
                ReqQty = ReqQty * Val(TxtProduceQty.Text)
                Dim BalReqQty As Double = ReqQty
                .Rows(.Rows.Count - 1).Cells(4).Value = ReqQty

                ' Batches of this material in the chosen godown, oldest SysBatchNo first; column 1
                ' is the batch quantity.
                sql = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & DT.Rows(i)("ItemID").ToString & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "'"
                sql &= " Order By SysBatchNo"

                Dim DTR As DataTable = GridSet(sql)
                Dim SrNo As Integer = 0
                Dim RawAmt As Double = 0
                ' Draws from each batch the smaller of what is still needed and what the batch
                ' holds, pricing at that batch's rate. E.g. needing 20 from batches of 8 at 5 and
                ' 15 at 6: takes 8 (40), then 12 (72), so RawAmt is 112 and nothing remains. Once
                ' the need reaches 0, later batches add nothing.
                For SrNo = 0 To DTR.Rows.Count - 1
                    Dim AvailQty As Double = Val(DTR.Rows(SrNo)(1).ToString())
                    Dim CurQty As Double
                    If BalReqQty <= AvailQty Then
                        CurQty = BalReqQty
                    Else
                        CurQty = AvailQty
                    End If
                    RawAmt = RawAmt + (CurQty * Val(DTR.Rows(SrNo)("Rate").ToString))
                    BalReqQty = BalReqQty - CurQty
                Next SrNo
                ' Column 5 is the quantity actually found, column 6 the weighted average rate (112
                ' / 20 = 5.6 in the example), column 7 the cost, and column 8 stays blank until
                ' saving assigns a UENO.
                .Rows(.Rows.Count - 1).Cells(5).Value = ReqQty - BalReqQty
                .Rows(.Rows.Count - 1).Cells(6).Value = RawAmt / (ReqQty - BalReqQty)
                .Rows(.Rows.Count - 1).Cells(7).Value = RawAmt
                .Rows(.Rows.Count - 1).Cells(8).Value = ""

                TotalRawMaterialAmt = TotalRawMaterialAmt + RawAmt
                ' The condition is true exactly when part of the requirement is left unmet; only
                ' the found quantity turns red, and the totals still include the shortfall rows.
                If (ReqQty - BalReqQty < ReqQty) Then
                    .Rows(.Rows.Count - 1).Cells(5).Style.ForeColor = Color.Red
                End If
            Next
            TxtRawMaterialAmt.Text = Format(TotalRawMaterialAmt, "0.00")
            ' Uses whatever consumable amount is in the box at this point; it is recomputed after
            ' the consumable grid is filled below.
            TxtProdAmt.Text = Val(TxtRawMaterialAmt.Text) + Val(TxtConsumAmt.Text)
        End With
        sql = "Select * from BOM_Material where ForItemID=" & TxtItemID1.Text
        DT = GridSet(sql)
        Dim TotalConsumAmt As Double = 0
        With DGVC
            For i As Integer = 0 To DT.Rows.Count - 1
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = (i + 1)
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i)("Material").ToString
                ' Quantity and Amount are scaled by the produce quantity; Rate is copied from the
                ' BOM row.
                .Rows(.Rows.Count - 1).Cells(2).Value = Val(DT.Rows(i)("Qty").ToString) * Val(TxtProduceQty.Text)
                .Rows(.Rows.Count - 1).Cells(3).Value = Val(DT.Rows(i)("Rate").ToString)
                .Rows(.Rows.Count - 1).Cells(4).Value = Val(DT.Rows(i)("Amount").ToString) * Val(TxtProduceQty.Text)
                TotalConsumAmt = TotalConsumAmt + Val(.Rows(.Rows.Count - 1).Cells(4).Value.ToString)
            Next
            ' The production amount is raw material cost plus consumable cost.
            TxtConsumAmt.Text = Format(TotalConsumAmt, "0.00")
            TxtProdAmt.Text = Val(TxtRawMaterialAmt.Text) + Val(TxtConsumAmt.Text)
        End With
    End Sub
    ''' <summary>
    ''' Re-runs the same batch allocation for every DGV1 row using the required quantity currently
    ''' in column 4, which the user may have edited, without reading the BOM again; it refreshes
    ''' columns 5 to 7 and the totals but does not change cell colours.
    ''' </summary>
    Private Sub CalculateOnlyAvaQty()
        Dim TotalRM As Double = 0
        For i As Integer = 0 To DGV1.Rows.Count - 1
            Dim ReqQty As Double = 0
            Dim BalReqQty As Double = 0
            With DGV1
                ReqQty = Val(.Rows(i).Cells(4).Value.ToString)
                BalReqQty = Val(.Rows(i).Cells(4).Value.ToString)
                Dim SQL As String = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & .Rows(i).Cells(1).Value.ToString & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "'"
                SQL &= " Order By SysBatchNo"

                Dim DTR As DataTable = GridSet(SQL)
                Dim SrNo As Integer = 0
                Dim RawAmt As Double = 0
                For SrNo = 0 To DTR.Rows.Count - 1
                    Dim AvailQty As Double = Val(DTR.Rows(SrNo)(1).ToString())
                    Dim CurQty As Double
                    If BalReqQty <= AvailQty Then
                        CurQty = BalReqQty
                    Else
                        CurQty = AvailQty
                    End If
                    RawAmt = RawAmt + (CurQty * Val(DTR.Rows(SrNo)("Rate").ToString))
                    BalReqQty = BalReqQty - CurQty
                Next SrNo

                .Rows(i).Cells(5).Value = ReqQty - BalReqQty
                .Rows(i).Cells(6).Value = RawAmt / (ReqQty - BalReqQty)
                .Rows(i).Cells(7).Value = RawAmt
                TotalRM = TotalRM + RawAmt

            End With
        Next
        TxtRawMaterialAmt.Text = Format(TotalRM, "0.00")
        TxtProdAmt.Text = Val(TxtRawMaterialAmt.Text) + Val(TxtConsumAmt.Text)
    End Sub
    ''' <summary>
    ''' Clears and rebuilds both grids; every other method addresses cells by these column
    ''' positions, so the order here must not change.
    ''' </summary>
    Private Sub AddColumnsInGrid()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "SrNo")
            .Columns.Add("ItemID", "ItemID")
            .Columns.Add("ItemName", "Item Name")
            .Columns.Add("Unit", "Unit")
            .Columns.Add("ReqQty", "Req. Qty")
            .Columns.Add("AvaiQty", "AvailabelQty")
            .Columns.Add("AvgRate", "Avg.Rate")
            .Columns.Add("Amount", "Amount")
            .Columns.Add("SubTrNo", "SubTrNo")
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            ' Column 8 holds the ProdDetail UENO, which SaveTable3 also writes into stock rows as
            ' SubTrNo.
            .Columns(8).Visible = False

            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            .Columns(2).ReadOnly = True
            .Columns(3).ReadOnly = True
            ' Required quantity is the only editable raw-material column; editing it triggers a
            ' fresh allocation through DGV1_CellEndEdit.
            .Columns(4).ReadOnly = False
            .Columns(5).ReadOnly = True
            .Columns(6).ReadOnly = True
            .Columns(6).ReadOnly = True
        End With

        With DGVC
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "Sr No")
            .Columns.Add("Material", "Material")
            .Columns.Add("Qty", "Qty")
            .Columns.Add("Rate", "Rate")
            .Columns.Add("Amount", "Amount")

            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            ' Quantity, rate and amount of consumables are editable; CalcuateConsumeAmt
            ' recalculates the totals after each edit.
            .Columns(2).ReadOnly = False
            .Columns(3).ReadOnly = False
            .Columns(4).ReadOnly = False
        End With
    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ErrorProvider1.Clear()
        ' Exits when CheckError reports true.
        If CheckError(ErrorProvider1, Me) = True Then Exit Sub

        If DGV1.Rows.Count < 1 Then
            MsgBox("Genrate Raw Material Items", MsgBoxStyle.Critical, Me.Text)
            LnkGenrate.Focus()
            Exit Sub
        End If
        ' Availability is recomputed against current stock right before saving, so the check below
        ' compares each row's required quantity with what the batches can supply now.
        CalculateOnlyAvaQty()
        For i As Integer = 0 To DGV1.Rows.Count - 1
            If Val(DGV1.Rows(i).Cells(4).Value.ToString) > Val(DGV1.Rows(i).Cells(5).Value.ToString) Then
                MsgBox("Raw Matrail Stock Not Available!", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
        Next

        ' New records take their number at save time from the current table, not the one shown
        ' when the form opened.
        If UPD = False Then TxtProdID.Text = DBHandel.NextNo("Select MAx(ProdID) from ProdMast")

        SaveRecord("Select * from ProdMast where ProdID=" & TxtProdID.Text, UPD, 1, Me)

        ' Detail, material and stock rows for this ProdID are deleted and written again, so saving
        ' an edited record replaces rather than duplicates them.
        ExecuteCmd("Delete from ProdDetail where ProdID=" & TxtProdID.Text)
        ' ProdDetail rows are written before the stock rows because SaveTable2 puts a new UENO
        ' into column 8, which SaveTable3 then reads as SubTrNo.
        For i As Integer = 0 To DGV1.Rows.Count - 1
            With DGV1
                RwNo = i
                SaveRecord("Select * from ProdDetail", False, 2, Me)
            End With
        Next

        ExecuteCmd("Delete from ProdMaterial where ProdID=" & TxtProdID.Text)
        For i As Integer = 0 To DGVC.Rows.Count - 1
            With DGVC
                RwNo = i
                SaveRecord("Select * from ProdMaterial", False, 5, Me)
            End With
        Next

        ' Only the stock rows belonging to this production are removed, identified by entry type
        ' and entry number.
        Dim Sql As String = "Delete from ItemStock Where TrEntryType='PRODUCTION' and TrEntryNo=" & TxtProdID.Text
        ExecuteCmd(Sql)
        Dim RM_Qty As Double
        For i As Integer = 0 To DGV1.Rows.Count - 1
            With DGV1
                RwNo = i
                ' The quantity drawn is the available quantity from column 5; the check above
                ' ensured it matches the required quantity.
                RM_Qty = Val(.Rows(RwNo).Cells(5).Value.ToString)
                Dim SQLR As String = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & .Rows(RwNo).Cells(1).Value.ToString & " and Godown='" & Replace(CmbFromGodown.Text, "'", "''") & "'"
                SQLR &= " Order By SysBatchNo"

                Dim DTR As DataTable = GridSet(SQLR)
                Dim SrNo As Integer = 0
                ' Walks the batches in the same SysBatchNo order as the allocation and writes one
                ' outward row per batch used. E.g. 20 from batches of 8 and 15 writes rows of 8
                ' and 12. Column 5 was filled from this same batch query, so the batches cover
                ' RM_Qty before the rows run out.
                While RM_Qty > 0
                    Dim AvailQty As Double = Val(DTR.Rows(SrNo)(1).ToString())
                    If RM_Qty <= AvailQty Then
                        Qty = RM_Qty
                    Else
                        Qty = AvailQty
                    End If
                    SysBatchNo = Val(DTR.Rows(SrNo)(7).ToString())
                    BtNo = Val(DTR.Rows(SrNo)(4).ToString())
                    If IsDBNull(DTR.Rows(SrNo)(5)) = False Then ExpDt = DTR.Rows(SrNo)(5)
                    SaveRecord("Select * from ItemStock", False, 3, Me)
                    SrNo = SrNo + 1
                    RM_Qty = RM_Qty - Qty
                End While
            End With
        Next
        ' After all outward rows, a single inward row adds the finished item to stock.
        SaveRecord("Select * from ItemStock", False, 4, Me)

        UpdateLog("UPDATE", "Production", CInt(TxtProdID.Text))
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        ' Resets to new-entry mode and shows the next number, ready for another production.
        UPD = False
        ClearForm(Me)
        DGV1.Rows.Clear()
        TxtProdID.Text = DBHandel.NextNo("Select MAx(ProdID) from ProdMast")
        DTPDate.Focus()
    End Sub
    ''' <summary>
    ''' Copies the header controls onto the ProdMast row; numeric boxes go through Val, so a blank
    ''' box is stored as 0.
    ''' </summary>
    Sub SaveTable1(ByVal RW As DataRow)
        RW("ProdID") = TxtProdID.Text
        RW("ProdDate") = DTPDate.Value
        RW("Item_ID") = TxtItemID1.Text
        RW("AssetCode") = TxtMCode.Text
        RW("Ac_ID") = TxtOpCode.Text
        RW("StartTime") = DtpSTTime.Value
        RW("EndTime") = DTPEnTime.Value
        RW("TotalDuration") = Val(TxtDuration.Text)
        RW("ProduceQty") = Val(TxtProduceQty.Text)
        RW("RejectedQty") = Val(TxtRejectedQty.Text)
        RW("FinalQty") = Val(TxtFinalQty.Text)
        RW("Godown") = CmbFromGodown.Text
        RW("RawMaterielAmt") = Val(TxtRawMaterialAmt.Text)
        RW("CosumableAmt") = Val(TxtConsumAmt.Text)
        RW("ProdAmount") = Val(TxtProdAmt.Text)
    End Sub
    Sub SaveTable2(ByVal RW As DataRow)
        With DGV1
            Dim UENO As Integer
            ' A blank hidden cell means the detail row has no UENO yet: a new one is fetched and
            ' written back into the grid so the stock rows saved afterwards share it.
            If .Rows(RwNo).Cells(8).Value.ToString = "" Then
                UENO = DBHandel.NextNo("Select MAx(UENO) from ProdDetail")
                RW("UENO") = UENO
                DGV1.Rows(RwNo).Cells(8).Value = UENO
            Else
                RW("UENO") = Val(DGV1.Rows(RwNo).Cells(8).Value.ToString)
            End If
            RW("ProdID") = TxtProdID.Text
            RW("SrNo") = DGV1.Rows(RwNo).Cells(0).Value.ToString
            RW("RowItem_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
            RW("ReqQty") = DGV1.Rows(RwNo).Cells(4).Value.ToString
            RW("AvailQty") = DGV1.Rows(RwNo).Cells(5).Value.ToString
            RW("AvgRate") = DGV1.Rows(RwNo).Cells(6).Value.ToString
            RW("Amount") = .Rows(RwNo).Cells(7).Value.ToString
        End With
    End Sub
    Sub SaveTable5(ByVal RW As DataRow)
        With DGVC
            RW("ProdID") = TxtProdID.Text
            ' Copies the DGVC row at RwNo; quantity, rate and amount go through Val, so blanks
            ' become 0.
            RW("SrNo") = Val(.Rows(RwNo).Cells(0).Value.ToString)
            RW("Material") = .Rows(RwNo).Cells(1).Value.ToString
            RW("Qty") = Val(.Rows(RwNo).Cells(2).Value.ToString)
            RW("Rate") = Val(.Rows(RwNo).Cells(3).Value.ToString)
            RW("Amount") = Val(.Rows(RwNo).Cells(4).Value.ToString)
        End With
    End Sub

    ''' <summary>
    ''' Builds one outward stock row for the current batch, with its quantity and SysBatchNo taken
    ''' from the save loop fields; every row gets a fresh SrNo.
    ''' </summary>
    Sub SaveTable3(ByVal RW As DataRow)
        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtProdID.Text
        RW("TrEntryType") = "PRODUCTION"
        RW("SubTrNo") = Val(DGV1.Rows(RwNo).Cells(8).Value.ToString)
        RW("SysBatchNo") = SysBatchNo
        RW("InWard") = 0
        RW("OutWard") = Qty
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
        RW("TDate") = DTPDate.Value
        ' The rate is the material's average allocation rate from column 6, not the individual
        ' batch's rate.
        RW("Rate") = Val(DGV1.Rows(RwNo).Cells(6).Value.ToString)
        RW("Narration") = "Production No:" & TxtProdID.Text
        RW("Godown") = CmbFromGodown.Text
        ' The batch number is written only when it is nonzero.
        If BtNo <> 0 Then RW("Batch_No") = BtNo
    End Sub
    ''' <summary>
    ''' Builds the inward stock row for the finished item under a new system batch number.
    ''' </summary>
    Sub SaveTable4(ByVal RW As DataRow)
        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtProdID.Text
        RW("TrEntryType") = "PRODUCTION"
        RW("SubTrNo") = 0
        ' The series number is stored back at once, so the next production gets a different batch
        ' number.
        Dim sysBatchnNo As Integer = FunModule.GetNextSeriesNo("SysBatchNo")
        FunModule.UpdateSeriesNo("SysBatchNo", sysBatchnNo)
        RW("SysBatchNo") = sysBatchnNo
        RW("InWard") = Val(TxtFinalQty.Text)
        RW("OutWard") = 0
        RW("ITEM_ID") = TxtItemID1.Text
        RW("TDate") = DTPDate.Value
        ' Unit cost is the total production amount over the final quantity, e.g. 150 spread over
        ' 95 units gives about 1.58 each.
        RW("Rate") = Val(TxtProdAmt.Text) / Val(TxtFinalQty.Text)
        RW("Narration") = "Production No:" & TxtProdID.Text
        RW("Godown") = CmbFromGodown.Text
    End Sub
    Private Sub BtnItemCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemCode1.Click
        ' The search dialog returns its pick in ReturnValue; the item is accepted only if it
        ' exists in ItemMast, and the value is cleared either way.
        FrmItemSearch.ShowDialog()
        If ReturnValue <> "" Then
            Dim row As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & ReturnValue)
            If Not IsNothing(row) Then
                TxtItemID1.Text = ReturnValue
                TxtItemName1.Text = row("Item_Name").ToString()
            End If
            ReturnValue = ""
            row = Nothing
            ' Focus moves on to the machine picker, then the operator picker, then the start time,
            ' giving a fixed entry order.
            BtnMachine.Focus()
        End If
    End Sub
    Private Sub BtnMachine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnMachine.Click
        FrmAssetSearch.ShowDialog()
        If ReturnValue <> "" Then
            Dim row As DataRow = ViewRecord("Select * from AssetMast where AssetCode=" & ReturnValue)
            If Not IsNothing(row) Then
                TxtMCode.Text = ReturnValue
                TxtMachine.Text = row("AssetName").ToString()
            End If
            ReturnValue = ""
            row = Nothing
            BtnOperator.Focus()
        End If
    End Sub
    Private Sub BtnOperator_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOperator.Click
        ' Adds "Employee Account" to AcUnder before the account search opens.
        AcUnder.Add("Employee Account", Nothing, Nothing, Nothing)
        FrmAcSearch.ShowDialog()
        ' The picked account is not checked against AcMaster; its name comes from a single-value
        ' lookup, and focus moves to the start time even when nothing was picked.
        If ReturnValue <> "" Then
            TxtOpCode.Text = ReturnValue
            TxtOPName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtOpCode.Text)
        End If
        ReturnValue = ""
        DtpSTTime.Focus()
    End Sub

    ''' <summary>
    ''' Any edit in the raw-material grid re-runs the batch allocation for all rows.
    ''' </summary>
    Private Sub DGV1_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellEndEdit
        CalculateOnlyAvaQty()
    End Sub
    Private Sub CalcuateConsumeAmt()
        Dim TotalConsumAmt As Double = 0
        With DGVC
            For i As Integer = 0 To .Rows.Count - 1
                ' Amount is recalculated as quantity times rate only when both are positive;
                ' otherwise the amount already in the cell is kept and counted in the total.
                If Val(.Rows(i).Cells(2).Value.ToString) > 0 Then
                    If Val(.Rows(i).Cells(3).Value.ToString) > 0 Then
                        .Rows(i).Cells(4).Value = Val(.Rows(i).Cells(2).Value.ToString) * Val(.Rows(i).Cells(3).Value.ToString)
                    End If
                End If
                TotalConsumAmt = TotalConsumAmt + Val(.Rows(i).Cells(4).Value.ToString)
            Next
        End With
        TxtConsumAmt.Text = Format(TotalConsumAmt, "0.00")
        TxtProdAmt.Text = Val(TxtRawMaterialAmt.Text) + Val(TxtConsumAmt.Text)
    End Sub
    Private Sub DGVC_CellEndEdit(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVC.CellEndEdit
        CalcuateConsumeAmt()
    End Sub
End Class
