Imports System.Data.OleDb
Imports HPLib

Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only GetItemInfo writes this field in the code shown here. It sets it to True on the barcode
    ''' path, just before it clicks the add button in code.
    ''' </summary>
    Dim ReadByBarcode As Boolean
    ''' <summary>
    ''' Saving the account lines replaces any earlier ones. CalAcValue first rebuilds DGVAc. The old
    ''' Ledger rows for this reference and entry type are then deleted, and each DGVAc row is
    ''' inserted as a new Ledger row.
    ''' </summary>
    Private Sub UpdateAccount()
        CalAcValue()

        Dim Sql As String
        ' The delete matches on both RefNo and EntryType, so saving the same transaction again
        ' does not stack duplicate lines. TxtUniqTNO is placed without quotes, so it must hold
        ' numeric text for the statement to parse.
        Sql = "Delete from Ledger where RefNo=" & TxtUniqTNO.Text & " and EntryType='" & Replace(LblTransactionType.Text, "'", "''") & "'"
        DBHandel.ExecuteCmd(Sql)

        Dim EntryNo As Integer
        ' EntryNo is read once, so every row inserted by this call shares it. SrNo numbers the
        ' rows from 1.
        EntryNo = DBHandel.NextNo("Select Max(EntryNo) from Ledger")
        Sql = "Select * from Ledger"
        ' The command builder derives the insert command from this select, which lets da.Update
        ' write the new rows. Filling the table also gives it the Ledger schema that NewRow needs.
        Dim da As New OleDbDataAdapter(Sql, DBHandel.Cnstr)
        Dim R1 As OleDbCommandBuilder
        R1 = New OleDbCommandBuilder(da)
        Dim ds As New DataSet
        da.Fill(ds, "Ledger")
        Dim nr As DataRow

        'DGVAc Ac Table
        'AcID-0,AcType-1,DRAmt-2,CrAmt-3
        Dim i As Integer
        ' DGVAc columns are read by position: 0 is the account ID, 2 is the debit and 3 is the
        ' credit, in the order CalAcValue builds them.
        For i = 0 To DGVAc.Rows.Count - 1
            nr = ds.Tables("Ledger").NewRow
            nr("EntryNo") = EntryNo
            nr("SrNo") = i + 1
            nr("ManualNo") = TxtRefNo.Text
            nr("EntryType") = LblTransactionType.Text
            nr("EntryDate") = DTPDate.Value
            nr("RefNo") = TxtUniqTNO.Text
            nr("AC_ID") = DGVAc.Rows(i).Cells(0).Value

            ' A non-empty debit cell decides the row. A positive value stays a debit. Zero or a
            ' negative value becomes a credit of its absolute value. For example, "-18" gives CR
            ' 18 and DR 0.
            If DGVAc.Rows(i).Cells(2).Value.ToString <> "" Then
                If Val(DGVAc.Rows(i).Cells(2).Value.ToString) > 0 Then
                    nr("DR") = Val(DGVAc.Rows(i).Cells(2).Value.ToString)
                    nr("CR") = 0
                Else
                    nr("CR") = Math.Abs(Val(DGVAc.Rows(i).Cells(2).Value.ToString))
                    nr("DR") = 0
                End If
            Else
                ' When the debit cell is empty, the credit cell is used the same way. A negative
                ' credit becomes a debit. Zero in both cells still inserts a row with DR 0 and CR
                ' 0.
                If Val(DGVAc.Rows(i).Cells(3).Value.ToString) > 0 Then
                    nr("CR") = Val(DGVAc.Rows(i).Cells(3).Value.ToString)
                    nr("DR") = 0
                Else
                    nr("DR") = Math.Abs(Val(DGVAc.Rows(i).Cells(3).Value.ToString))
                    nr("CR") = 0
                End If
            End If

            nr("Narration") = LblTransactionType.Text & " No:" & TxtTNo.Text
            nr("IsClere") = "YES"
            ds.Tables("Ledger").Rows.Add(nr)
        Next
        ' Only the rows added in the loop are new in the DataSet, so Update sends only inserts.
        da.Update(ds, "Ledger")
    End Sub
    ''' <summary>
    ''' The transaction type decides which account groups are added to GlobalData.AcUnder before the
    ''' search dialog opens. Cash Purchase and Cash Sale add both Cash-in-hand and Sundry Debtors. A
    ''' type that matches none of the lists adds nothing.
    ''' </summary>
    Private Sub BtnAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAccount.Click
        If LblTransactionType.Text = "Purchase Order" Or LblTransactionType.Text = "Purchase Delivery Challan" _
            Or LblTransactionType.Text = "Credit Purchase" Or LblTransactionType.Text = "Purchase Return" Then
            GlobalData.AcUnder.Add("Sundry Creditors")
        End If

        If LblTransactionType.Text = "Sale Order" Or LblTransactionType.Text = "Sale Delivery Challan" _
            Or LblTransactionType.Text = "Quotation" Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = "Sale Return" _
            Or LblTransactionType.Text = SaleWholeSale Then
            GlobalData.AcUnder.Add("Sundry Debtors")
        End If

        If LblTransactionType.Text = "Cash Purchase" Or LblTransactionType.Text = "Cash Sale" Then
            GlobalData.AcUnder.Add("Cash-in-hand")
            GlobalData.AcUnder.Add("Sundry Debtors")
        End If
        FrmAcSearch.ShowDialog()

        ' The search dialog reports the chosen account through GlobalData.ReturnValue. An empty
        ' value clears the account boxes.
        If GlobalData.ReturnValue <> "" Then
            TxtAcID.Text = GlobalData.ReturnValue
            ' The name, address and area come from three separate lookups. Each one places the ID
            ' without quotes, so it must be numeric.
            TxtAccountName.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcID.Text)

            ' The party name is filled only when it is empty, so a name the user typed is kept.
            If TxtPartyName.Text = "" Then
                TxtPartyName.Text = TxtAccountName.Text
            End If

            TxtPartyAddress.Text = DBHandel.ViewSingleRecord("Select Detailed_Address from AcMaster where Ac_ID=" & TxtAcID.Text)
            CmbArea.Text = DBHandel.ViewSingleRecord("Select Area from AcMaster where Ac_ID=" & TxtAcID.Text)
        Else
            TxtAcID.Text = ""
            TxtAccountName.Text = ""
        End If
        ' ReturnValue is cleared so a later dialog does not see this account ID.
        GlobalData.ReturnValue = ""
        SendKeys.Send("{Tab}")
    End Sub
    ''' <summary>
    ''' The item ID is taken from GlobalData.ReturnValue, which the item search dialog sets before
    ''' the key handlers call this method. The method fills the item boxes and picks a rate by
    ''' transaction type. It then either shows the stock batches or, in barcode mode, adds the item
    ''' at once with quantity 1.
    ''' </summary>
    Private Sub GetItemInfo()
        Dim I As Integer
        Dim Sql As String
        Dim DR As DataRow
        DR = DBHandel.ViewRecord("Select * from ItemMast where ITEM_ID=" & GlobalData.ReturnValue)
        ' When no item row is found, the boxes keep their old values, but the stock query below
        ' still runs with the same ID.
        If Not IsNothing(DR) Then
            TxtITemID.Text = GlobalData.ReturnValue
            TxtItemCode.Text = DR("Item_Code").ToString
            TxtBrandName.Text = DR("Brand_Name").ToString
            TxtItemName.Text = DR("Item_Name").ToString
            TxtItemDesc.Text = DR("Item_Description").ToString
            TxtItemType.Text = DR("Item_Type").ToString
            TxtCompany.Text = DR("Company_Name").ToString
            TxtPackingSize.Text = DR("Packing_Size").ToString
            TxtColour.Text = DR("Colour").ToString
            TxtItemSize.Text = DR("ItemSize").ToString
            TxtModel.Text = DR("ModelNo").ToString
            TxtUnit.Text = DR("Unit").ToString
            TxtMRP.Text = DR("MRP").ToString
            ' An empty IGST percentage shows as 0.
            txtIGSTPer.Text = IIf(DR("IGSTPer").ToString = "", 0, DR("IGSTPer").ToString)

            ' Quotation always uses MRP. Each sale type uses its own rate unless that rate is
            ' below 0.01, in which case it falls back to MRP; an empty rate gives Val 0 and so
            ' uses MRP. Any other type leaves TxtRate unchanged.
            If LblTransactionType.Text = "Quotation" Then
                TxtRate.Text = DR("MRP").ToString
            End If
            If LblTransactionType.Text = "Cash Sale" Then
                If Val(DR("Cash_Sale_Rate").ToString) < 0.01 Then
                    TxtRate.Text = DR("MRP").ToString
                Else
                    TxtRate.Text = DR("Cash_Sale_Rate").ToString
                End If
            End If
            If LblTransactionType.Text = "Credit Sale" Then
                If Val(DR("Credit_Sale_Rate").ToString) < 0.01 Then
                    TxtRate.Text = DR("MRP").ToString
                Else
                    TxtRate.Text = DR("Credit_Sale_Rate").ToString
                End If
            End If
            If LblTransactionType.Text = SaleWholeSale Then
                If Val(DR("WholeSale_Rate").ToString) < 0.01 Then
                    TxtRate.Text = DR("MRP").ToString
                Else
                    TxtRate.Text = DR("WholeSale_Rate").ToString
                End If
            End If

            ' Discount, VAT and expense percentages are loaded only when their boxes are in use.
            ' Val turns an empty value into 0.
            If DIS_Visible = True Then
                TxtDisPer.Text = Val(DR("Disc_in_Per").ToString)
            End If
            If VAT_Visible = True Then
                TxtVATPer.Text = Val(DR("Vat_in_Per").ToString)
            End If
            If EXP_Visible = True Then
                TxtExpPer.Text = Val(DR("Exp_in_Per").ToString)
            End If
        End If
        DR = Nothing
        If ChkBarcode.Checked = False Then
            If UseStockAnalisys Then
                ' The batches are listed for this item in the chosen godown, in SrNo order. The
                ' first batch supplies the default purchase rate, batch number and expiry date.
                Sql = "Select Transaction_Date,Qty,Rate,Narration,Batch_No,ExpiryDate,Godown,SysBatchNo from SysBatchWiseStock where Item_ID=" & GlobalData.ReturnValue & " and Godown='" & _
               Replace(CmbGodown.Text, "'", "''") & "' Order By SrNo"
                DGVStock.DataSource = DBHandel.GridSet(Sql)
                PanelStock.Visible = True
                If DGVStock.RowCount > 0 Then
                    DGVStock.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
                    DGVStock.Columns(1).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(2).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    DGVStock.Columns(1).DefaultCellStyle.ForeColor = Color.Red
                    DGVStock.Columns(2).DefaultCellStyle.ForeColor = Color.Blue

                    ' Cell indexes follow the select list: 1 is Qty, 2 is Rate, 4 is Batch_No, 5
                    ' is ExpiryDate and 7 is SysBatchNo.
                    TxtPurcRate.Text = DGVStock.Rows(0).Cells(2).Value.ToString
                    TxtBatchNo.Text = DGVStock.Rows(0).Cells(4).Value.ToString
                    ' An empty expiry date leaves TxtExpDate as it was.
                    If DGVStock.Rows(0).Cells(5).Value.ToString <> "" Then
                        TxtExpDate.Text = DGVStock.Rows(0).Cells(5).Value.ToString
                    End If
                    ' SysBatchNo is copied only for the listed return and sale types.
                    If LblTransactionType.Text = "Purchase Return" Or LblTransactionType.Text = "Sale Delivery Challan" Or LblTransactionType.Text = "Cash Sale" _
                        Or LblTransactionType.Text = "Credit Sale" Or LblTransactionType.Text = SaleWholeSale Or LblTransactionType.Text = "Sale Return" Then
                        TxtSysBatchNo.Text = DGVStock.Rows(0).Cells(7).Value.ToString
                    End If

                    ' The current stock is the sum of Qty over all listed batches. For example,
                    ' rows of 10 and -3 give 7.
                    Dim Qty As Double
                    Qty = 0
                    For I = 0 To DGVStock.RowCount - 1
                        Qty = Qty + Val(DGVStock.Rows(I).Cells(1).Value.ToString)
                    Next
                    LblCrStock.Text = Qty
                End If
                ' The sale analysis panel appears only when the rate box is visible and both
                ' profit analysis flags are set.
                If TxtRate.Visible = True Then
                    If UseProfitAnalisys Then
                        If GlobalData.ProfitAnalisysFromDB Then
                            PanelSaleAnalysis.Visible = True
                        End If
                    End If
                End If
                ' Focus moves to the stock grid so the user can pick a batch.
                DGVStock.Focus()
            Else
                SendKeys.Send("{Tab}")
            End If
        Else
            ' In barcode mode each scan adds one unit at once. The total is formatted to two
            ' decimals before the add button is clicked in code.
            ReadByBarcode = True
            TxtQty.Text = "1"
            TxtTotal.Text = Format(CalculateTotal(), "0.00")
            BtnAdd.PerformClick()
        End If

        ' ReturnValue is cleared on every path through this method, found or not.
        GlobalData.ReturnValue = ""
    End Sub
    ''' <summary>
    ''' In barcode mode, Ctrl+Enter opens the item search; plain Enter is handled by the KeyPress
    ''' handler only when barcode mode is off. The search runs only while TxtRowNo is empty. When
    ''' stock is updated, a godown is required first.
    ''' </summary>
    Private Sub TxtITemID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtITemID.KeyDown
        If ChkBarcode.Checked = True Then
            If e.Control = True And e.KeyCode = Keys.Enter Then
                If TxtRowNo.Text = "" Then
                    If Update_Stock Then
                        If CmbGodown.Text = "" Then
                            MsgBox("Select Godown!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                            CmbGodown.Focus()
                            Exit Sub
                        End If
                    End If
                    ' GlobalData.ItemType passes the chosen item type to the search dialog and is
                    ' cleared once the dialog closes.
                    GlobalData.ItemType = CmbItemType.Text
                    FrmItemSearch.ShowDialog()
                    GlobalData.ItemType = ""
                    ' If no item is chosen, focus moves to the salesman box, then the cash box,
                    ' then the save button, whichever is the first one visible.
                    If GlobalData.ReturnValue <> "" Then
                        GetItemInfo()
                    ElseIf CmbSalesMan.Visible = True Then
                        CmbSalesMan.Focus()
                    ElseIf TxtCash.Visible = True Then
                        TxtCash.Focus()
                    Else
                        BtnSave1.Focus()
                    End If
                    ' This covers the cancel path, where GetItemInfo is not called to clear the
                    ' value.
                    GlobalData.ReturnValue = ""
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' This handler repeats the KeyDown logic for the plain Enter key when barcode mode is off.
    ''' </summary>
    Private Sub TxtITemID_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtITemID.KeyPress
        If ChkBarcode.Checked = False Then
            If e.KeyChar = Chr(13) Then
                If TxtRowNo.Text = "" Then
                    If Update_Stock Then
                        If CmbGodown.Text = "" Then
                            MsgBox("Select Godown!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Me.Text)
                            CmbGodown.Focus()
                            Exit Sub
                        End If
                    End If
                    GlobalData.ItemType = CmbItemType.Text
                    FrmItemSearch.ShowDialog()
                    GlobalData.ItemType = ""
                    If GlobalData.ReturnValue <> "" Then
                        GetItemInfo()
                    ElseIf CmbSalesMan.Visible = True Then
                        CmbSalesMan.Focus()
                    ElseIf TxtCash.Visible = True Then
                        TxtCash.Focus()
                    Else
                        BtnSave1.Focus()
                    End If
                    GlobalData.ReturnValue = ""
                End If
            End If
        End If
    End Sub

End Class
