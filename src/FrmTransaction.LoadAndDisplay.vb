' Loads a stored transaction (header, item lines, discount rows and tax rows) into the form and
' handles its keyboard shortcuts and start-up. The number of the transaction to load comes in
' through the shared ReturnValue, which the list dialog or the opener leaves set, and each path
' that reads it clears it afterwards. Load resets the module flags and this form's state, builds
' the grids, picks the financial-year date range and then calls DisplayRecord if a number is
' waiting. Ctrl+Q copies a quotation's lines and charges into the current grids, and Ctrl+F
' reopens an existing transaction of the same type. CheckUpdateStock decides from the transaction
' type and the DC number whether saving should move stock.
Imports HPLib.DBHandel

Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' True once DisplayRecord has found a master row, so the form is showing a stored transaction.
    ''' Load sets it back to False, and Ctrl+Q leaves it unchanged.
    ''' </summary>
    Dim UPD As Boolean
    ''' <summary>
    ''' This field and the four after it are reset to zero or an empty string in Load and are not
    ''' read in this file.
    ''' </summary>
    Dim RwNo As Integer
    Dim TaxFor As String
    Dim TaxDis As String
    Dim Qty As Double
    Dim SysBatchNo As Integer
    ''' <summary>
    ''' Set in Load only for the "Pesticide Sale" and "WholeSale" types. For any other type it stays
    ''' Nothing, which VB's string = treats as equal to "", so comparisons against it then match
    ''' only an empty label.
    ''' </summary>
    Dim SaleWholeSale As String

    ''' <summary>
    ''' Fills the header, DGV1, DGVDis and DGVTax for the transaction whose UTNo is
    ''' Val(ReturnValue), then empties ReturnValue. Val turns "12" into 12 and "" into 0. If no
    ''' master row is found, the header and UPD are left as they were, but the three grids are still
    ''' cleared and refilled from whatever rows match.
    ''' </summary>
    Private Sub DisplayRecord()
        Dim Dt As DataTable
        'Get Master Records
        Dim Sql As String = "Select * from TransactionMast where UTNo=" & Val(ReturnValue)
        Dim DR As DataRow = ViewRecord(Sql)

        If IsNothing(DR) = False Then
            UPD = True

            BtnPrint.Visible = True

            TxtUniqTNO.Text = DR.Item("UTNO")
            TxtTNo.Text = DR.Item("TNO")
            TxtRefNo.Text = DR.Item("RefNo").ToString()
            DTPDate.Value = DR.Item("TrDate")
            ' The account goes first: its TextChanged refills the order and DC lists, which blanks them.
            TxtAcID.Text = DR.Item("Ac_ID").ToString
            ' An order or DC number of "0" means none, so the combo keeps whatever text it already
            ' has.
            If DR.Item("OrderNo").ToString <> "0" Then CmbOrderNo.Text = DR.Item("OrderNo").ToString
            TxtOrderDate.Text = DR.Item("OrderDate").ToString
            If DR.Item("DCNo").ToString <> "0" Then CmbDCNo.Text = DR.Item("DCNo").ToString
            TxtDCDate.Text = DR.Item("DCDate").ToString

            TxtAccountName.Text = DR.Item("Ac_Name").ToString
            TxtPartyCode.Text = DR.Item("PartyCode").ToString
            TxtPartyName.Text = DR.Item("Party_Name").ToString
            CmbGodown.Text = DR.Item("Godown").ToString
            CmbItemType.Text = DR.Item("ItemType").ToString
            CmbSalesMan.Text = DR.Item("SalesMan").ToString

            TxtTotalAmount.Text = DR.Item("TotalAmount").ToString
            TxtNetAmount.Text = DR.Item("NetAmount").ToString
            TxtRoundOf.Text = DR.Item("RoundOff").ToString
            TxtGrossAmount.Text = DR.Item("GrossAmount").ToString
            TxtAmtInText.Text = DR.Item("AmountInText").ToString
            TxtCash.Text = DR.Item("Cash").ToString
            TxtPartyAddress.Text = DR.Item("PartyAddress").ToString
            CmbArea.Text = DR.Item("Area").ToString
            TxtDisDocNo.Text = DR.Item("DisDocNo").ToString
            TxtDispatchBy.Text = DR.Item("DispathBy").ToString
            TxtRemark.Text = DR.Item("Remark").ToString
            TxtTermsCondition.Text = DR.Item("TermsConditions").ToString
            CmbCashBank.Text = DR.Item("PaymentMode").ToString
            cmbPaytype.Text = DR.Item("PaymentType").ToString
            TxtTermsCondition.Visible = True
            LblTerms.Visible = True
        End If
        DR = Nothing
        'Get Item records
        Sql = "Select * from TransactionDetail where UTNo=" & Val(ReturnValue) & " Order By SrNo"
        Dt = GridSet(Sql)
        Dim Rc As Integer
        ' Rows are written by index Rc, so DGV1 is cleared first, like DGVDis and DGVTax.
        DGV1.Rows.Clear()
        For Rc = 0 To Dt.Rows.Count - 1 Step 1
            DR = Dt.Rows.Item(Rc)
            With DGV1
                .Rows.Add()

                DGV1.Rows.Item(Rc).Cells(0).Value = DR.Item("SrNo")
                DGV1.Rows.Item(Rc).Cells(1).Value = DR.Item("ITEM_ID")
                ' Each line takes its descriptive columns (2 to 11) and its unit (15) from
                ' ItemMast. If the item is not found there, those cells stay empty and only the
                ' stored line values are shown.
                Sql = "Select * from ItemMast where Item_ID=" & Val(DR.Item("Item_ID").ToString)
                Dim DRI As DataRow = ViewRecord(Sql)
                If IsNothing(DRI) = False Then
                    DGV1.Rows.Item(Rc).Cells(2).Value = DRI.Item("Item_Code").ToString
                    DGV1.Rows.Item(Rc).Cells(3).Value = DRI.Item("Brand_Name").ToString
                    DGV1.Rows.Item(Rc).Cells(4).Value = DRI.Item("Item_Name").ToString
                    DGV1.Rows.Item(Rc).Cells(5).Value = DRI.Item("Item_Description").ToString
                    DGV1.Rows.Item(Rc).Cells(6).Value = DRI.Item("Item_Type").ToString
                    DGV1.Rows.Item(Rc).Cells(7).Value = DRI.Item("Company_Name").ToString
                    DGV1.Rows.Item(Rc).Cells(8).Value = DRI.Item("Packing_Size").ToString
                    DGV1.Rows.Item(Rc).Cells(9).Value = DRI.Item("Colour").ToString
                    DGV1.Rows.Item(Rc).Cells(10).Value = DRI.Item("ItemSize").ToString
                    DGV1.Rows.Item(Rc).Cells(11).Value = DRI.Item("ModelNo").ToString
                    DGV1.Rows.Item(Rc).Cells(15).Value = DRI.Item("Unit").ToString
                End If
                DGV1.Rows.Item(Rc).Cells(12).Value = DR.Item("BatchNo").ToString
                If IsDBNull(DR.Item("ExpDate")) = False Then
                    ' A null expiry shows as an empty cell. Otherwise the date is written as text,
                    ' for example 5 March 2025 becomes "05/03/2025".
                    DGV1.Rows.Item(Rc).Cells(13).Value = Format(DR.Item("ExpDate"), "dd/MM/yyyy")
                Else
                    DGV1.Rows.Item(Rc).Cells(13).Value = ""
                End If
                ' Quantity, rate, MRP, amount and free quantity go through Val and are stored as
                ' numbers, so "12.50" becomes 12.5 and an empty value becomes 0. The discount,
                ' VAT, expense and IGST columns keep the raw text.
                DGV1.Rows.Item(Rc).Cells(14).Value = Val(DR.Item("Qty").ToString)
                DGV1.Rows.Item(Rc).Cells(16).Value = Val(DR.Item("Rate").ToString)
                DGV1.Rows.Item(Rc).Cells(17).Value = Val(DR.Item("MRP").ToString)
                DGV1.Rows.Item(Rc).Cells(18).Value = Val(DR.Item("Amount").ToString)
                DGV1.Rows.Item(Rc).Cells(19).Value = Val(DR.Item("FreeQty").ToString)
                DGV1.Rows.Item(Rc).Cells(20).Value = DR.Item("DisPer").ToString
                DGV1.Rows.Item(Rc).Cells(21).Value = DR.Item("DisAmt").ToString
                DGV1.Rows.Item(Rc).Cells(22).Value = DR.Item("VATPer").ToString
                DGV1.Rows.Item(Rc).Cells(23).Value = DR.Item("VATAmt").ToString
                DGV1.Rows.Item(Rc).Cells(24).Value = DR.Item("ExpPer").ToString
                DGV1.Rows.Item(Rc).Cells(25).Value = DR.Item("ExpAmt").ToString
                DGV1.Rows.Item(Rc).Cells(26).Value = DR.Item("IGSTPer").ToString
                DGV1.Rows.Item(Rc).Cells(27).Value = DR.Item("IGSTAmt").ToString
                DGV1.Rows.Item(Rc).Cells(28).Value = DR.Item("Total").ToString
                DGV1.Rows.Item(Rc).Cells(29).Value = DR.Item("UENO").ToString
                DGV1.Rows.Item(Rc).Cells(30).Value = DR.Item("SysBatchNo").ToString
            End With
        Next
        Dt = Nothing
        DR = Nothing
        'Get Dis Record
        Sql = "Select * from TransactionTaxes where UTNo=" & Val(ReturnValue) & " and TaxDis='DIS' Order By SrNo"
        Dt = GridSet(Sql)
        DGVDis.Rows.Clear()
        For Rc = 0 To Dt.Rows.Count - 1 Step 1
            DR = Dt.Rows.Item(Rc)
            With DGVDis
                .Rows.Add()
                .Rows.Item(Rc).Cells(0).Value = DR.Item("Particular").ToString
                .Rows.Item(Rc).Cells(1).Value = DR.Item("ParticularOn").ToString
                .Rows.Item(Rc).Cells(2).Value = DR.Item("PM").ToString
                .Rows.Item(Rc).Cells(3).Value = DR.Item("Taxable").ToString
                .Rows.Item(Rc).Cells(4).Value = DR.Item("Per").ToString
                .Rows.Item(Rc).Cells(5).Value = DR.Item("Amount").ToString
                .Rows.Item(Rc).Cells(6).Value = DR.Item("UENO").ToString
            End With
        Next
        Dt = Nothing
        'Get Taxes Record
        Sql = "Select * from TransactionTaxes where UTNo=" & Val(ReturnValue) & " and TaxDis='TAX' Order By SrNo"
        Dt = GridSet(Sql)
        DGVTax.Rows.Clear()
        For Rc = 0 To Dt.Rows.Count - 1 Step 1
            DR = Dt.Rows.Item(Rc)
            With DGVTax
                .Rows.Add()
                .Rows.Item(Rc).Cells(0).Value = DR.Item("Particular").ToString
                .Rows.Item(Rc).Cells(1).Value = DR.Item("ParticularOn").ToString
                .Rows.Item(Rc).Cells(2).Value = DR.Item("PM").ToString
                .Rows.Item(Rc).Cells(3).Value = DR.Item("Taxable").ToString
                .Rows.Item(Rc).Cells(4).Value = DR.Item("Per").ToString
                .Rows.Item(Rc).Cells(5).Value = DR.Item("Amount").ToString
                .Rows.Item(Rc).Cells(6).Value = DR.Item("UENO").ToString
            End With
        Next
        Dt = Nothing
        ' Clearing the number here stops a later Load or shortcut check from reloading the same
        ' record.
        ReturnValue = ""
    End Sub

    Private Sub FrmTransaction_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Disposing on close means the form instance cannot be shown again, and its controls and
        ' grids are released.
        Me.Dispose()
    End Sub

    Private Sub FrmTransaction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the topmost open panel in this priority: other details, then stock, then
        ' taxes. The form itself closes only when none of them is visible.
        If e.KeyCode = Keys.Escape Then
            If PanelOtherDetail.Visible = True Then
                PanelOtherDetail.Visible = False
            ElseIf PanelStock.Visible = True Then
                ' Leaving the stock panel also empties the item-entry fields in TableLayoutPanel2
                ' and returns focus to the item id box, ready for the next line.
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

        ' The = comparison binds tighter than And, so this reads as Control held and key Q. Both
        ' sides are Boolean, so And acts as a logical and.
        If e.Control And e.KeyCode = Keys.Q Then
            'Call Quotation
            SearchType = "Quotation"
            FrmList.ShowDialog()
            If ReturnValue <> "" Then
                Dim Sql1 As String = "Select * from TransactionDetail where UTNO=" & Val(ReturnValue)
                Dim dt1 As DataTable = GridSet(Sql1)
                ' If the chosen quotation has no detail rows, the handler returns at once. The
                ' grid is then left untouched and ReturnValue is not cleared.
                If dt1.Rows.Count < 1 Then Exit Sub
                DGV1.Rows.Clear()
                Dim DR1 As DataRow

                Dim Ro, RC, TaxNo As Integer
                Ro = 0
                For Ro = 0 To dt1.Rows.Count - 1 Step 1
                    DR1 = dt1.Rows.Item(Ro)
                    With DGV1
                        .Rows.Add()
                        RC = .Rows.Count - 1
                        ' Rows are appended, and the serial number is renumbered from 1 by grid
                        ' position rather than copied from SrNo.
                        .Rows.Item(RC).Cells(0).Value = RC + 1
                        .Rows.Item(RC).Cells(1).Value = DR1.Item("ITEM_ID").ToString
                        Dim Sql As String = "Select * from ItemMast where ITEM_ID=" & Val(DR1.Item("ITEM_ID").ToString) & ""
                        Dim DRI As DataRow = ViewRecord(Sql)
                        ' An item no longer in ItemMast leaves its descriptive cells and unit empty,
                        ' as DisplayRecord does.
                        If IsNothing(DRI) = False Then
                            .Rows.Item(RC).Cells(2).Value = DRI.Item("Item_Code").ToString
                            .Rows.Item(RC).Cells(3).Value = DRI.Item("Brand_Name").ToString
                            .Rows.Item(RC).Cells(4).Value = DRI.Item("Item_Name").ToString
                            .Rows.Item(RC).Cells(5).Value = DRI.Item("Item_Description").ToString
                            .Rows.Item(RC).Cells(6).Value = DRI.Item("Item_Type").ToString
                            .Rows.Item(RC).Cells(7).Value = DRI.Item("Company_Name").ToString
                            .Rows.Item(RC).Cells(8).Value = DRI.Item("Packing_Size").ToString
                            .Rows.Item(RC).Cells(9).Value = DRI.Item("Colour").ToString
                            .Rows.Item(RC).Cells(10).Value = DRI.Item("ItemSize").ToString
                            .Rows.Item(RC).Cells(11).Value = DRI.Item("ModelNo").ToString
                        End If
                        .Rows.Item(RC).Cells(12).Value = DR1.Item("BatchNo").ToString
                        If IsDBNull(DR1.Item("ExpDate")) = False Then
                            ' Unlike DisplayRecord, the expiry date is written here as the raw
                            ' value, without the dd/MM/yyyy formatting.
                            .Rows.Item(RC).Cells(13).Value = DR1.Item("ExpDate")
                        Else
                            .Rows.Item(RC).Cells(13).Value = ""
                        End If
                        .Rows.Item(RC).Cells(14).Value = DR1.Item("Qty").ToString
                        If IsNothing(DRI) = False Then .Rows.Item(RC).Cells(15).Value = DRI.Item("Unit").ToString
                        .Rows.Item(RC).Cells(16).Value = DR1.Item("Rate").ToString
                        .Rows.Item(RC).Cells(17).Value = DR1.Item("MRP").ToString
                        .Rows.Item(RC).Cells(18).Value = DR1.Item("Amount").ToString
                        .Rows.Item(RC).Cells(19).Value = DR1.Item("FreeQty").ToString
                        .Rows.Item(RC).Cells(20).Value = DR1.Item("DisPer").ToString
                        .Rows.Item(RC).Cells(21).Value = DR1.Item("DisAmt").ToString
                        .Rows.Item(RC).Cells(22).Value = DR1.Item("VATPer").ToString
                        .Rows.Item(RC).Cells(23).Value = DR1.Item("VATAmt").ToString
                        .Rows.Item(RC).Cells(24).Value = DR1.Item("ExpPer").ToString
                        .Rows.Item(RC).Cells(25).Value = DR1.Item("ExpAmt").ToString
                        .Rows.Item(RC).Cells(26).Value = DR1.Item("IGSTPer").ToString
                        .Rows.Item(RC).Cells(27).Value = DR1.Item("IGSTAmt").ToString
                        .Rows.Item(RC).Cells(28).Value = DR1.Item("Total").ToString
                        ' The UENO column, which DisplayRecord fills from the stored line, is left
                        ' empty for copied lines.
                        .Rows.Item(RC).Cells(29).Value = ""
                        .Rows.Item(RC).Cells(30).Value = DR1.Item("SysBatchNo").ToString
                    End With

                    TxtTotalAmount.Text = ""
                    TxtNetAmount.Text = ""
                    ' The total is the sum of column 28 over every grid row, kept to two decimals.
                    ' For example, lines of 100 and 50.5 give "150.50". The net amount starts
                    ' equal to that total.
                    For i As Integer = 0 To DGV1.Rows.Count - 1 Step 1
                        TxtTotalAmount.Text = Format(Val(TxtTotalAmount.Text) + Val(DGV1.Rows.Item(i).Cells(28).Value.ToString), "0.00")
                    Next
                    TxtNetAmount.Text = Format(Val(TxtTotalAmount.Text), "0.00")

                    ' The quotation's discount and tax rows are read with the same UTNo and
                    ' replace the contents of DGVDis and DGVTax, indexed from 0 like in
                    ' DisplayRecord.
                    Dim Sql2 As String = "Select * from TransactionTaxes where UTNo=" & Val(ReturnValue) & " and TaxDis='DIS' Order By SrNo"
                    Dim Dt As DataTable = GridSet(Sql2)
                    DGVDis.Rows.Clear()
                    For TaxNo = 0 To Dt.Rows.Count - 1 Step 1
                        DR1 = Dt.Rows.Item(TaxNo)
                        With DGVDis
                            .Rows.Add()
                            .Rows.Item(TaxNo).Cells(0).Value = DR1.Item("Particular").ToString
                            .Rows.Item(TaxNo).Cells(1).Value = DR1.Item("ParticularOn").ToString
                            .Rows.Item(TaxNo).Cells(2).Value = DR1.Item("PM").ToString
                            .Rows.Item(TaxNo).Cells(3).Value = DR1.Item("Taxable").ToString
                            .Rows.Item(TaxNo).Cells(4).Value = DR1.Item("Per").ToString
                            .Rows.Item(TaxNo).Cells(5).Value = DR1.Item("Amount").ToString
                            .Rows.Item(TaxNo).Cells(6).Value = DR1.Item("UENO").ToString
                        End With
                    Next
                    Dt = Nothing
                    Dim Sql3 As String = "Select * from TransactionTaxes where UTNo=" & Val(ReturnValue) & " and TaxDis='TAX' Order By SrNo"
                    Dim Dt3 As DataTable = GridSet(Sql3)
                    DGVTax.Rows.Clear()
                    For TaxNo = 0 To Dt3.Rows.Count - 1 Step 1
                        DR1 = Dt3.Rows.Item(TaxNo)
                        With DGVTax
                            .Rows.Add()
                            .Rows.Item(TaxNo).Cells(0).Value = DR1.Item("Particular").ToString
                            .Rows.Item(TaxNo).Cells(1).Value = DR1.Item("ParticularOn").ToString
                            .Rows.Item(TaxNo).Cells(2).Value = DR1.Item("PM").ToString
                            .Rows.Item(TaxNo).Cells(3).Value = DR1.Item("Taxable").ToString
                            .Rows.Item(TaxNo).Cells(4).Value = DR1.Item("Per").ToString
                            .Rows.Item(TaxNo).Cells(5).Value = DR1.Item("Amount").ToString
                            .Rows.Item(TaxNo).Cells(6).Value = DR1.Item("UENO").ToString
                        End With
                    Next
                    Dt3 = Nothing
                    ' Runs after the totals and both charge grids are filled, so it works from the
                    ' copied values.
                    CalculateGrossAmount()
                Next
            End If

            ' Cleared even when the dialog returned nothing, so the Ctrl+F check below starts from
            ' an empty value.
            ReturnValue = ""
        End If

        If e.Control And e.KeyCode = Keys.F Then
            ' The form's own transaction type is passed as SearchType for the list dialog.
            SearchType = LblTransactionType.Text
            FrmList.ShowDialog()
            If ReturnValue <> "" Then
                ' DisplayRecord already empties ReturnValue, so the next line only repeats that.
                DisplayRecord()
                ReturnValue = ""
            End If
        End If
    End Sub

    Private Sub FrmTransaction_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The financial year is taken from CurrentYear: the first four characters give the start
        ' year, and "20" plus the last two give the end year. A value such as "2023-24" gives a
        ' range from 1 April 2023 to 31 March 2024. The Date constructor receives these strings
        ' through VB's implicit conversion.
        Dim ST As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
        Dim ED As String = Microsoft.VisualBasic.Right(CurrentYear, 2)
        ED = "20" & ED
        DTPDate.MinDate = New Date(ST, 4, 1)
        DTPDate.MaxDate = New Date(ED, 3, 31)
        ' The value must lie between MinDate and MaxDate, or DateTimePicker throws
        ' ArgumentOutOfRangeException. So outside the selected financial year the nearer end of
        ' the year is taken.
        DTPDate.Value = If(Now.Date < DTPDate.MinDate, DTPDate.MinDate, If(Now.Date > DTPDate.MaxDate, DTPDate.MaxDate, Now.Date))

        ' In demo mode the form still loads and displays records, but the first save button is
        ' disabled.
        If IsDemo = True Then BtnSave1.Enabled = False

        If TransactionType = "Pesticide Sale" Then
            SaleWholeSale = "Pesticide Sale"
        ElseIf TransactionType = "WholeSale" Then
            SaleWholeSale = "WholeSale"
        End If

        LblTransactionType.Text = TransactionType
        ' The per-form state is reset on every load, because the fields keep their values only for
        ' the lifetime of this instance.
        UPD = False
        RwNo = 0
        TaxFor = ""
        TaxDis = ""
        Qty = 0
        SysBatchNo = 0

        ' These shared flags are assigned before SetTransactionColumn and the tax-grid column
        ' setup run further down.
        VAT_Visible = True
        DIS_Visible = True
        EXP_Visible = True

        UseStockAnalisys = False
        UseProfitAnalisys = False

        Update_Stock = False
        StockUpdateFor = "I"

        Update_Ac = False
        AcUpdateFor = "P"

        BtnPrint.Visible = False
        PanelLastBill.Visible = False

        ' The clearing runs before SetTransactionColumn and SetColumnInTranSactionTaxGrid, and
        ' before any default text is set below, so those defaults are not wiped.
        ClearForm(Me)
        ClearForm(TableLayoutPanel2)
        ClearForm(PanelTaxes)
        ClearForm(PanelGross)
        SetTransactionColumn()
        SetColumnInTranSactionTaxGrid()

        'Set Focus,Action on enter
        SetFocusColor(TableLayoutPanel2)
        SetFocusColor(Me)
        SetFocusColor(PanelTaxes)
        SetFocusColor(PanelOtherDetail)
        SetActionOnEnter(Me)
        SetActionOnEnter(TableLayoutPanel2)
        SetActionOnEnter(PanelTaxes)
        SetActionOnEnter(PanelOtherDetail)

        ' Both payment combos default to CASH. DisplayRecord overwrites them with the stored
        ' values when a record is loaded.
        CmbCashBank.Text = "CASH"
        cmbPaytype.Text = "CASH"

        ' These run after SetActionOnEnter so the removals come last. RemoveHandler does nothing
        ' when the handler is not attached, so repeating it is harmless.
        RemoveHandler TxtAmt.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtAmt.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtTermsCondition.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtRemark.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        RemoveHandler TxtPartyAddress.KeyDown, AddressOf SetLeaveOnEnter_KeyDown

        ChkBarcode.Visible = False

        SetAsPerTrType()

        ' Cash transactions default to the cash account, and its name is looked up by id. This
        ' happens before GenrateNextNo and before any stored record is displayed.
        If LblTransactionType.Text = "Cash Sale" Or LblTransactionType.Text = "Cash Purchase" Then
            TxtAcID.Text = CashAc
            TxtAccountName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcID.Text))
        End If
        GenrateNextNo()

        ' The terms text comes from the settings row with ID 1. It is overwritten by the stored
        ' terms when a record is displayed.
        TxtTermsCondition.Text = ViewSingleRecord("Select Terms from GenralSetting where ID=1")
        AddCombo("Select ItemType from ItemTypeMast", CmbItemType, "")
        ' The first item type and godown are selected only when the lists have entries. Otherwise
        ' the combos stay blank.
        If CmbItemType.Items.Count > 0 Then CmbItemType.SelectedIndex = 0
        If CmbGodown.Items.Count > 0 Then CmbGodown.SelectedIndex = 0
        ' Inclusive GST is turned on by default for sale types, including the wholesale and
        ' pesticide types recorded in SaleWholeSale.
        If LblTransactionType.Text = "Cash Sale" Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = SaleWholeSale Then
            ChkInclusiveGST.Checked = True
        End If

        ' A number left in ReturnValue by whoever opened the form makes it open showing that
        ' transaction instead of a blank entry.
        If ReturnValue <> "" Then
            DisplayRecord()
            ReturnValue = ""
        End If
        GetMessageSetting()
    End Sub

    ''' <summary>
    ''' Returns True when saving this transaction type should update stock. Purchase and sale
    ''' invoices qualify only when CmbDCNo is empty, so a "Credit Sale" with DC number 15 returns
    ''' False. Delivery challans and returns always return True, and any other type returns False.
    ''' </summary>
    Function CheckUpdateStock() As Boolean
        CheckUpdateStock = False
        'Check Stock Voucher
        If LblTransactionType.Text = "Credit Purchase" Or LblTransactionType.Text = "Cash Purchase" Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = "Cash Sale" Or LblTransactionType.Text = SaleWholeSale Then
            If CmbDCNo.Text = "" Then
                CheckUpdateStock = True
            End If
        ElseIf LblTransactionType.Text = "Purchase Delivery Challan" Or LblTransactionType.Text = "Sale Delivery Challan" Then
            CheckUpdateStock = True
        ElseIf LblTransactionType.Text = "Purchase Return" Or LblTransactionType.Text = "Sale Return" Then
            CheckUpdateStock = True
        End If

    End Function
End Class
