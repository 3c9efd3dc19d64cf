' Builds a bill line by line and saves it. The entry boxes are priced by CalculateTotal whenever
' one of them is left. BtnAdd_Click then writes the boxes into a DGV1 row, either the row named by
' TxtRwNo or a new one, and sums column 28 into TxtTotalAmount. CalculateGrossAmount calls
' CalculatePer to reprice the percentage rows of DGVDis and DGVTax, then works out net, round off,
' gross and the amount in words. BtnSave1_Click writes the master row and rewrites the lines,
' charges and stock, setting the shared RwNo, TaxDis, SysBatchNo and Qty before each SaveRecord
' call.
Imports HPLib

Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Validates the item and quantity, backs tax out of the rate when Inclusive GST is ticked, and
    ''' checks stock and expiry. On a barcode read it merges into an existing line. It then writes
    ''' the entry boxes into DGV1 and recomputes the bill totals.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        'FOR ADD
        If TxtITemID.Text = "" Then
            MsgBox("Select Item", MsgBoxStyle.Critical, Me.Text)
            TxtITemID.Focus()
            Exit Sub
        End If

        ' Val gives 0 for blank or non-numeric text, so an empty quantity is refused along with
        ' anything below 0.01.
        If Val(TxtQty.Text) < 0.01 Then
            MsgBox("Enter Quantity", MsgBoxStyle.Critical, Me.Text)
            TxtQty.Focus()
            Exit Sub
        End If
        Dim Netamt As Double
        Dim Taxamt As Double
        Dim DisPer As Double
        Dim nAmount As Double
        Dim Stock As Double
        Dim Qty As Double
        ' With Inclusive GST the line boxes are rewritten to hold pre-tax figures, while TxtTotal
        ' keeps the typed rate times quantity.
        If ChkInclusiveGST.Checked = True Then
            'Function for calculate tax inclusive and exclusive
            If Val(TxtDisPer.Text) > 0 Then
                ' A discount percentage of zero or below counts as no discount.
                DisPer = Val(TxtDisPer.Text)
            Else
                DisPer = 0
            End If
            Qty = Val(TxtQty.Text)
            Dim TotalInclusiveAmount As Double = Val(TxtRate.Text) * Val(TxtQty.Text)
            ' Prices here already include tax, so the tax is taken back out using VAT% plus Exp%
            ' plus IGST% as the combined rate. For example, rate 118, qty 1, VAT 9 and Exp 9 gives
            ' 100 / 118 * 118 = 100 before tax.
            Dim InclusiveAmount As Double = 100 / (100 + Val(TxtExpPer.Text) + Val(TxtVATPer.Text) + Val(txtIGSTPer.Text)) * TotalInclusiveAmount
            Dim IGSTAmount As Double = InclusiveAmount * Val(txtIGSTPer.Text) / 100
            ' The rest of the tax portion is split evenly between the VAT and Exp fields whatever
            ' their separate percentages are. In the example above, 18 splits into 9 and 9.
            Dim OtherAmount1 As Double = (TotalInclusiveAmount - InclusiveAmount - IGSTAmount) / 2
            ' The stored rate is grossed back up by the discount, so it is the pre-discount,
            ' pre-tax rate. For example, a pre-tax amount of 90 with Dis % 10 and qty 1 gives 100
            ' / 90 * 90 = 100. Qty is at least 0.01 here because of the quantity check above.
            Dim NewRate As Double = (Val(100 / (100 - DisPer) * InclusiveAmount)) / Qty
            TxtRate.Text = Format(NewRate, "0.00")
            ' TxtAmount holds the pre-tax amount after discount, as CalculateTotal also leaves it.
            TxtAmount.Text = Format(InclusiveAmount, "0.00")
            txtIGST.Text = Format(IGSTAmount, "0.00")
            TxtVAT.Text = Format(OtherAmount1, "0.00")
            ' Exp takes the remainder, so the rounded parts add up to the line total.
            TxtExp.Text = Format(TotalInclusiveAmount - Val(TxtAmount.Text) - Val(txtIGST.Text) - Val(TxtVAT.Text), "0.00")

            ' The discount is rate times qty, read back from the rounded boxes, less the amount.
            ' In the example above that is 100 - 90 = 10.
            If Val(TxtDisPer.Text) > 0 Then
                nAmount = Val(Val(TxtRate.Text) * Val(TxtQty.Text)) - Val(TxtAmount.Text)
                TxtDiscount.Text = Format(nAmount, "0.00")
            Else
                TxtDiscount.Text = Format(0, "0.00")
            End If
            ' TxtTotal gets the inclusive line total, the typed rate times qty, without
            ' formatting.
            TxtTotal.Text = (TotalInclusiveAmount)
        End If

        'Check Update Stock
        Update_Stock = CheckUpdateStock()
        If Update_Stock = True Then
            ' Only a new line (TxtRwNo empty) is checked here. For outward stock ("O") the
            ' quantity may not exceed the item's total Qty in SysBatchWiseStock for the chosen
            ' godown. For example, two batches of 3 and 4 allow up to 7.
            If Trim(TxtRwNo.Text) = "" Then
                If StockUpdateFor = "O" Then
                    ' Single quotes in the godown name are doubled so the name stays one SQL
                    ' string literal.
                    Dim QrySalesStock As String = "Select sum(Qty) from SysBatchWiseStock where Item_ID=" & Val(TxtITemID.Text) & " and Godown='" & Replace(CmbGodown.Text, "'", "''") & "'"
                    Dim SalesStock As Double = Val(DBHandel.ViewSingleRecord(QrySalesStock))
                    If Val(TxtQty.Text) > SalesStock Then MsgBox("Stock Not Available!", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                End If
            End If
        End If

        'check date validation
        If TxtExpDate.Text <> "  /  /" Then
            ' The parts are cut from fixed positions of the mask text and passed to the Date
            ' constructor. Any exception it throws, as for a part out of range, is shown as an
            ' invalid expiry.
            Dim YearMon As String = Strings.Left(TxtExpDate.Text, 5)
            Dim Mon As Integer = Val(Strings.Left(YearMon, 2))
            Dim Year As Integer = Val(Strings.Right(YearMon, 2))
            Dim Day As Integer = Val(Strings.Right(TxtExpDate.Text, 4))
            Dim D As Date
            Try
                D = New Date(Day, Year, Mon)
            Catch ex As Exception
                MsgBox("Invalid Expiry Date", MsgBoxStyle.Critical, Me.Text)
                TxtExpDate.Focus()
                Exit Sub
            End Try
        End If

        ' ReadByBarcode is cleared at once, so only this add can merge into an existing line. The
        ' loop keeps the last row holding the same item id.
        If ReadByBarcode = True Then
            ReadByBarcode = False
            Dim nIndex As Integer = -1
            For i As Integer = 0 To DGV1.Rows.Count - 1
                If DGV1.Rows(i).Cells.Item(1).Value.ToString = TxtITemID.Text Then
                    nIndex = i
                End If
            Next

            ' A matching line is loaded back into the boxes and TxtRwNo is pointed at it. Its
            ' saved quantity is then raised by 1, replacing the typed one, so a repeated scan of a
            ' line with qty 2 makes it 3 instead of adding a line. CalculateTotal then reprices it
            ' from its rate and percentages.
            If nIndex > -1 Then
                With DGV1
                    TxtITemID.Text = .Rows(nIndex).Cells(1).Value.ToString
                    TxtItemCode.Text = .Rows(nIndex).Cells(2).Value.ToString
                    TxtBrandName.Text = .Rows(nIndex).Cells(3).Value.ToString
                    TxtItemName.Text = .Rows(nIndex).Cells(4).Value.ToString
                    TxtItemDesc.Text = .Rows(nIndex).Cells(5).Value.ToString
                    TxtItemType.Text = .Rows(nIndex).Cells(6).Value.ToString
                    TxtCompany.Text = .Rows(nIndex).Cells(7).Value.ToString
                    TxtPackingSize.Text = .Rows(nIndex).Cells(8).Value.ToString
                    TxtColour.Text = .Rows(nIndex).Cells(9).Value.ToString
                    TxtItemSize.Text = .Rows(nIndex).Cells(10).Value.ToString
                    TxtModel.Text = .Rows(nIndex).Cells(11).Value.ToString
                    TxtBatchNo.Text = .Rows(nIndex).Cells(12).Value.ToString
                    If .Rows(nIndex).Cells(13).Value.ToString <> "" Then
                        TxtExpDate.Text = Format(.Rows(nIndex).Cells(13).Value, "dd/MM/yyyy")
                    Else
                        ' A blank expiry cell becomes the empty mask text, so the write-back below
                        ' stores it as blank again.
                        TxtExpDate.Text = "  /  /"
                    End If
                    TxtQty.Text = .Rows(nIndex).Cells(14).Value.ToString
                    TxtUnit.Text = .Rows(nIndex).Cells(15).Value.ToString
                    TxtRate.Text = .Rows(nIndex).Cells(16).Value.ToString
                    TxtMRP.Text = .Rows(nIndex).Cells(17).Value.ToString
                    TxtAmount.Text = .Rows(nIndex).Cells(18).Value.ToString
                    TxtFreeQty.Text = .Rows(nIndex).Cells(19).Value.ToString
                    TxtDisPer.Text = .Rows(nIndex).Cells(20).Value.ToString
                    TxtDiscount.Text = .Rows(nIndex).Cells(21).Value.ToString
                    TxtVATPer.Text = .Rows(nIndex).Cells(22).Value.ToString
                    TxtVAT.Text = .Rows(nIndex).Cells(23).Value.ToString
                    TxtExpPer.Text = .Rows(nIndex).Cells(24).Value.ToString
                    TxtExp.Text = .Rows(nIndex).Cells(25).Value.ToString
                    txtIGSTPer.Text = .Rows(nIndex).Cells(26).Value.ToString
                    txtIGST.Text = .Rows(nIndex).Cells(27).Value.ToString
                    TxtTotal.Text = .Rows(nIndex).Cells(28).Value.ToString
                    TxtUNO.Text = .Rows(nIndex).Cells(29).Value.ToString
                    TxtSysBatchNo.Text = .Rows(nIndex).Cells(30).Value.ToString
                    TxtRwNo.Text = nIndex
                End With
                TxtQty.Text = Val(TxtQty.Text) + 1
                TxtTotal.Text = Format(CalculateTotal, "0.00")
            End If
        End If

        With DGV1
            Dim RwIndex As Integer
            ' An edited line is overwritten in place at its index. For inward stock ("I") with a
            ' known system batch, the quantity may not fall below what has already left that
            ' batch: the line's old qty minus the batch's current stock. For example, an old qty
            ' of 10 with 4 left in the batch means 6 went out, so a new qty under 6 is refused.
            If Trim(TxtRwNo.Text) <> "" Then
                RwIndex = Val(TxtRwNo.Text)
                If Update_Stock = True Then
                    If StockUpdateFor = "I" Then
                        If Val(TxtSysBatchNo.Text) > 0 Then
                            Dim Stck As Double = Val(DBHandel.ViewSingleRecord("Select Qty from SysBatchWiseStock where Item_ID=" & Val(TxtITemID.Text) & " and SysBatchNo=" & Val(TxtSysBatchNo.Text)))
                            ' Column 14 still holds the old quantity at this point, because the
                            ' row is only written further down.
                            Dim CanSell As Double = Val(DGV1.Rows.Item(RwIndex).Cells.Item(14).Value.ToString) - Stck
                            If Val(TxtQty.Text) < CanSell Then MsgBox("You Can not Decrese qty less than " & CanSell & ". Because another qty is sold.", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                        End If
                    End If
                End If
            Else
                .Rows.Add()
                ' A new line goes at the end, and its index is the last row.
                RwIndex = .Rows.Count - 1
            End If


            ' Column 0 is the 1-based serial shown to the user; DGV1_KeyDown renumbers it after a
            ' delete.
            .Rows(RwIndex).Cells(0).Value = RwIndex + 1

            ' Columns 1 to 30 use the same order as the Boxes array in DGV1_KeyDown and the
            ' barcode read-back above, so changing one order means changing all three. Cell 1
            ' (item id) and cell 12 (batch) are read by OutWard, 14 and 19 (qty, free qty) by the
            ' save, and 28 by the totals.
            .Rows(RwIndex).Cells(1).Value = TxtITemID.Text
            .Rows(RwIndex).Cells(2).Value = TxtItemCode.Text
            .Rows(RwIndex).Cells(3).Value = TxtBrandName.Text
            .Rows(RwIndex).Cells(4).Value = TxtItemName.Text

            .Rows(RwIndex).Cells(5).Value = TxtItemDesc.Text
            .Rows(RwIndex).Cells(6).Value = TxtItemType.Text
            .Rows(RwIndex).Cells(7).Value = TxtCompany.Text
            .Rows(RwIndex).Cells(8).Value = TxtPackingSize.Text
            .Rows(RwIndex).Cells(9).Value = TxtColour.Text
            .Rows(RwIndex).Cells(10).Value = TxtItemSize.Text
            .Rows(RwIndex).Cells(11).Value = TxtModel.Text
            .Rows(RwIndex).Cells(12).Value = TxtBatchNo.Text
            ' The empty mask is stored as an empty string, so the line has no expiry.
            If TxtExpDate.Text <> "  /  /" Then
                .Rows(RwIndex).Cells(13).Value = TxtExpDate.Text
            Else
                .Rows(RwIndex).Cells(13).Value = ""
            End If

            .Rows(RwIndex).Cells(14).Value = TxtQty.Text
            .Rows(RwIndex).Cells(15).Value = TxtUnit.Text
            .Rows(RwIndex).Cells(16).Value = TxtRate.Text
            .Rows(RwIndex).Cells(17).Value = TxtMRP.Text
            .Rows(RwIndex).Cells(18).Value = TxtAmount.Text
            .Rows(RwIndex).Cells(19).Value = TxtFreeQty.Text
            .Rows(RwIndex).Cells(20).Value = TxtDisPer.Text
            .Rows(RwIndex).Cells(21).Value = TxtDiscount.Text
            .Rows(RwIndex).Cells(22).Value = TxtVATPer.Text
            .Rows(RwIndex).Cells(23).Value = TxtVAT.Text
            .Rows(RwIndex).Cells(24).Value = TxtExpPer.Text
            .Rows(RwIndex).Cells(25).Value = TxtExp.Text
            .Rows(RwIndex).Cells(26).Value = txtIGSTPer.Text
            .Rows(RwIndex).Cells(27).Value = txtIGST.Text
            .Rows(RwIndex).Cells(28).Value = TxtTotal.Text
            .Rows(RwIndex).Cells(29).Value = TxtUNO.Text
            .Rows(RwIndex).Cells(30).Value = TxtSysBatchNo.Text

        End With
        ' Scrolls the grid so the last line is in view.
        DGV1.FirstDisplayedCell = DGV1.Item(1, (DGV1.RowCount - 1))
        ' The bill total is summed again from column 28 of every line rather than adjusted by the
        ' one line, so it matches the grid after both adds and edits.
        TxtTotalAmount.Text = ""
        TxtNetAmount.Text = ""
        TxtRwNo.Text = ""
        TxtPurcRate.Text = ""
        TxtSysBatchNo.Text = ""
        For i As Integer = 0 To DGV1.Rows.Count - 1
            TxtTotalAmount.Text = Format(Val(TxtTotalAmount.Text) + Val(DGV1.Rows(i).Cells(28).Value.ToString), "0.00")
        Next
        ' Net starts equal to the total; CalculateGrossAmount then applies the discount rows to
        ' it.
        TxtNetAmount.Text = Format(Val(TxtTotalAmount.Text), "0.00")

        ' The charge rows are repriced against the new total before net and gross are worked out.
        CalculatePer()
        CalculateGrossAmount()
        Call DBHandel.ClearForm(TableLayoutPanel2)
        ' The expiry box is set back to the empty mask, so the next line's checks treat it as
        ' having no date.
        TxtExpDate.Text = "  /  /"
        PanelSaleAnalysis.Visible = False
        PanelStock.Visible = False
        TxtITemID.Focus()
    End Sub

    ''' <summary>
    ''' Prices the line from the boxes: amount is qty times rate, and the discount is Dis % of that
    ''' amount. VAT, Exp and IGST are each their percentage of the amount less the rounded discount.
    ''' TxtAmount ends as the amount after discount, and the return value is that amount plus the
    ''' three taxes. For example, qty 2, rate 50, Dis 10%, VAT 9% and Exp 9% give a discount of 10,
    ''' taxes of 8.10 and 8.10, and a result of 106.20. The boxes are written as a side effect.
    ''' </summary>
    Private Function CalculateTotal() As Double
        'Function for Get Total
        Dim Dis As Double
        Dim Exp As Double
        Dim Tax As Double
        Dim Total As Double

        If ChkInclusiveGST.Checked = True Then
        Else
        End If

        Total = (Val(TxtQty.Text) * Val(TxtRate.Text))
        TxtAmount.Text = Format(Total, "0.00")

        ' Every branch writes its box, so amounts typed into TxtDiscount, TxtVAT or TxtExp are
        ' replaced from the percentages whenever this runs.
        If Val(TxtDisPer.Text) > 0 Then
            Dis = Total * Val(TxtDisPer.Text) / 100
            TxtDiscount.Text = Format(Dis, "0.00")
        Else
            TxtDiscount.Text = Format(0, "0.00")
        End If
        If Val(TxtVATPer.Text) > 0 Then
            ' Taxes are taken on the amount less the discount just worked out from TxtDisPer. For
            ' example, qty 2 at 50 with Dis % 10 and VAT 9% gives 9% of 90 = 8.10.
            Tax = ((Total - Val(TxtDiscount.Text)) * Val(TxtVATPer.Text)) / 100
            TxtVAT.Text = Format(Tax, "0.00")
        Else
            TxtVAT.Text = Format(0, "0.00")
        End If

        If Val(TxtExpPer.Text) > 0 Then
            Exp = ((Total - Val(TxtDiscount.Text)) * Val(TxtExpPer.Text)) / 100
            TxtExp.Text = Format(Exp, "0.00")
        Else
            TxtExp.Text = Format(0, "0.00")
        End If

        If Val(txtIGSTPer.Text) > 0 Then
            Exp = ((Total - Val(TxtDiscount.Text)) * Val(txtIGSTPer.Text)) / 100
            txtIGST.Text = Format(Exp, "0.00")
        Else
            txtIGST.Text = Format(0, "0.00")
        End If
        ' This is the amount stored in grid column 18 for the line.
        TxtAmount.Text = Format((Total - (Val(TxtDiscount.Text))), "0.00")
        ' In the example above this is 100 + 8.10 + 8.10 - 10 = 106.20.
        Total = Total + Val(TxtVAT.Text) + Val(TxtExp.Text) + Val(txtIGST.Text) - Val(TxtDiscount.Text)
        Return Total

    End Function

    ''' <summary>
    ''' This handler and the other Leave handlers on the line boxes each reprice the line the same
    ''' way, so TxtTotal follows whichever value was edited last.
    ''' </summary>
    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRate.Leave

        TxtTotal.Text = Format(CalculateTotal, "0.00")
    End Sub

    Private Sub TxtDisPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDisPer.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtDiscount_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtDiscount.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtVATPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVATPer.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtVAT_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtVAT.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtExpPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExpPer.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtExp_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtExp.Leave

        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotal.Leave
        ' Totals under 1 leave the rate unchanged.
        If Val(TxtTotal.Text) < 1 Then Exit Sub
        ' This solves for the rate that gives the typed total. Every part of CalculateTotal grows
        ' in step with the rate when discount and taxes are given as percentages. For example,
        ' rate 100 with a computed total of 118 and a typed total of 236 gives rate 200.
        ' CalculateTotal also rewrites the fields from the old rate first. A total of 0 at the old
        ' rate, as with no rate yet, has nothing to scale, and the rate is left unchanged.
        Dim CurTotal As Double = CalculateTotal()
        If CurTotal = 0 Then Exit Sub
        Dim Rate As Double = (Val(TxtTotal.Text) * Val(TxtRate.Text)) / CurTotal
        TxtRate.Text = Format(Rate, "0.00")
        ' Focus goes to BtnAdd so the line can be added at the solved rate.
        BtnAdd.Focus()
    End Sub

    ''' <summary>
    ''' The tax panel's amount is the taxable (txttaxAmt) plus its percentage, with the percentage
    ''' part rounded to two places first. For example, taxable 1000 at 18 gives 180 and an amount of
    ''' 1180. A percentage of zero or below leaves TxtAmt as typed.
    ''' </summary>
    Private Sub TxtPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPer.Leave

        Dim amt As Double
        If Val(TxtPer.Text) > 0 Then
            amt = Format((Val(txttaxAmt.Text)) * Val(TxtPer.Text) / 100, "0.00")
            TxtAmt.Text = Format(amt + Val(txttaxAmt.Text), "0.00")
        Else
        End If

    End Sub

    ''' <summary>
    ''' Enter in the amount box commits the panel's entry to the grid chosen by TaxFor. An empty
    ''' name instead closes the panel without adding anything and moves focus on.
    ''' </summary>
    Private Sub TxtAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmt.KeyPress

        If e.KeyChar = Chr(13) Then
            If CmbTax.Text = "" Then
                CmbTax.SelectedIndex = -1
                CmbOn.SelectedIndex = -1
                TxtPer.Text = ""
                TxtAmt.Text = ""
                PanelTaxes.Visible = False
                If TaxFor = "DIS" Then
                    e.Handled = True
                    BtnTaxAdd.Focus()
                End If
                If TaxFor = "TAX" Then
                    e.Handled = True
                    CmbSalesMan.Focus()
                End If
                Exit Sub
            End If
            ' The +/- choice is required because SignedTotal and CalculatePer add "+" rows and
            ' subtract every other row.
            If CmbOn.Text = "" Then
                MsgBox("Select Tax On", MsgBoxStyle.Critical, Me.Text)
                CmbOn.Focus()
                Exit Sub
            End If
            If CmbPM.Text = "" Then
                MsgBox("Select Plus / Minus", MsgBoxStyle.Critical, Me.Text)
                TxtPer.Text = ""
                CmbPM.Focus()
                Exit Sub

            End If

            ' An empty TxtRowNo appends a row; otherwise that row index is overwritten.
            ' BtnTaxAdd_Click and BtnDisAdd_Click both clear TxtRowNo, so entries opened from them
            ' are appended.
            Dim RwIndex As Integer = 0
            If TxtRowNo.Text <> "" Then
                RwIndex = Val(TxtRowNo.Text)
            End If
            If TaxFor = "TAX" Then
                With DGVTax
                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        RwIndex = .Rows.Count - 1
                    End If
                    .Rows(RwIndex).Cells(0).Value = CmbTax.Text
                    .Rows(RwIndex).Cells(1).Value = CmbOn.Text
                    .Rows(RwIndex).Cells(2).Value = CmbPM.Text
                    .Rows(RwIndex).Cells(3).Value = Format(Val(txttaxAmt.Text), "0.00")
                    .Rows(RwIndex).Cells(4).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(RwIndex).Cells(5).Value = Format(Val(TxtAmt.Text), "0.00")
                    ' An empty column 6 (UENO) on the last row is given an empty string, so later
                    ' reads of Cells(6).Value.ToString do not meet Nothing.
                    If .Rows(.Rows.Count - 1).Cells(6).Value = Nothing Then .Rows(.Rows.Count - 1).Cells(6).Value = ""
                End With
            ElseIf TaxFor = "DIS" Then
                With DGVDis
                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        RwIndex = .Rows.Count - 1
                    End If
                    .Rows(RwIndex).Cells(0).Value = CmbTax.Text
                    .Rows(RwIndex).Cells(1).Value = CmbOn.Text
                    .Rows(RwIndex).Cells(2).Value = CmbPM.Text
                    .Rows(RwIndex).Cells(3).Value = Format(Val(txttaxAmt.Text), "0.00")
                    .Rows(RwIndex).Cells(4).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(RwIndex).Cells(5).Value = Format(Val(TxtAmt.Text), "0.00")
                    If .Rows(.Rows.Count - 1).Cells(6).Value = Nothing Then .Rows(.Rows.Count - 1).Cells(6).Value = ""
                End With

            End If
            ' Net and gross are recomputed so the new or changed row counts at once.
            CalculateGrossAmount()

            CmbTax.SelectedIndex = -1
            CmbOn.SelectedIndex = -1
            TxtPer.Text = ""
            TxtAmt.Text = ""
            PanelTaxes.Visible = False

            If TaxFor = "DIS" Then BtnDisAdd.Focus()
            If TaxFor = "TAX" Then BtnTaxAdd.Focus()
        End If
    End Sub

    ''' <summary>
    ''' A fixed tax or discount (no taxable, FrmFixTaxes) is taken on the base its On names: the
    ''' total, the net so far (for a tax, the net after all discounts), the gross so far, or the
    ''' amount of an earlier row of that name.
    ''' </summary>
    Private Sub CalculatePer()
        ' Discount rows are worked before tax rows, because a tax on Net Amount needs the signed
        ' sum of the discounts. For example, with a total of 1000 and a "-" discount of 10% on
        ' Total Amount (100), a tax of 5% on Net Amount is 45. A later tax of 2% on Gross Amount
        ' then takes 2% of 945, which is 18.90.
        For Each G As DataGridView In {DGVDis, DGVTax}
            ' SoFar is the running base: the total (for taxes, the total plus the signed
            ' discounts), plus the signed amount of each row above the current one.
            Dim SoFar As Double = Val(TxtTotalAmount.Text) + If(G Is DGVTax, SignedTotal(DGVDis), 0)
            For i As Integer = 0 To G.Rows.Count - 1
                Dim TaxOn As String = G.Rows(i).Cells(1).Value.ToString
                ' For a discount row "Net Amount" is not singled out, so it takes SoFar, the total
                ' with the discount rows above it.
                Dim Base As Double = If(TaxOn = "Total Amount", Val(TxtTotalAmount.Text), If(TaxOn = "Net Amount" And G Is DGVTax, Val(TxtTotalAmount.Text) + SignedTotal(DGVDis), SoFar))
                For j As Integer = 0 To i - 1
                    ' When an earlier row's name equals this row's On, that row's amount becomes
                    ' the base; if several earlier rows match, the last one wins.
                    If G.Rows(j).Cells(0).Value.ToString = TaxOn Then Base = Val(G.Rows(j).Cells(5).Value.ToString)
                Next
                CalculatePerRow(G, i, Base)
                ' The row's amount after CalculatePerRow is added to the base. A row it left
                ' unchanged, with a percentage of zero or below, still counts with its typed
                ' amount.
                SoFar += If(G.Rows(i).Cells(2).Value.ToString = "+", 1, -1) * Val(G.Rows(i).Cells(5).Value.ToString)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Net = total with the DGVDis rows, gross = net with the DGVTax rows plus the round off, which
    ''' rounds to whole rupees unless it is typed by hand.
    ''' </summary>
    Private Sub CalculateGrossAmount()
        ' The percentage rows are repriced first, so net and gross use current amounts.
        CalculatePer()
        TxtNetAmount.Text = Format(Val(TxtTotalAmount.Text) + SignedTotal(DGVDis), "0.00")
        Dim Gross As Double = Val(TxtNetAmount.Text) + SignedTotal(DGVTax)
        ' Automatic round off moves gross to the nearest whole number, with halves going up. For
        ' example, 1234.50 gives 0.50 and 1235.00, while 1234.49 gives -0.49. With manual round
        ' off ticked, the typed value is kept and added.
        If Not ChkManualRoundOff.Checked Then TxtRoundOf.Text = Format(Math.Round(Gross, MidpointRounding.AwayFromZero) - Gross, "0.00")
        TxtGrossAmount.Text = Format(Gross + Val(TxtRoundOf.Text), "0.00")
        TxtAmtInText.Text = AmountInWords(Val(TxtGrossAmount.Text), Country.India, True, True)
    End Sub

    ''' <summary>
    ''' For the DGVDis and DGVTax of this form and FrmTranPesticide: 0 name, 1 On, 2 +/-, 3 taxable,
    ''' 4 GST %, 5 amount, 6 UENO. As in the tax panel (TxtPer_Leave), the amount is the taxable plus
    ''' its percentage; SaveTable1 books column 3 as taxable and 5 less 3 as GST. A row with no
    ''' taxable (a fixed tax or discount) is its percentage of Base.
    ''' </summary>
    Friend Shared Sub CalculatePerRow(ByVal G As DataGridView, ByVal i As Integer, Optional ByVal Base As Double = 0)
        ' A percentage of zero or below leaves the amount as it is. For example, taxable 1000 at
        ' 18 gives 1180, and a row with no taxable at 5% of a base of 900 gives 45. The method is
        ' Shared and touches only the grid it is given.
        With G.Rows(i)
            If Val(.Cells(4).Value.ToString) <= 0 Then Exit Sub
            If Val(.Cells(3).Value.ToString) = 0 Then .Cells(5).Value = Format(Base * Val(.Cells(4).Value.ToString) / 100, "0.00") : Exit Sub
            .Cells(5).Value = Format(Val(.Cells(3).Value.ToString) * (1 + Val(.Cells(4).Value.ToString) / 100), "0.00")
        End With
    End Sub

    ''' <summary>
    ''' The sum of column 5, where a "+" row adds and any other row subtracts.
    ''' </summary>
    Friend Shared Function SignedTotal(ByVal G As DataGridView) As Double
        ' SignedTotal is the function's own return variable, starting at 0, so an empty grid gives
        ' 0. For example, rows "+" 45 and "-" 100 give -55.
        For Each R As DataGridViewRow In G.Rows
            SignedTotal += If(R.Cells(2).Value.ToString = "+", 1, -1) * Val(R.Cells(5).Value.ToString)
        Next
    End Function


    ''' <summary>
    ''' Saving needs an account and at least one line.
    ''' </summary>
    Private Sub BtnSave1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave1.Click
        If TxtAcID.Text = "" Then
            MsgBox("Select Account", MsgBoxStyle.Critical, Me.Text)
            BtnAccount.Focus()
            Exit Sub
        End If
        If DGV1.RowCount < 1 Then
            MsgBox("Select Items!", MsgBoxStyle.Critical, Me.Text)
            TxtITemID.Focus()
            Exit Sub
        End If
        ' A new bill takes its numbers at save time, so bills saved since the form opened are counted.
        If UPD = False Then GenrateNextNo()
        Update_Stock = CheckUpdateStock()
        ' The master row, found by the bill's UTNO, is saved first with UPD passed on. The child
        ' rows below are deleted and written again under the same UTNO.
        SaveRecord("Select * from TransactionMast where UTNO=" & Val(TxtUniqTNO.Text), UPD, 1, Me)
        ' Lines, charges and stock of the bill are written again from the grids on every save.
        ExecuteCmd("Delete from TransactionDetail where UTNO=" & Val(TxtUniqTNO.Text))
        ExecuteCmd("Delete from TransactionTaxes where UTNO=" & Val(TxtUniqTNO.Text))
        ' Stock rows of this bill are found by entry type and UTNO; quotes in the type are doubled
        ' for the SQL literal.
        ExecuteCmd("Delete from ItemStock where TrEntryType='" & Replace(LblTransactionType.Text, "'", "''") & "' and TrEntryNo=" & Val(TxtUniqTNO.Text))
        ' RwNo is the shared row index: each loop sets it before its SaveRecord call, and
        ' SaveOutWard reads DGV1.Rows(RwNo) through it.
        For RwNo = 0 To DGV1.RowCount - 1
            SaveRecord("Select * from TransactionDetail", False, 2, Me)
        Next
        ' TaxDis is set before each group of table-3 saves to mark whether the rows come from the
        ' discount grid or the tax grid.
        TaxDis = "DIS"
        For RwNo = 0 To DGVDis.RowCount - 1
            SaveRecord("Select * from TransactionTaxes", False, 3, Me)
        Next
        TaxDis = "TAX"
        For RwNo = 0 To DGVTax.RowCount - 1
            SaveRecord("Select * from TransactionTaxes", False, 3, Me)
        Next
        ' Outward stock books qty (table 4) and free qty (table 5) batch by batch through OutWard;
        ' a free qty of 0 books nothing because OutWard stops when nothing is left. Other stock
        ' writes one table-4 row per line, and a table-5 row only when free qty is above 0.
        If Update_Stock = True Then
            For RwNo = 0 To DGV1.RowCount - 1
                If StockUpdateFor = "O" Then
                    SaveOutWard(Val(DGV1.Rows(RwNo).Cells(14).Value.ToString), 4)
                    SaveOutWard(Val(DGV1.Rows(RwNo).Cells(19).Value.ToString), 5)
                Else
                    SaveRecord("Select * from ItemStock", False, 4, Me)
                    If Val(DGV1.Rows(RwNo).Cells(19).Value.ToString) > 0 Then SaveRecord("Select * from ItemStock", False, 5, Me)
                End If
            Next
        End If
        If Update_Ac = True Then UpdateAccount()
        UpdateLog(IIf(UPD, "UPDATE", "INSERT"), LblTransactionType.Text, TxtUniqTNO.Text)
        ' SMS and WhatsApp are sent only when their flags are 1, with placeholders filled by
        ' MessageText.
        If SMSReq = 1 Then SendSMS(Val(TxtAcID.Text), MessageText(SMSMessage), DTPDate.Value)
        If WHReq = 1 Then SendWhatsapp(TxtAcID.Text, MessageText(WHMessage))
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        PrintAfterSave()
        ' After printing, the grid is cleared and the load handler runs again so the form starts a
        ' new bill.
        ReturnValue = ""
        DGV1.Rows.Clear()
        FrmTransaction_Load(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Books NewQty of row RwNo out of stock through SaveTable4 or 5, batch by batch as OutWard gives them.
    ''' </summary>
    Private Sub SaveOutWard(ByVal NewQty As Double, ByVal TableNo As Integer)
        ' The callback sets the shared SysBatchNo and Qty before each SaveRecord, so each batch
        ' portion is saved as its own ItemStock row. Cell 30 is the line's system batch.
        OutWard(DGV1.Rows(RwNo), 30, CmbGodown.Text, NewQty, Sub(B, Q)
            SysBatchNo = B : Qty = Q
            SaveRecord("Select * from ItemStock", False, TableNo, Me)
        End Sub)
    End Sub

    ''' <summary>
    ''' Hands Book each batch and quantity that NewQty of Row's item takes out of Godown: the batch
    ''' chosen in cell BatchCell (or else the godown's batch named as the line's batch in cell 12)
    ''' first, then the other batches of the item in the godown in entry order, and what is left
    ''' to the chosen batch. FrmTranPesticide books its lines this way too.
    ''' </summary>
    Friend Shared Sub OutWard(ByVal Row As DataGridViewRow, ByVal BatchCell As Integer, ByVal Godown As String, ByVal NewQty As Double, ByVal Book As Action(Of Integer, Double))
        ' OleDb binds ? placeholders by position, so the parameters must be added in the order
        ' Item_ID then Godown. Rows come in SrNo order, which is the entry order the split
        ' follows.
        Dim Da As New OleDb.OleDbDataAdapter("Select Qty, SysBatchNo, Batch_No from SysBatchWiseStock where Item_ID=? and Godown=? Order By SrNo", Cnstr)
        Da.SelectCommand.Parameters.AddWithValue("@Item_ID", Val(Row.Cells(1).Value.ToString))
        Da.SelectCommand.Parameters.AddWithValue("@Godown", Godown)
        Dim Ds As New DataSet
        Da.Fill(Ds, "Tbl1")
        ' A BatchCell value of 0 means no batch was chosen. The first godown row whose Batch_No
        ' equals the line's batch text (cell 12) then supplies it, and once Batch is non-zero
        ' later rows do not change it.
        Dim Batch As Integer = Val(Row.Cells(BatchCell).Value.ToString)
        For Each R As DataRow In Ds.Tables("Tbl1").Rows
            If Batch = 0 AndAlso R("Batch_No").ToString = Row.Cells(12).Value.ToString Then Batch = Val(R("SysBatchNo").ToString)
        Next
        ' The first pass (True) takes from the chosen batch and the second from the others in SrNo
        ' order, each taking the smaller of what is left and the batch's Qty. For example, needing
        ' 10 with the chosen batch holding 4 and others holding 3 and 5 books 4, 3 and 3.
        For Each Chosen As Boolean In {True, False}
            For Each R As DataRow In Ds.Tables("Tbl1").Rows
                If NewQty <= 0 Then Exit Sub
                If (Val(R("SysBatchNo").ToString) = Batch) = Chosen Then
                    Dim Qty As Double = Math.Min(NewQty, Val(R("Qty").ToString))
                    Book(Val(R("SysBatchNo").ToString), Qty)
                    NewQty = NewQty - Qty
                End If
            Next
        Next
        ' Any quantity left after all batches is booked to the chosen batch. When none was chosen
        ' or matched, Batch is 0 and the remainder is booked with system batch 0.
        If NewQty > 0 Then Book(Batch, NewQty)
    End Sub

    ''' <summary>
    ''' The message of SMS_WH_SETTING with its placeholders filled from this bill.
    ''' </summary>
    Private Function MessageText(ByVal Msg As String) As String
        ' String.Replace is case-sensitive, so the placeholders must be written exactly as here.
        Return Msg.Replace("[CompanyName]", ValidCompName).Replace("[customer]", TxtAccountName.Text).Replace("[TB]", TxtTNo.Text).Replace("[TM]", TxtGrossAmount.Text)
    End Function

    ''' <summary>
    ''' Opens the panel for a tax row. Tax names come from the purchase or sale tax accounts
    ''' depending on AcUpdateFor, and the On choices are Net Amount and Gross Amount. TaxFor tells
    ''' the panel's Enter handler to write to DGVTax.
    ''' </summary>
    Private Sub BtnTaxAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaxAdd.Click
        TxtRowNo.Text = ""
        If AcUpdateFor = "P" Then
            AddCombo("Select Account_Name from AcForTaxQuery where TrType='PURCHASE'", CmbTax, "")
        Else
            AddCombo("Select Account_Name from AcForTaxQuery where TrType='SALE'", CmbTax, "")
        End If
        CmbOn.Items.Clear()
        CmbOn.Items.Add("Net Amount")
        CmbOn.Items.Add("Gross Amount")
        CmbOn.SelectedIndex = 0
        CmbPM.SelectedIndex = 0
        txttaxAmt.Text = ""
        TaxFor = "TAX"
        PanelTaxes.Visible = True
        CmbTax.Focus()
    End Sub

    ''' <summary>
    ''' Opens the panel for a discount row, with a free-typed name (the list is emptied) and the On
    ''' choices Total Amount and Net Amount.
    ''' </summary>
    Private Sub BtnDisAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisAdd.Click
        TxtRowNo.Text = ""
        CmbTax.Items.Clear()
        CmbTax.Text = ""
        CmbOn.Items.Clear()
        CmbOn.Items.Add("Total Amount")
        CmbOn.Items.Add("Net Amount")
        CmbOn.SelectedIndex = 0
        CmbPM.SelectedIndex = 0
        txttaxAmt.Text = ""
        TaxFor = "DIS"
        PanelTaxes.Visible = True
        CmbTax.Focus()
    End Sub

    Private Sub BtnTaxClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaxClose.Click
        PanelTaxes.Visible = False
    End Sub

    Private Sub txttaxAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txttaxAmt.KeyPress
        OnlyNumeric(sender, e)
    End Sub

    ''' <summary>
    ''' One handler serves both charge grids through sender. Gross is recomputed after the prompt
    ''' whether or not the row was removed.
    ''' </summary>
    Private Sub DGVTax_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVTax.KeyDown, DGVDis.KeyDown
        If e.KeyCode = Keys.Delete AndAlso sender.CurrentRow IsNot Nothing Then
            If MsgBox("Are you sure to Delete this Tax!", MsgBoxStyle.YesNo, Me.Text) = vbYes Then sender.Rows.RemoveAt(sender.CurrentRow.Index)
            CalculateGrossAmount()
        End If
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' F2 takes the line back into the entry row; BtnAdd writes it over the same line (TxtRwNo).
        If e.KeyCode = Keys.F2 AndAlso DGV1.CurrentRow IsNot Nothing Then
            ' Index 0 is Nothing for the serial column, so each box's index equals its DGV1 column
            ' and the loop starts at 1.
            Dim Boxes() As Control = {Nothing, TxtITemID, TxtItemCode, TxtBrandName, TxtItemName, TxtItemDesc, TxtItemType, TxtCompany, TxtPackingSize, TxtColour, TxtItemSize, TxtModel, TxtBatchNo, TxtExpDate, TxtQty, TxtUnit, TxtRate, TxtMRP, TxtAmount, TxtFreeQty, TxtDisPer, TxtDiscount, TxtVATPer, TxtVAT, TxtExpPer, TxtExp, txtIGSTPer, txtIGST, TxtTotal, TxtUNO, TxtSysBatchNo}
            For c As Integer = 1 To 30
                Boxes(c).Text = DGV1.CurrentRow.Cells(c).Value.ToString
            Next
            ' With Inclusive GST the rate box takes the rate with tax (total / qty), as it was typed,
            ' so BtnAdd gives the line its total again.
            If ChkInclusiveGST.Checked Then TxtRate.Text = Val(TxtTotal.Text) / Val(TxtQty.Text)
            ' TxtRwNo makes the next BtnAdd overwrite this line instead of appending.
            TxtRwNo.Text = DGV1.CurrentRow.Index
            TxtQty.Focus()
        End If
        ' After removing the line, serials are renumbered from 1 and the total is summed again
        ' from column 28 before net and gross are recomputed.
        If e.KeyCode = Keys.Delete AndAlso DGV1.CurrentRow IsNot Nothing Then
            If MsgBox("Are you sure to Delete this Item!", MsgBoxStyle.YesNo, Me.Text) <> vbYes Then Exit Sub
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            TxtTotalAmount.Text = ""
            For i As Integer = 0 To DGV1.Rows.Count - 1
                DGV1.Rows(i).Cells(0).Value = i + 1
                TxtTotalAmount.Text = Format(Val(TxtTotalAmount.Text) + Val(DGV1.Rows(i).Cells(28).Value.ToString), "0.00")
            Next
            CalculateGrossAmount()
        End If
    End Sub

    Private Sub DGVStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVStock.KeyDown
        ' Enter picks a batch from the stock panel: its purchase rate, batch number and expiry
        ' (when present). For outward stock it also fills the system batch id that OutWard takes
        ' first.
        If e.KeyCode = Keys.Enter Then
            If DGVStock.RowCount < 1 Then Exit Sub
            TxtPurcRate.Text = DGVStock.CurrentRow.Cells(2).Value.ToString
            TxtBatchNo.Text = DGVStock.CurrentRow.Cells(4).Value.ToString
            If DGVStock.CurrentRow.Cells(5).Value.ToString <> "" Then TxtExpDate.Text = DGVStock.CurrentRow.Cells(5).Value.ToString
            If StockUpdateFor = "O" Then TxtSysBatchNo.Text = DGVStock.CurrentRow.Cells(7).Value.ToString
            e.Handled = True
            PanelStock.Visible = False
            TxtQty.Focus()
        End If
    End Sub

    Private Sub TxtAcID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAcID.TextChanged
        ' The account's closing balance is shown as of the bill date.
        LblAcBal.Text = Format(GetAcClBal(Val(TxtAcID.Text), DTPDate.Value), "0.00")
        ' The account's open orders and challans are offered for this bill.
        Dim TrType As String = IIf(AcUpdateFor = "P", "Purchase", "Sale")
        ' The type string becomes, for example, "Sale Order" or "Purchase Delivery Challan" for
        ' the two lists.
        AddCombo("Select TNO from TransactionMast where Tr_Type='" & TrType & " Order' and Ac_ID=" & Val(TxtAcID.Text) & " Order By TNO", CmbOrderNo, "")
        AddCombo("Select TNO from TransactionMast where Tr_Type='" & TrType & " Delivery Challan' and Ac_ID=" & Val(TxtAcID.Text) & " Order By TNO", CmbDCNo, "")
    End Sub

    Private Sub CmbOrderNo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbOrderNo.SelectedIndexChanged, CmbDCNo.SelectedIndexChanged
        ' Nothing is imported while a saved bill is being edited or when the text is empty.
        If sender.Text = "" Or UPD = True Then Exit Sub
        Dim TrType As String = IIf(AcUpdateFor = "P", "Purchase", "Sale") & IIf(sender Is CmbOrderNo, " Order", " Delivery Challan")
        Dim DR As DataRow = ViewRecord("Select UTNO, TrDate from TransactionMast where Tr_Type='" & TrType & "' and TNO=" & Val(sender.Text))
        If IsNothing(DR) Then Exit Sub
        ' The lines, charges and taxes of the order or challan are taken into this bill as new lines;
        ' the bill keeps its own number, date and reference.
        Dim No As String = sender.Text
        ' The typed number and the bill's date are kept aside because DisplayRecord loads the
        ' source document over the form; both are put back afterwards.
        Dim TrDate As Date = DTPDate.Value
        ReturnValue = DR("UTNO").ToString
        DisplayRecord()
        sender.Text = No
        DTPDate.Value = TrDate
        If sender Is CmbOrderNo Then TxtOrderDate.Text = Format(DR("TrDate"), "dd/MM/yyyy") Else TxtDCDate.Text = Format(DR("TrDate"), "dd/MM/yyyy")
        BtnPrint.Visible = False
        ' UPD is set to False and a new number is generated, so saving creates a new bill. The UNO
        ' and UENO columns are blanked so the copied rows are saved as new rows.
        UPD = False
        TxtRefNo.Text = ""
        For i As Integer = 0 To DGV1.Rows.Count - 1
            DGV1.Rows(i).Cells(29).Value = ""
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
        ' FrmTRPrintTo clears TransactionType on closing; a save after printing reloads the form from it.
        TransactionType = LblTransactionType.Text
    End Sub

    Private Sub LnkAnotherDetails_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkAnotherDetails.LinkClicked
        PanelOtherDetail.Visible = True
        PanelOtherDetail.BringToFront()
        TxtPartyAddress.Focus()
    End Sub

    Private Sub BtnReturn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnReturn.Click
        PanelOtherDetail.Visible = False
    End Sub

    Private Sub LastBill_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LastBill.Click
        ' Shows the bill of this type with the highest UTNO.
        dg1.DataSource = GridSet("Select TNO, TrDate, Ac_Name, GrossAmount from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "' and UTNO=(Select Max(UTNO) from TransactionMast where Tr_Type='" & Replace(LblTransactionType.Text, "'", "''") & "')")
        PanelLastBill.Visible = True
        PanelLastBill.BringToFront()
    End Sub

    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        PanelLastBill.Visible = False
    End Sub

    Private Sub TxtRoundOf_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRoundOf.Leave
        CalculateGrossAmount()
    End Sub

    Private Sub txtIGSTPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIGSTPer.Leave
        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    ''' <summary>
    ''' The bill's item type brings the fixed discounts and taxes set for this document type and
    ''' that item type (Admin > Fix Taxes Setting). A saved bill's own rows are loaded after it.
    ''' </summary>
    Private Sub CmbItemType_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbItemType.SelectedIndexChanged
        DGVDis.Rows.Clear()
        DGVTax.Rows.Clear()
        For Each R As DataRow In GridSetParam("Select * from FixTaxes where TaxDisFor=? and ItemType=? Order By SrNo", LblTransactionType.Text, CmbItemType.Text).Rows
            Dim G As DataGridView = If(R("TaxDIs").ToString = "DIS", DGVDis, DGVTax)
            G.Rows.Add(R("Particular").ToString, R("ParticularOn").ToString, R("PM").ToString, "0.00", Format(Val(R("Per").ToString), "0.00"), Format(Val(R("Amount").ToString), "0.00"), "")
        Next
        CalculateGrossAmount()
    End Sub

    Private Sub TxtPurcRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPurcRate.TextChanged, TxtRate.TextChanged
        ' Both labels follow the purchase and sale rate boxes, and their change handler refreshes
        ' the profit percentage.
        LblPRate.Text = TxtPurcRate.Text
        LblSRate.Text = TxtRate.Text
    End Sub

    Private Sub LblPRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles LblPRate.TextChanged, LblSRate.TextChanged
        ' Profit is worked out on purchase rate. For example, purchase 80 and sale 100 give 25.00;
        ' a purchase rate of 0 leaves the label as it is.
        If Val(LblPRate.Text) > 0 Then LblProfitPer.Text = Format((Val(LblSRate.Text) - Val(LblPRate.Text)) * 100 / Val(LblPRate.Text), "0.00")
    End Sub

    Private Sub CmbArea_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbArea.Enter
        LblAddAreaTip.Visible = True
    End Sub

    Private Sub CmbArea_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbArea.Leave
        LblAddAreaTip.Visible = False
    End Sub

    Private Sub CmbSalesMan_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.Enter
        LblAddTip.Visible = True
    End Sub

    Private Sub CmbSalesMan_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbSalesMan.Leave
        LblAddTip.Visible = False
    End Sub

    ''' <summary>
    ''' Ctrl+A, as the tips say: a new area through the general master, a new salesman through the
    ''' employee account master; the list is filled again and the new entry chosen.
    ''' </summary>
    Private Sub CmbArea_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles CmbArea.KeyDown, CmbSalesMan.KeyDown
        ' SuppressKeyPress keeps the A from being typed into the combo.
        If Not (e.Control And e.KeyCode = Keys.A) Then Exit Sub
        e.SuppressKeyPress = True
        Dim Sql As String = IIf(sender Is CmbArea, "Select Area from AreaMast Order By Area", "Select Account_Name from AcMaster where Under='Employee Account' Order By Account_Name")
        AddCombo(Sql, sender, "")
        ' Items are captured before the dialog, so after refilling, any item not in this list is
        ' taken as new; if there are several, the last one is selected.
        Dim Before As New List(Of Object)(CType(sender, ComboBox).Items.Cast(Of Object))
        If sender Is CmbArea Then
            GlobalData.GenMaster = "Area"
            FrmGenMast.ShowDialog()
        Else
            ' A form open as an MDI child is closed first, because ShowDialog cannot show an MDI
            ' child.
            If FrmAcMaster.IsMdiChild = True Then FrmAcMaster.Close()
            GlobalData.AcMastType = "Employee"
            FrmAcMaster.ShowDialog()
        End If
        AddCombo(Sql, sender, "")
        For Each It As Object In sender.Items
            If Not Before.Contains(It) Then sender.SelectedItem = It
        Next
    End Sub

    ''' <summary>
    ''' With Barcode ticked the item box takes a scanned item code (GetItemInfo then adds the item);
    ''' without it the box is read-only and Enter opens the item search.
    ''' </summary>
    Private Sub ChkBarcode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkBarcode.CheckedChanged
        TxtITemID.ReadOnly = Not ChkBarcode.Checked
        TxtITemID.Text = ""
        TxtITemID.Focus()
    End Sub

    ''' <summary>
    ''' A scanned item code (what BarCodePrint prints) brings its item. The search's id comes with
    ''' GetItemInfo, which sets this box to the ReturnValue it reads.
    ''' </summary>
    Private Sub TxtITemID_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtITemID.TextChanged
        ' The lookup is skipped when Barcode is off, the box is empty, or the box already holds
        ' ReturnValue, which stops it running again when GetItemInfo writes the id into the box.
        If ChkBarcode.Checked = False Or TxtITemID.Text = "" Or TxtITemID.Text = GlobalData.ReturnValue Then Exit Sub
        Dim Dt As DataTable = GridSetParam("Select ITEM_ID from ItemMast where Item_Code=?", TxtITemID.Text)
        If Dt.Rows.Count = 0 Then Exit Sub
        GlobalData.ReturnValue = Dt.Rows(0)(0).ToString
        GetItemInfo()
    End Sub

    Private Sub TxtQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.TextChanged
        ' Only typing in the box reprices the line; quantities set by code, as in the barcode
        ' merge, do not trigger it.
        If TxtQty.Focused Then TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    ''' <summary>
    ''' An amount typed with no GST % is all taxable.
    ''' </summary>
    Private Sub TxtAmt_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtAmt.TextChanged
        If TxtAmt.Focused And Val(TxtPer.Text) = 0 Then txttaxAmt.Text = TxtAmt.Text
    End Sub

    Private Sub TxtRoundOf_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRoundOf.TextChanged
        ' Typing a round off updates gross directly; leaving the box runs the full recalculation.
        If TxtRoundOf.Focused Then TxtGrossAmount.Text = Format(Val(TxtNetAmount.Text) + SignedTotal(DGVTax) + Val(TxtRoundOf.Text), "0.00")
    End Sub

    Private Sub TxtGrossAmount_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtGrossAmount.TextChanged
        TxtAmtInText.Text = AmountInWords(Val(TxtGrossAmount.Text), Country.India, True, True)
    End Sub

    ''' <summary>
    ''' The saved bill of this type with the number in TxtTNo is opened.
    ''' </summary>
    Private Sub TxtTNo_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTNo.Leave
        ' Looking up a number only happens while entering a new bill.
        If UPD = True Then Exit Sub
        Dim Dt As DataTable = GridSetParam("Select UTNO from TransactionMast where Tr_Type=? and TNO=?", LblTransactionType.Text, Val(TxtTNo.Text))
        If Dt.Rows.Count = 0 Then Exit Sub
        ReturnValue = Dt.Rows(0)(0).ToString
        DisplayRecord()
    End Sub

    ''' <summary>
    ''' Prints the saved bill as its type's Full Page Setting says (ReportPrintingSettingNew), through
    ''' FrmTRPrintTo's print paths; None or no setting prints nothing.
    ''' </summary>
    Private Sub PrintAfterSave()
        ' PrintA4, PrintA4Half and ReceiptSize are checked separately, so more than one print may
        ' run. TransactionType is set again afterwards, as in BtnPrint_Click.
        Dim Dt As DataTable = GridSetParam("Select * from ReportPrintingSettingNew where ObjName=?", LblTransactionType.Text)
        If Dt.Rows.Count = 0 Then Exit Sub
        FrmTRPrintTo.LblTrNo.Text = TxtUniqTNO.Text
        FrmTRPrintTo.LblTransactionType.Text = LblTransactionType.Text
        If Val(Dt.Rows(0)("PrintA4").ToString) = 1 Then FrmTRPrintTo.BtnFullPage_Click(Nothing, Nothing)
        If Val(Dt.Rows(0)("PrintA4Half").ToString) = 1 Then FrmTRPrintTo.BtnHalfPage_Click(Nothing, Nothing)
        If Val(Dt.Rows(0)("ReceiptSize").ToString) = 1 Then FrmTRPrintTo.recPrint()
        FrmTRPrintTo.Dispose()
        TransactionType = LblTransactionType.Text
    End Sub

End Class
