''' <summary>
''' Load, keys, display and save of the pesticide sale, on the pattern of FrmTransaction. DGV1's
''' columns come from ItemSettingPesticide: 0 SrNo, 1 ITEM_ID ... 25 Exp, 26 Total, 27 UENO,
''' 28 SysBatchNo, 29 MRK, 30 Pest, 31 Crop.
''' </summary>
Partial Public Class FrmTranPesticide
    Inherits System.Windows.Forms.Form

    ''' <summary>UPD is True for a saved bill loaded by DisplayRecord. RwNo and TaxDis tell the
    ''' SaveTable methods which grid row to write; Qty and SysBatchNo the stock row.</summary>
    Dim UPD As Boolean
    Dim RwNo As Integer
    Dim TaxDis As String
    Dim LastMRP As String = ""

    Private Sub FrmTranPesticide_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The date must lie in the financial year CurrentYear, e.g. "2026-27".
        DTPDate.MinDate = New Date(Microsoft.VisualBasic.Left(CurrentYear, 4), 4, 1)
        DTPDate.MaxDate = New Date("20" & Microsoft.VisualBasic.Right(CurrentYear, 2), 3, 31)
        If IsDemo = True Then BtnSave1.Enabled = False
        ' SaleWholeSale lets this type count as a sale in CheckUpdateStock, BtnAccount and GetItemInfo.
        If TransactionType = "Pesticide Sale" Then SaleWholeSale = "Pesticide Sale"
        LblTransactionType.Text = TransactionType
        VAT_Visible = True
        DIS_Visible = True
        EXP_Visible = True
        Update_Stock = False
        StockUpdateFor = "I"
        Update_Ac = False
        AcUpdateFor = "P"
        PanelLastBill.Visible = False
        SetTransactionColumnPesticide()
        SetColumnInTranSactionTaxGridPesticide()
        For Each C As Control In New Control() {TableLayoutPanel2, Me, PanelTaxes, PanelOtherDetail}
            SetFocusColor(C)
            SetActionOnEnter(C)
        Next
        ' Enter in these boxes is left to their own handlers or to new lines.
        RemoveHandler TxtAmt.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtTermsCondition.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtRemark.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtPartyAddress.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        ChkBarcode.Visible = False
        SetAsPerTrTypePesticide()
        AddCombo("Select ItemType from ItemTypeMast", CmbItemType, "")
        NewEntry()
        If ReturnValue <> "" Then DisplayRecord()
    End Sub

    ''' <summary>Empties the form for a new bill with the next numbers.</summary>
    Private Sub NewEntry()
        UPD = False
        BtnPrint.Visible = False
        ClearForm(Me)
        ClearForm(TableLayoutPanel2)
        ClearForm(PanelTaxes)
        ClearForm(PanelGross)
        DGV1.Rows.Clear()
        DGVDis.Rows.Clear()
        DGVTax.Rows.Clear()
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))
        CmbCashBank.Text = "CASH"
        cmbPaytype.Text = "CASH"
        GenrateNextNo()
        TxtTermsCondition.Text = ViewSingleRecord("Select Terms from GenralSetting where ID=1")
        If CmbItemType.Items.Count > 0 Then CmbItemType.SelectedIndex = 0
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0
        If LblTransactionType.Text = SaleWholeSale Then ChkInclusiveGST.Checked = True
    End Sub

    Private Sub GenrateNextNo()
        TxtUniqTNO.Text = NextNo("Select Max(UTNO) from TransactionMast")
        TxtTNo.Text = NextNo("Select Max(TNO) from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "'")
        ' The reference number follows the latest bill of this type; one already typed is kept.
        If TxtRefNo.Text = "" Then TxtRefNo.Text = 1 + Val(ViewSingleRecord("Select Top 1 RefNo from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "' order by UTNO desc"))
    End Sub

    Private Sub FrmTranPesticide_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    ''' <summary>Escape closes one panel per press, then the form. Ctrl+F opens a saved bill.</summary>
    Private Sub FrmTranPesticide_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            If PanelOtherDetail.Visible = True Then
                PanelOtherDetail.Visible = False
            ElseIf PanelStock.Visible = True Then
                TxtITemID.Text = ""
                ClearForm(TableLayoutPanel2)
                PanelStock.Visible = False
                TxtITemID.Focus()
            ElseIf PanelTaxes.Visible = True Then
                PanelTaxes.Visible = False
            Else
                Me.Close()
            End If
        End If
        If e.Control And e.KeyCode = Keys.F Then
            SearchType = LblTransactionType.Text
            FrmList.ShowDialog()
            If ReturnValue <> "" Then DisplayRecord()
        End If
    End Sub

    ''' <summary>Loads the bill whose UTNO is in ReturnValue, then clears ReturnValue.</summary>
    Private Sub DisplayRecord()
        Dim DR As DataRow = ViewRecord("Select * from TransactionMast where UTNO=" & Val(ReturnValue))
        If IsNothing(DR) = False Then
            UPD = True
            BtnPrint.Visible = True
            TxtUniqTNO.Text = DR("UTNO").ToString
            TxtTNo.Text = DR("TNO").ToString
            TxtRefNo.Text = DR("RefNo").ToString
            DTPDate.Value = DR("TrDate")
            ' The account comes first: its TextChanged fills the order and challan lists again. A
            ' number not in a list (none, or "0") leaves nothing selected, not the last bill's.
            TxtAcID.Text = DR("Ac_ID").ToString
            CmbOrderNo.SelectedIndex = CmbOrderNo.FindStringExact(DR("OrderNo").ToString)
            TxtOrderDate.Text = DR("OrderDate").ToString
            CmbDCNo.SelectedIndex = CmbDCNo.FindStringExact(DR("DCNo").ToString)
            TxtDCDate.Text = DR("DCDate").ToString
            TxtAccountName.Text = DR("Ac_Name").ToString
            TxtPartyCode.Text = DR("PartyCode").ToString
            TxtPartyName.Text = DR("Party_Name").ToString
            CmbGodown.Text = DR("Godown").ToString
            CmbItemType.Text = DR("ItemType").ToString
            CmbSalesMan.SelectedIndex = CmbSalesMan.FindStringExact(DR("SalesMan").ToString)
            TxtTotalAmount.Text = DR("TotalAmount").ToString
            TxtNetAmount.Text = DR("NetAmount").ToString
            TxtRoundOf.Text = DR("RoundOff").ToString
            TxtGrossAmount.Text = DR("GrossAmount").ToString
            TxtAmtInText.Text = DR("AmountInText").ToString
            TxtCash.Text = DR("Cash").ToString
            TxtPartyAddress.Text = DR("PartyAddress").ToString
            CmbArea.Text = DR("Area").ToString
            TxtDisDocNo.Text = DR("DisDocNo").ToString
            TxtDispatchBy.Text = DR("DispathBy").ToString
            TxtRemark.Text = DR("Remark").ToString
            TxtTermsCondition.Text = DR("TermsConditions").ToString
            CmbCashBank.Text = DR("PaymentMode").ToString
            cmbPaytype.Text = DR("PaymentType").ToString
        End If
        ' Item lines: the item's own columns and MRK come from ItemMast; pest and crop are not stored.
        DGV1.Rows.Clear()
        For Each D As DataRow In GridSet("Select * from TransactionDetail where UTNO=" & Val(ReturnValue) & " Order By SrNo").Rows
            Dim I As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(D("ITEM_ID").ToString))
            Dim IM = Function(F As String) If(IsNothing(I), "", I(F).ToString)
            Dim Exp As String = If(IsDBNull(D("ExpDate")), "", Format(D("ExpDate"), "dd/MM/yyyy"))
            DGV1.Rows.Add(D("SrNo").ToString, D("ITEM_ID").ToString, IM("Item_Code"), IM("Brand_Name"), IM("Item_Name"), IM("Item_Description"),
                          IM("Item_Type"), IM("Company_Name"), IM("Packing_Size"), IM("Colour"), IM("ItemSize"), IM("ModelNo"), D("BatchNo").ToString, Exp,
                          Val(D("Qty").ToString), IM("Unit"), Val(D("Rate").ToString), Val(D("MRP").ToString), Val(D("Amount").ToString), Val(D("FreeQty").ToString),
                          D("DisPer").ToString, D("DisAmt").ToString, D("VATPer").ToString, D("VATAmt").ToString, D("ExpPer").ToString, D("ExpAmt").ToString,
                          D("Total").ToString, D("UENo").ToString, D("SysBatchNo").ToString, IM("MRK_BY"), "", "")
        Next
        For Each G As DataGridView In {DGVDis, DGVTax}
            G.Rows.Clear()
            For Each T As DataRow In GridSet("Select * from TransactionTaxes where UTNO=" & Val(ReturnValue) & " and TaxDis='" & If(G Is DGVDis, "DIS", "TAX") & "' Order By SrNo").Rows
                G.Rows.Add(T("Particular").ToString, T("ParticularOn").ToString, T("PM").ToString, T("Taxable").ToString, T("Per").ToString, T("Amount").ToString, T("UENO").ToString)
            Next
        Next
        ReturnValue = ""
    End Sub

#Region "Save Function"

    Private Sub BtnSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave1.Click
        If TxtAcID.Text = "" Then MsgBox("Select Account", MsgBoxStyle.Critical, Me.Text) : BtnAccount.Focus() : Exit Sub
        If DGV1.Rows.Count < 1 Then MsgBox("Select Item", MsgBoxStyle.Critical, Me.Text) : TxtITemID.Focus() : Exit Sub
        If UPD = False Then GenrateNextNo()
        Dim UTNO As Integer = Val(TxtUniqTNO.Text)
        SaveRecord("Select * from TransactionMast where UTNO=" & UTNO, UPD, 1, Me)
        ' Lines, taxes and stock rows are written again as a whole set, so an edit replaces them.
        ExecuteCmd("Delete from TransactionDetail where UTNO=" & UTNO)
        ExecuteCmd("Delete from TransactionTaxes where UTNO=" & UTNO)
        ExecuteCmd("Delete from ItemStock where TrEntryNo=" & UTNO & " and TrEntryType='" & Replace(LblTransactionType.Text, "'", "''") & "'")
        For RwNo = 0 To DGV1.Rows.Count - 1
            SaveRecord("Select * from TransactionDetail", False, 2, Me)
        Next
        TaxDis = "DIS"
        For RwNo = 0 To DGVDis.Rows.Count - 1
            SaveRecord("Select * from TransactionTaxes", False, 3, Me)
        Next
        TaxDis = "TAX"
        For RwNo = 0 To DGVTax.Rows.Count - 1
            SaveRecord("Select * from TransactionTaxes", False, 3, Me)
        Next
        ' A sale takes each line's quantity, then its free quantity, out of the line's batch first
        ' and then the item's other batches in the godown, as FrmTransaction does.
        Update_Stock = CheckUpdateStock()
        If Update_Stock = True Then
            For RwNo = 0 To DGV1.Rows.Count - 1
                For Each C As Integer In {14, 19}
                    FrmTransaction.OutWard(DGV1.Rows(RwNo), 28, CmbGodown.Text, Val(DGV1.Rows(RwNo).Cells(C).Value.ToString), Sub(B, Q)
                        SysBatchNo = B : Qty = Q
                        SaveRecord("Select * from ItemStock", False, If(C = 14, 4, 5), Me)
                    End Sub)
                Next
            Next
        End If
        If Update_Ac = True Then UpdateAccount()
        UpdateLog("UPDATE", LblTransactionType.Text, UTNO)
        MsgBox("Record Sucessfully Saved!", MsgBoxStyle.Information, Me.Text)
        NewEntry()
        TxtITemID.Focus()
    End Sub

    Public Sub SaveTable1(ByVal RW As DataRow)
        ' TaxableAmt is the line amounts with the signed bases of the discount and tax rows;
        ' TotalGstAmt the line GST with the tax those rows add (amount less base).
        Dim Taxable, Gst As Double
        For Each R As DataGridViewRow In DGV1.Rows
            Taxable += Val(R.Cells(18).Value.ToString)
            Gst += Val(R.Cells(23).Value.ToString) + Val(R.Cells(25).Value.ToString)
        Next
        For Each R As DataGridViewRow In DGVDis.Rows.Cast(Of DataGridViewRow).Concat(DGVTax.Rows.Cast(Of DataGridViewRow))
            Dim S As Integer = If(R.Cells(2).Value.ToString = "-", -1, 1)
            Taxable += S * Val(R.Cells(3).Value.ToString)
            Gst += S * (Val(R.Cells(5).Value.ToString) - Val(R.Cells(3).Value.ToString))
        Next
        RW("UTNO") = TxtUniqTNO.Text
        RW("TNO") = TxtTNo.Text
        RW("RefNo") = TxtRefNo.Text
        RW("Tr_Type") = LblTransactionType.Text
        RW("TrDate") = DTPDate.Value
        RW("OrderNo") = CmbOrderNo.Text
        RW("OrderDate") = TxtOrderDate.Text
        RW("DCNo") = CmbDCNo.Text
        RW("DCDate") = TxtDCDate.Text
        RW("Ac_ID") = Val(TxtAcID.Text)
        RW("Ac_Name") = TxtAccountName.Text
        RW("PartyCode") = TxtPartyCode.Text
        RW("Party_Name") = TxtPartyName.Text
        RW("Godown") = CmbGodown.Text
        RW("ItemType") = CmbItemType.Text
        RW("SalesMan") = Trim(CmbSalesMan.Text)
        RW("TotalAmount") = Val(TxtTotalAmount.Text)
        RW("NetAmount") = Val(TxtNetAmount.Text)
        RW("RoundOff") = Val(TxtRoundOf.Text)
        RW("GrossAmount") = Val(TxtGrossAmount.Text)
        RW("AmountInText") = TxtAmtInText.Text
        RW("Cash") = If(cmbPaytype.Text = "CASH", Val(TxtCash.Text), 0)
        RW("BalanceCash") = Format(Val(TxtGrossAmount.Text) - RW("Cash"), "0.00")
        RW("PartyAddress") = TxtPartyAddress.Text
        RW("Area") = CmbArea.Text
        RW("DisDocNo") = TxtDisDocNo.Text
        RW("DispathBy") = TxtDispatchBy.Text
        RW("Remark") = TxtRemark.Text
        RW("TermsConditions") = TxtTermsCondition.Text
        RW("PaymentMode") = CmbCashBank.Text
        RW("PaymentType") = cmbPaytype.Text
        RW("TaxableAmt") = Taxable
        RW("TotalGstAmt") = Gst
    End Sub

    Public Sub SaveTable2(ByVal RW As DataRow)
        With DGV1.Rows(RwNo)
            ' A new line gets its UENo once, kept in cell 27 for re-saves and the stock row.
            If .Cells(27).Value.ToString = "" Then .Cells(27).Value = NextNo("Select Max(UENO) from TransactionDetail")
            RW("UENo") = Val(.Cells(27).Value.ToString)
            RW("UTNO") = TxtUniqTNO.Text
            RW("SrNo") = .Cells(0).Value
            RW("ITEM_ID") = .Cells(1).Value
            RW("BatchNo") = .Cells(12).Value
            RW("ExpDate") = ExpDate(.Cells(13).Value.ToString)
            RW("Qty") = Val(.Cells(14).Value.ToString)
            RW("Rate") = Val(.Cells(16).Value.ToString)
            RW("MRP") = Val(.Cells(17).Value.ToString)
            RW("Amount") = Val(.Cells(18).Value.ToString)
            RW("FreeQty") = Val(.Cells(19).Value.ToString)
            RW("DisPer") = Val(.Cells(20).Value.ToString)
            RW("DisAmt") = Val(.Cells(21).Value.ToString)
            RW("VATPer") = Val(.Cells(22).Value.ToString)
            RW("VATAmt") = Val(.Cells(23).Value.ToString)
            RW("ExpPer") = Val(.Cells(24).Value.ToString)
            RW("ExpAmt") = Val(.Cells(25).Value.ToString)
            RW("Total") = Val(.Cells(26).Value.ToString)
            If .Cells(28).Value.ToString <> "" Then RW("SysBatchNo") = Val(.Cells(28).Value.ToString)
        End With
    End Sub

    Public Sub SaveTable3(ByVal RW As DataRow)
        Dim G As DataGridView = If(TaxDis = "DIS", DGVDis, DGVTax)
        With G.Rows(RwNo)
            RW("UENO") = If(.Cells(6).Value.ToString = "", NextNo("Select Max(UENO) from TransactionTaxes"), Val(.Cells(6).Value.ToString))
            ' Tax rows are numbered after the discount rows.
            RW("SrNo") = If(TaxDis = "DIS", 0, DGVDis.Rows.Count) + RwNo + 1
            RW("Particular") = .Cells(0).Value
            RW("ParticularOn") = .Cells(1).Value
            RW("PM") = .Cells(2).Value
            RW("Taxable") = Val(.Cells(3).Value.ToString)
            RW("Per") = Val(.Cells(4).Value.ToString)
            RW("Amount") = Val(.Cells(5).Value.ToString)
        End With
        RW("UTNO") = TxtUniqTNO.Text
        RW("TaxDIs") = TaxDis
    End Sub

    ''' <summary>The outward stock row of line RwNo: Qty from batch SysBatchNo, at the line's rate
    ''' with its tax and discount (Rate * Total / Amount).</summary>
    Public Sub SaveTable4(ByVal RW As DataRow)
        With DGV1.Rows(RwNo)
            RW("SrNo") = NextNo("Select Max(SrNo) from ItemStock")
            RW("TrEntryNo") = TxtUniqTNO.Text
            RW("TrEntryType") = LblTransactionType.Text
            RW("SubTrNo") = .Cells(27).Value.ToString
            RW("SysBatchNo") = SysBatchNo
            RW("InWard") = 0
            RW("OutWard") = Qty
            RW("ITEM_ID") = .Cells(1).Value.ToString
            RW("TDate") = DTPDate.Value
            RW("Rate") = Val(Format(Val(.Cells(16).Value.ToString) * Val(.Cells(26).Value.ToString) / Val(.Cells(18).Value.ToString), "0.00"))
            RW("Narration") = LblTransactionType.Text + " No:" + TxtTNo.Text
            RW("Godown") = CmbGodown.Text
            RW("Batch_No") = .Cells(12).Value.ToString
            RW("ExpiryDate") = ExpDate(.Cells(13).Value.ToString)
        End With
    End Sub

    ''' <summary>The free quantity goes out as SaveTable4's row at rate 0.</summary>
    Public Sub SaveTable5(ByVal RW As DataRow)
        SaveTable4(RW)
        RW("Rate") = 0
    End Sub

    ''' <summary>A dd/MM/yyyy expiry cell as a date; blank or impossible gives DBNull.</summary>
    Private Function ExpDate(ByVal S As String) As Object
        Try
            Return New Date(Val(Microsoft.VisualBasic.Right(S, 4)), Val(Mid(S, 4, 2)), Val(Microsoft.VisualBasic.Left(S, 2)))
        Catch ex As Exception
            Return DBNull.Value
        End Try
    End Function

#End Region

    ''' <summary>F2 takes the current line back into the entry boxes (BtnAdd writes it back);
    ''' Delete removes it.</summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            Dim Boxes() As Control = {Nothing, TxtITemID, TxtItemCode, TxtBrandName, TxtItemName, TxtItemDesc, TxtItemType, TxtCompany, TxtPackingSize,
                TxtColour, TxtItemSize, TxtModel, TxtBatchNo, TxtExpDate, TxtQty, TxtUnit, TxtRate, TxtMRP, TxtAmount, TxtFreeQty, TxtDisPer,
                TxtDiscount, TxtVATPer, TxtVAT, TxtExpPer, TxtExp, TxtTotal, TxtUNO, TxtSysBatchNo, txtMRK, txtPest, txtcrop}
            For C As Integer = 1 To Boxes.Length - 1
                Boxes(C).Text = DGV1.CurrentRow.Cells(C).Value.ToString
            Next
            ' With Inclusive GST the rate box takes the rate with tax (total / qty), as it was typed,
            ' so BtnAdd gives the line its total again.
            If ChkInclusiveGST.Checked Then TxtRate.Text = Val(TxtTotal.Text) / Val(TxtQty.Text)
            TxtRwNo.Text = DGV1.CurrentRow.Index
            TxtQty.Focus()
        End If
        If e.KeyCode = Keys.Delete Then
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            Dim Total As Double = 0
            For i As Integer = 0 To DGV1.Rows.Count - 1
                DGV1.Rows(i).Cells(0).Value = i + 1
                Total += Val(DGV1.Rows(i).Cells(26).Value.ToString)
            Next
            TxtTotalAmount.Text = Format(Total, "0.00")
            TxtNetAmount.Text = TxtTotalAmount.Text
            CalculatePer()
            CalculateGrossAmount()
        End If
    End Sub

    Private Sub DGVDis_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVDis.KeyDown, DGVTax.KeyDown
        Dim G As DataGridView = sender
        If e.KeyCode = Keys.Delete AndAlso G.CurrentRow IsNot Nothing Then
            If MsgBox("Are you sure to Delete this Tax!", MsgBoxStyle.YesNo, Me.Text) = vbYes Then
                G.Rows.RemoveAt(G.CurrentRow.Index)
                CalculateGrossAmount()
            End If
        End If
    End Sub

    ''' <summary>Enter takes the chosen batch for the line.</summary>
    Private Sub DGVStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVStock.KeyDown
        If e.KeyCode = Keys.Enter AndAlso DGVStock.CurrentRow IsNot Nothing Then
            e.Handled = True
            With DGVStock.CurrentRow
                TxtPurcRate.Text = .Cells(2).Value.ToString
                TxtBatchNo.Text = .Cells(4).Value.ToString
                If .Cells(5).Value.ToString <> "" Then TxtExpDate.Text = Format(.Cells(5).Value, "dd/MM/yyyy")
                TxtSysBatchNo.Text = .Cells(7).Value.ToString
            End With
            PanelStock.Visible = False
            TxtQty.Focus()
        End If
    End Sub

    ''' <summary>Opens the tax or discount panel, as FrmFixTaxes does; the base starts at the net
    ''' (taxes) or the total (discounts).</summary>
    Private Sub BtnTaxAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaxAdd.Click, BtnDisAdd.Click
        TaxFor = If(sender Is BtnTaxAdd, "TAX", "DIS")
        TxtRowNo.Text = ""
        CmbTax.Items.Clear()
        CmbTax.Text = ""
        CmbOn.Items.Clear()
        If TaxFor = "TAX" Then
            CmbTax.DropDownStyle = ComboBoxStyle.DropDownList
            AddCombo("Select Account_Name from AcForTaxQuery where TrType='" & If(AcUpdateFor = "P", "PURCHASE", "SALE") & "'", CmbTax, "")
            CmbOn.Items.AddRange({"Net Amount", "Gross Amount"})
            txttaxAmt.Text = TxtNetAmount.Text
        Else
            CmbTax.DropDownStyle = ComboBoxStyle.DropDown
            CmbOn.Items.AddRange({"Total Amount", "Net Amount"})
            txttaxAmt.Text = TxtTotalAmount.Text
        End If
        For Each R As DataGridViewRow In If(TaxFor = "TAX", DGVTax, DGVDis).Rows
            CmbOn.Items.Add(R.Cells(0).Value.ToString)
        Next
        CmbOn.SelectedIndex = 0
        CmbPM.SelectedIndex = 0
        PanelTaxes.Visible = True
        PanelTaxes.BringToFront()
        CmbTax.Focus()
    End Sub

    Private Sub LnkAnotherDetails_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkAnotherDetails.LinkClicked
        PanelOtherDetail.Visible = True
        PanelOtherDetail.BringToFront()
        TxtPartyAddress.Focus()
    End Sub

    ''' <summary>A round off typed by hand goes into the gross amount.</summary>
    Private Sub TxtRoundOf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRoundOf.Leave, TxtRoundOf.TextChanged
        If ChkManualRoundOff.Checked Then CalculateGrossAmount()
    End Sub

    ''' <summary>The sale analysis panel: purchase rate of the batch, sale rate and profit %.</summary>
    Private Sub TxtPurcRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPurcRate.TextChanged, TxtRate.TextChanged
        LblPRate.Text = TxtPurcRate.Text
        LblSRate.Text = TxtRate.Text
    End Sub

    Private Sub LblPRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPRate.TextChanged, LblSRate.TextChanged
        LblProfitPer.Text = If(Val(LblPRate.Text) > 0, Format((Val(LblSRate.Text) - Val(LblPRate.Text)) * 100 / Val(LblPRate.Text), "0.00"), "")
    End Sub

    ''' <summary>The party's balance up to the bill date, and its orders and challans to take in.</summary>
    Private Sub TxtAcID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAcID.TextChanged
        LblAcBal.Text = Format(GetAcClBal(Val(TxtAcID.Text), DTPDate.Value.Date.AddDays(1)), "0.00")
        For Each C As ComboBox In {CmbOrderNo, CmbDCNo}
            C.Items.Clear()
            For Each R As DataRow In GridSetParam("Select TNO from TransactionMast where Tr_Type=? and Ac_ID=? Order By TNO", DocType(C), Val(TxtAcID.Text)).Rows
                C.Items.Add(R(0).ToString)
            Next
        Next
    End Sub

    ''' <summary>The document type CmbOrderNo or CmbDCNo lists: a sale or purchase order or challan.</summary>
    Private Function DocType(ByVal C As ComboBox) As String
        Return IIf(AcUpdateFor = "P", "Purchase", "Sale") & IIf(C Is CmbOrderNo, " Order", " Delivery Challan")
    End Function

    ''' <summary>An order or challan chosen is taken into this bill as new lines, charges and taxes,
    ''' as in FrmTransaction; the bill keeps its own number, date and reference.</summary>
    Private Sub CmbOrderNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOrderNo.SelectedIndexChanged, CmbDCNo.SelectedIndexChanged
        If sender.Text = "" Or UPD = True Then Exit Sub
        Dim T As DataTable = GridSetParam("Select UTNO, TrDate from TransactionMast where Tr_Type=? and TNO=?", DocType(sender), Val(sender.Text))
        If T.Rows.Count = 0 Then Exit Sub
        Dim No As String = sender.Text
        Dim TrDate As Date = DTPDate.Value
        ReturnValue = T.Rows(0)("UTNO").ToString
        DisplayRecord()
        sender.Text = No
        DTPDate.Value = TrDate
        If sender Is CmbOrderNo Then TxtOrderDate.Text = Format(T.Rows(0)("TrDate"), "dd/MM/yyyy") Else TxtDCDate.Text = Format(T.Rows(0)("TrDate"), "dd/MM/yyyy")
        BtnPrint.Visible = False
        UPD = False
        TxtRefNo.Text = ""
        ' The lines and charges are new to this bill, so they take new UENOs when it is saved.
        For i As Integer = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(i).Cells(27).Value = ""
        Next
        For Each G As DataGridView In {DGVDis, DGVTax}
            For i As Integer = 0 To G.Rows.Count - 1
                G.Rows(i).Cells(6).Value = ""
            Next
        Next
        GenrateNextNo()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ReturnValue = TxtUniqTNO.Text
        TransactionType = LblTransactionType.Text
        FrmTRPrintTo.ShowDialog()
    End Sub

    ''' <summary>The salesman tip shows while the combo has focus.</summary>
    Private Sub CmbSalesMan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.Enter
        LblAddTip.Visible = True
    End Sub

    Private Sub CmbSalesMan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.Leave
        LblAddTip.Visible = False
    End Sub

    ''' <summary>Ctrl+A adds a salesman through the employee account master; the list is filled
    ''' again as SetAsPerTrTypePesticide fills it, with the new salesman selected.</summary>
    Private Sub CmbSalesMan_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbSalesMan.KeyDown
        If e.Control And e.KeyCode = Keys.A Then
            Dim Last As Integer = Val(ViewSingleRecord("Select Max(Ac_ID) from AcMaster"))
            If FrmAcMaster.IsMdiChild Then FrmAcMaster.Close()
            AcMastType = "Employee"
            FrmAcMaster.ShowDialog()
            AcMastType = ""
            AddCombo("Select Account_Name from AcMaster Where Department='SALE'", CmbSalesMan, " ")
            Dim T As DataTable = GridSetParam("Select Account_Name from AcMaster where Department='SALE' and Ac_ID>? Order By Ac_ID Desc", Last)
            If T.Rows.Count > 0 Then CmbSalesMan.Text = T.Rows(0)(0).ToString
        End If
    End Sub

    ''' <summary>The line total follows the quantity as it is typed, as on leaving the box.</summary>
    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        If TxtQty.Focused Then TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    ''' <summary>The amount in words follows the gross amount.</summary>
    Private Sub TxtGrossAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGrossAmount.TextChanged
        TxtAmtInText.Text = AmountInWords(Val(TxtGrossAmount.Text), Country.India, True, True)
    End Sub

    ''' <summary>While the rate is the MRP (GetItemInfo's rate for an item with no sale rate), an MRP
    ''' typed over it carries into the rate.</summary>
    Private Sub TxtMRP_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtMRP.TextChanged
        If TxtMRP.Focused AndAlso TxtRate.Text = LastMRP Then TxtRate.Text = TxtMRP.Text
        LastMRP = TxtMRP.Text
    End Sub

    ''' <summary>Opens the saved bill of this type whose number is in TxtTNo, unless it is the one shown.</summary>
    Private Sub TxtTNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTNo.Leave
        Dim T As DataTable = GridSetParam("Select UTNO from TransactionMast where Tr_Type=? and TNO=?", LblTransactionType.Text, Val(TxtTNo.Text))
        If T.Rows.Count = 0 OrElse T.Rows(0)(0).ToString = TxtUniqTNO.Text Then Exit Sub
        ReturnValue = T.Rows(0)(0).ToString
        DisplayRecord()
    End Sub
End Class
