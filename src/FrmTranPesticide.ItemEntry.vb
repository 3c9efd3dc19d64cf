' Item entry for a pesticide transaction form. Picking a party fills its account boxes, and
' picking an item from the search dialog (or by barcode) fills its details, rates and percentages.
' It can also show the item's batch-wise stock in the chosen godown. The search dialogs hand back
' their choice through ReturnValue, which each handler reads after the dialog closes and then
' clears. UpdateAccount rewrites this document's ledger rows from the DGVAc grid: it deletes the
' old rows and inserts new ones.
Imports HPLib.DBHandel

Partial Public Class FrmTranPesticide
    Inherits System.Windows.Forms.Form

    Dim Qty As Double
    Dim SysBatchNo As Integer
    ''' <summary>
    ''' Set True in GetItemInfo when barcode mode adds the picked item at once with a quantity of 1.
    ''' </summary>
    Dim ReadByBarcode As Boolean
    ''' <summary>
    ''' A transaction type name compared alongside the fixed names below; it is not assigned in this
    ''' code.
    ''' </summary>
    Dim SaleWholeSale As String
    ''' <summary>
    ''' This flag and the next two decide whether GetItemInfo copies the item's stored VAT, discount
    ''' and expense percentages into the entry boxes.
    ''' </summary>
    Public Shared VAT_Visible As Boolean
    Public Shared DIS_Visible As Boolean
    Public Shared EXP_Visible As Boolean
    ''' <summary>
    ''' When True, picking an item (outside barcode mode) shows its batch-wise stock panel instead
    ''' of tabbing on.
    ''' </summary>
    Public Shared UseStockAnalisys As Boolean
    Public Shared UseProfitAnalisys As Boolean
    ''' <summary>
    ''' When True, the item search refuses to open until a godown is chosen.
    ''' </summary>
    Public Shared Update_Stock As Boolean
    Public Shared Update_Ac As Boolean
    Public Shared AcUpdateFor As String = "P"

    Friend WithEvents TxtPartyAddress As System.Windows.Forms.TextBox
    Friend WithEvents CmbArea As System.Windows.Forms.ComboBox
    Friend WithEvents ChkBarcode As System.Windows.Forms.CheckBox
    Friend WithEvents TxtRefNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtPartyName As System.Windows.Forms.TextBox
    Friend WithEvents txtMRK As System.Windows.Forms.TextBox

    ''' <summary>
    ''' CalAcValue runs before the grid is read. The old ledger rows are deleted, and then one new
    ''' row is built per DGVAc row. All new rows share one EntryNo and are numbered 1, 2, 3 in SrNo.
    ''' </summary>
    Private Sub UpdateAccount()

        Dim CmdString As String

        CalAcValue()

        'Delete of Ledger Table: only this document's rows, as other documents and vouchers share RefNo numbers
        ExecuteCmdParam("Delete from Ledger where RefNo=? and EntryType=?", Val(TxtUniqTNO.Text), LblTransactionType.Text)

        'End of Deleting Ledger Table

        Dim cb As System.Data.OleDb.OleDbCommandBuilder
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim ds As System.Data.DataSet
        Dim dr As DataRow
        Dim I1 As Integer

        Dim EntryNo As Integer

        ' A single new EntryNo covers the whole posting, so SrNo is what tells its rows apart.
        EntryNo = NextNo("Select Max(EntryNo) from Ledger")

        ' The whole Ledger table is filled so that NewRow gets its schema and the command builder
        ' can generate the insert command.
        CmdString = "Select * from Ledger"
        da = New System.Data.OleDb.OleDbDataAdapter(CmdString, Cnstr)
        cb = New System.Data.OleDb.OleDbCommandBuilder(da)
        ds = New DataSet()
        da.Fill(ds, "Ledger")


        For I1 = 0 To DGVAc.Rows.Count - 1
            dr = ds.Tables("Ledger").NewRow

            dr("EntryNo") = EntryNo
            dr("SrNo") = I1 + 1
            dr("ManualNo") = TxtRefNo.Text
            dr("EntryType") = LblTransactionType.Text
            dr("EntryDate") = Me.DTPDate.Value
            dr("RefNo") = TxtUniqTNO.Text
            dr("AC_ID") = DGVAc.Rows(I1).Cells(0).Value

            ' A non-blank column 2 wins over column 3. A positive column 2 value is a debit and a
            ' negative one becomes a credit of its absolute value. Column 3 is read the other way
            ' round. For example, column 2 "-250" gives CR 250 and DR 0, and a blank column 2 with
            ' column 3 "-40" gives DR 40 and CR 0. A value of 0 gives 0 on both sides.
            If DGVAc.Rows(I1).Cells(2).Value.ToString <> "" Then
                If Val(DGVAc.Rows(I1).Cells(2).Value.ToString) > 0 Then
                    dr("DR") = Val(DGVAc.Rows(I1).Cells(2).Value.ToString)
                    dr("CR") = 0
                Else
                    dr("CR") = Math.Abs(Val(DGVAc.Rows(I1).Cells(2).Value.ToString))
                    dr("DR") = 0
                End If
            Else
                If Val(DGVAc.Rows(I1).Cells(3).Value.ToString) > 0 Then
                    dr("CR") = Val(DGVAc.Rows(I1).Cells(3).Value.ToString)
                    dr("DR") = 0
                Else
                    dr("DR") = Math.Abs(Val(DGVAc.Rows(I1).Cells(3).Value.ToString))
                    dr("CR") = 0
                End If
            End If

            ' Narration shows the visible transaction number (TxtTNo), while RefNo holds
            ' TxtUniqTNO, which the delete above matches on.
            dr("Narration") = Me.LblTransactionType.Text + " No:" + Me.TxtTNo.Text
            dr("IsClere") = "YES"
            ds.Tables("Ledger").Rows.Add(dr)
        Next

        ' The new rows reach the database only at this call; the delete above has already run by
        ' then.
        da.Update(ds, "Ledger")


    End Sub

    ''' <summary>
    ''' The account groups offered by the search depend on the transaction type. Cash Purchase and
    ''' Cash Sale offer both cash and debtors, and types not named here add no group.
    ''' </summary>
    Private Sub BtnAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccount.Click

        If LblTransactionType.Text = "Purchase Order" Or LblTransactionType.Text = "Purchase Delivery Challan" Or LblTransactionType.Text = "Credit Purchase" _
            Or LblTransactionType.Text = "Purchase Return" Then
            AcUnder.Add("Sundry Creditors")
        End If
        If LblTransactionType.Text = "Sale Order" Or LblTransactionType.Text = "Sale Delivery Challan" Or LblTransactionType.Text = "Quotation" Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = "Sale Return" Or LblTransactionType.Text = SaleWholeSale Then
            AcUnder.Add("Sundry Debtors")
        End If
        If LblTransactionType.Text = "Cash Purchase" Or LblTransactionType.Text = "Cash Sale" Then
            AcUnder.Add("Cash-in-hand")
            AcUnder.Add("Sundry Debtors")
        End If

        FrmAcSearch.ShowDialog()
        ' On a pick, id, name, address and area come from AcMaster. Party name is copied only when
        ' blank, so a typed name is kept. On cancel only the id and name are cleared.
        If ReturnValue <> "" Then
            TxtAcID.Text = ReturnValue
            TxtAccountName.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcID.Text))
            If TxtPartyName.Text = "" Then
                TxtPartyName.Text = TxtAccountName.Text
            End If
            TxtPartyAddress.Text = ViewSingleRecord("Select Detailed_Address from AcMaster where Ac_ID=" & Val(TxtAcID.Text))
            CmbArea.Text = ViewSingleRecord("Select Area from AcMaster where Ac_ID=" & Val(TxtAcID.Text))
        Else
            TxtAcID.Text = ""
            TxtAccountName.Text = ""
        End If
        ' Clearing ReturnValue keeps a later dialog from seeing this choice; Tab then moves focus
        ' on.
        ReturnValue = ""
        SendKeys.Send("{Tab}")

    End Sub

    Private Sub GetItemInfo()

        Dim dr As DataRow

        ' Only items whose EntryType is 'Pesticide' are found; an unknown id leaves every box as
        ' it was.
        dr = ViewRecord("Select * from ItemMast where EntryType = 'Pesticide' and ITEM_ID=" & Val(ReturnValue))
        If Not IsNothing(dr) Then
            ' TxtITemID_TextChanged fills the item's own boxes for this id.
            TxtITemID.Text = ReturnValue

            TxtMRP.Text = dr("MRP").ToString
            If LblTransactionType.Text = "Quotation" Then
                TxtRate.Text = dr("MRP").ToString
            End If

            ' For Pesticide Sale and Credit Sale, the credit sale rate is used unless it is below
            ' 0.01, in which case MRP is used. For example, a rate of 0 falls back to MRP.
            ' Quotation always uses MRP, and other types leave TxtRate unchanged.
            If LblTransactionType.Text = "Pesticide Sale" Then
                If Val(dr("Credit_Sale_Rate").ToString) < 0.01 Then
                    TxtRate.Text = dr("MRP").ToString
                Else
                    TxtRate.Text = dr("Credit_Sale_Rate").ToString
                End If
            End If
            If LblTransactionType.Text = "Credit Sale" Then
                If Val(dr("Credit_Sale_Rate").ToString) < 0.01 Then
                    TxtRate.Text = dr("MRP").ToString
                Else
                    TxtRate.Text = dr("Credit_Sale_Rate").ToString
                End If
            End If

            ' Val turns a blank stored percentage into 0.
            If DIS_Visible = True Then
                TxtDisPer.Text = Val(dr("Disc_in_Per").ToString)
            End If

            If VAT_Visible = True Then
                TxtVATPer.Text = Val(dr("Vat_in_Per").ToString)
            End If

            If EXP_Visible = True Then
                TxtExpPer.Text = Val(dr("Exp_in_Per").ToString)
            End If


        End If
        dr = Nothing

        If ChkBarcode.Checked = False Then

            If UseStockAnalisys = True Then

                Dim CmdString As String

                ' The item's batches in the chosen godown, ordered by SrNo; single quotes in the
                ' godown name are doubled to keep the SQL literal intact.
                CmdString = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & Val(ReturnValue) & " and Godown='" + CmbGodown.Text.Replace("'", "''") + "' Order By SrNo"

                Me.DGVStock.DataSource = GridSet(CmdString)
                Me.PanelStock.Visible = True
                If DGVStock.RowCount > 0 Then
                    Me.DGVStock.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Me.DGVStock.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    Me.DGVStock.Columns(1).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    Me.DGVStock.Columns(2).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    Me.DGVStock.Columns(1).DefaultCellStyle.ForeColor = Color.Red
                    Me.DGVStock.Columns(2).DefaultCellStyle.ForeColor = Color.Blue
                    ' The first batch, the lowest SrNo, supplies the default purchase rate and
                    ' batch number. Its expiry is copied only when not blank.
                    TxtPurcRate.Text = DGVStock.Rows(0).Cells(2).Value.ToString
                    TxtBatchNo.Text = DGVStock.Rows(0).Cells(4).Value.ToString

                    If DGVStock.Rows(0).Cells(5).Value.ToString <> "" Then
                        TxtExpDate.Text = DGVStock.Rows(0).Cells(5).Value.ToString
                    End If
                    ' Only these types link the line to the first batch's system batch number.
                    If LblTransactionType.Text = "Purchase Return" Or LblTransactionType.Text = "Sale Delivery Challan" Or LblTransactionType.Text = "Cash Sale" Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = SaleWholeSale Or LblTransactionType.Text = "Sale Return" Then
                        TxtSysBatchNo.Text = DGVStock.Rows(0).Cells(7).Value.ToString
                    End If

                    ' Current stock is the sum of Qty over all listed batches. For example, rows
                    ' of 10, -3 and 5 show 12.
                    Dim StockQty As Double
                    StockQty = 0
                    Dim I As Integer
                    For I = 0 To DGVStock.RowCount - 1
                        StockQty = StockQty + Val(DGVStock.Rows(I).Cells(1).Value.ToString)
                    Next
                    LblCrStock.Text = StockQty
                End If

                ' The profit panel needs a visible rate box, profit analysis switched on and the
                ' GlobalData flag all at once.
                If TxtRate.Visible = True Then
                    If UseProfitAnalisys = True Then
                        If GlobalData.ProfitAnalisysFromDB = True Then
                            PanelSaleAnalysis.Visible = True
                        End If
                    End If
                End If
                DGVStock.Focus()
            Else
                SendKeys.Send("{Tab}")
            End If ' If UseStockAnalisys = True Then
        Else
            ' In barcode mode each pick becomes a one-unit line. The total is worked out with
            ' CalculateTotal, shown to two decimals, and the line is added through BtnAdd without
            ' further input.
            ReadByBarcode = True
            TxtQty.Text = "1"
            TxtTotal.Text = Format(CalculateTotal(), "0.00")
            BtnAdd.PerformClick()
        End If
        ReturnValue = ""

    End Sub


    ''' <summary>The item's own boxes (code, name, MRK, unit...) for the pesticide item whose id is put
    ''' in the box; a cleared box or another id leaves them.</summary>
    Private Sub TxtITemID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtITemID.TextChanged
        ' Val keeps the query numeric: "12a" gives 12 and a blank box gives 0.
        Dim dr As DataRow = ViewRecord("Select * from ItemMast where EntryType = 'Pesticide' and ITEM_ID=" & Val(TxtITemID.Text))
        If IsNothing(dr) Then Exit Sub
        TxtItemCode.Text = dr("Item_Code").ToString
        TxtBrandName.Text = dr("Brand_Name").ToString
        TxtItemName.Text = dr("Item_Name").ToString
        TxtItemDesc.Text = dr("Item_Description").ToString
        TxtItemType.Text = dr("Item_Type").ToString
        TxtCompany.Text = dr("Company_Name").ToString
        txtMRK.Text = dr("MRK_BY").ToString
        TxtPackingSize.Text = dr("Packing_Size").ToString
        TxtColour.Text = dr("Colour").ToString
        TxtItemSize.Text = dr("ItemSize").ToString
        TxtModel.Text = dr("ModelNo").ToString
        TxtUnit.Text = dr("Unit").ToString
    End Sub

    ''' <summary>
    ''' In barcode mode the search opens only on Ctrl+Enter, and only while TxtRowNo is blank; the
    ''' KeyPress handler covers plain Enter when barcode mode is off.
    ''' </summary>
    Private Sub TxtITemID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtITemID.KeyDown
        If ChkBarcode.Checked = True Then
            If e.Control And e.KeyCode = Keys.Enter Then
                If TxtRowNo.Text = "" Then
                    If Update_Stock = True Then
                        ' A godown is required first, because the stock lookup in GetItemInfo
                        ' filters by godown.
                        If CmbGodown.Text = "" Then
                            MsgBox("Select Godown!", MsgBoxStyle.Critical, Me.Text)
                            CmbGodown.Focus()
                            Exit Sub
                        End If
                    End If

                    FrmItemSearchPesticide.ShowDialog()
                    ' ItemType is cleared after the dialog so it does not carry over to the next
                    ' search.
                    ItemType = ""
                    If ReturnValue <> "" Then
                        GetItemInfo()
                    Else
                        If CmbSalesMan.Visible = True Then
                            CmbSalesMan.Focus()
                        Else
                            If TxtCash.Visible = True Then
                                TxtCash.Focus()
                            Else
                                BtnSave1.Focus()
                            End If
                        End If
                    End If
                    ReturnValue = ""
                End If

            End If
        End If
    End Sub

    ''' <summary>
    ''' Same flow as the KeyDown handler, triggered by plain Enter (Chr(13)) when barcode mode is
    ''' off.
    ''' </summary>
    Private Sub TxtITemID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtITemID.KeyPress
        If ChkBarcode.Checked = False Then
            If e.KeyChar = Chr(13) Then
                If TxtRowNo.Text = "" Then
                    If Update_Stock = True Then
                        If CmbGodown.Text = "" Then
                            MsgBox("Select Godown!", MsgBoxStyle.Critical, Me.Text)
                            CmbGodown.Focus()
                            Exit Sub
                        End If
                    End If

                    FrmItemSearchPesticide.ShowDialog()
                    ItemType = ""
                    If ReturnValue <> "" Then
                        GetItemInfo()
                    Else
                        If CmbSalesMan.Visible = True Then
                            CmbSalesMan.Focus()
                        Else
                            If TxtCash.Visible = True Then
                                TxtCash.Focus()
                            Else
                                BtnSave1.Focus()
                            End If
                        End If
                    End If
                    ReturnValue = ""
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Any type not listed, such as orders, quotations or Pesticide Sale, gives False. For example,
    ''' a Cash Sale with CmbDCNo "5" gives False, while a blank CmbDCNo gives True.
    ''' </summary>
    Function CheckUpdateStock() As Boolean
        ' Bills move stock unless they name a delivery challan; challans and returns always do.
        Select Case LblTransactionType.Text
            Case "Credit Purchase", "Cash Purchase", "Credit Sale", "Cash Sale", SaleWholeSale
                Return CmbDCNo.Text = ""
            Case "Purchase Delivery Challan", "Sale Delivery Challan", "Purchase Return", "Sale Return"
                Return True
        End Select
        Return False
    End Function
End Class
