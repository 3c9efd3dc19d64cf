' Handles entry of item lines and of tax and discount rows on a pesticide transaction form,
' keeping every figure in text boxes and grids. BtnAdd_Click checks the line fields, can turn a
' GST-inclusive price into a pre-tax one, checks stock, and writes the fields into a DGV1 row. It
' then sums the line totals into TxtTotalAmount, recomputes the discount and tax rows through
' CalculatePer, and rolls them into TxtGrossAmount through CalculateGrossAmount. The Leave
' handlers of the line fields recompute the line through CalculateTotal. TxtAmt_KeyPress adds or
' updates a DGVTax or DGVDis row, chosen by TaxFor, and then recomputes the gross amount.
Imports HPLib.DBHandel

Partial Public Class FrmTranPesticide
    Inherits System.Windows.Forms.Form

    Friend WithEvents ChkInclusiveGST As System.Windows.Forms.CheckBox
    Friend WithEvents txttaxAmt As System.Windows.Forms.TextBox
    Friend WithEvents txtPest As System.Windows.Forms.TextBox
    Friend WithEvents txtcrop As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Chooses the grid that TxtAmt_KeyPress writes to: "TAX" selects DGVTax and "DIS" selects
    ''' DGVDis. Any other value adds no row but still closes the panel.
    ''' </summary>
    Private TaxFor As String

    ''' <summary>
    ''' Shared, so every instance of the form reads the same value. "O" checks available stock
    ''' before a new line is added. "I" stops an edited line's quantity from dropping below what has
    ''' already left its batch.
    ''' </summary>
    Public Shared StockUpdateFor As String

    ''' <summary>
    ''' When TxtRwNo holds a row index, that DGV1 row is overwritten; when it is blank, a row is
    ''' appended. Any failed check exits before the grid is touched, so the fields stay as typed.
    ''' </summary>
    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If TxtITemID.Text = "" Then
            MsgBox("Select Item", MsgBoxStyle.Critical, Me.Text) : TxtITemID.Focus() : Exit Sub
        End If
        ' Val returns 0 for blank or non-numeric text, so such a quantity is rejected along with
        ' anything below 0.01. This also keeps Qty nonzero for the division in the inclusive-GST
        ' branch.
        If Val(TxtQty.Text) < 0.01 Then
            MsgBox("Enter Quantity", MsgBoxStyle.Critical, Me.Text) : TxtQty.Focus() : Exit Sub
        End If
        If ChkInclusiveGST.Checked = True Then
            Dim Disp, TAx, Gross, GrossAmt, Qty As Double
            If Val(TxtDisPer.Text) > 0 Then
                Disp = Val(TxtDisPer.Text)
            Else
                Disp = 0
            End If
            Qty = Val(TxtQty.Text)
            Gross = CDbl(Val(TxtRate.Text) * Val(TxtQty.Text))
            ' Back-calculates the pre-tax amount from a GST-inclusive price. For example, rate
            ' 118, qty 1, VAT 9% and Exp 9% give 100 / 118 * 118 = 100, and the 18 removed is
            ' split equally between the VAT and Exp fields below (9 each); Exp takes the remainder
            ' after the rounded amount and VAT, so the three parts add up to the line total.
            GrossAmt = 100 / (100 + Val(TxtExpPer.Text) + Val(TxtVATPer.Text)) * Gross
            TAx = (Gross - GrossAmt) / 2
            Dim Exp As Double = (Gross - GrossAmt) / 2

            ' Grosses the pre-tax amount back up by the discount percent and divides by quantity
            ' to get the rate. For example, GrossAmt 90, discount 10% and qty 1 give 100 / 90 * 90
            ' = 100.
            Dim NetRate As Double = Val(100 / (100 - Disp) * GrossAmt) / Qty
            TxtRate.Text = Format(NetRate, "0.00")

            TxtAmount.Text = Format(GrossAmt, "0.00")
            TxtVAT.Text = Format(TAx, "0.00")
            TxtExp.Text = Format(Gross - Val(TxtAmount.Text) - Val(TxtVAT.Text), "0.00")


            Dim Dis As Double
            If Val(TxtDisPer.Text) > 0 Then
                ' The discount is taken from the rewritten rate and the rounded amount. With the
                ' numbers above, 100 * 1 - 90 = 10.
                Dis = Val(Val(TxtRate.Text) * Val(TxtQty.Text)) - Val(TxtAmount.Text)
                TxtDiscount.Text = Format(Dis, "0.00")
            Else
                TxtDiscount.Text = Format(0, "0.00")
            End If

            TxtTotal.Text = Gross
        End If

        ' The result is kept in Update_Stock, which also gates the sold-quantity check for edited
        ' rows further down.
        Update_Stock = CheckUpdateStock()
        If Update_Stock = True Then
            ' Only new lines (blank TxtRwNo) are checked here. The query sums every batch of the
            ' item in the chosen godown, doubling single quotes in the godown name, and the item
            ' ID goes through Val so it reaches the SQL as a number.
            If Trim(TxtRwNo.Text) = "" Then
                If StockUpdateFor = "O" Then
                    Dim Str As String = "Select sum(Qty) from SysBatchWiseStock where Item_ID=" & Val(TxtITemID.Text) & " and Godown='" & Replace(CmbGodown.Text, "'", "''") & "'"
                    Dim TotQty As Double = Val(ViewSingleRecord(Str))

                    If Val(TxtQty.Text) > TotQty Then
                        MsgBox("Stock Not Available!", MsgBoxStyle.Critical, Me.Text) : Exit Sub
                    End If
                End If
            End If
        End If


        ' "  /  /" is the empty value of the masked date box. For "15/08/2025", Left 5 gives
        ' "15/08", so dd is 15, mm is 8 and yy is 2025. New Date throws for an impossible date
        ' such as 31/02, and the throw is what rejects it.
        If TxtExpDate.Text <> "  /  /" Then
            Dim ExDate As String = Microsoft.VisualBasic.Left(TxtExpDate.Text, 5)
            Dim dd As Integer = Val(Microsoft.VisualBasic.Left(ExDate, 2))
            Dim mm As Integer = Val(Microsoft.VisualBasic.Right(ExDate, 2))
            Dim yy As Integer = Val(Microsoft.VisualBasic.Right(TxtExpDate.Text, 4))

            Dim d1 As Date
            Try
                d1 = New Date(yy, mm, dd)
            Catch ex As Exception
                MsgBox("Invalid Expiry Date", MsgBoxStyle.Critical, Me.Text) : TxtExpDate.Focus() : Exit Sub
            End Try
        End If


        ' The flag is cleared first, so a scan merges only once. The loop keeps the last DGV1 row
        ' whose item ID matches. If there is a match, that row is loaded back into the fields and
        ' TxtRwNo is set to it, so the write below updates that row instead of adding a duplicate.
        If ReadByBarcode = True Then
            ReadByBarcode = False
            Dim ro As Integer = -1
            Dim i As Integer
            For i = 0 To DGV1.Rows.Count - 1
                If DGV1.Rows(i).Cells(1).Value.ToString = TxtITemID.Text Then
                    ro = i
                End If
            Next

            If ro > -1 Then
                With DGV1

                    TxtITemID.Text = .Rows(ro).Cells(1).Value.ToString
                    TxtItemCode.Text = .Rows(ro).Cells(2).Value.ToString
                    TxtBrandName.Text = .Rows(ro).Cells(3).Value.ToString
                    TxtItemName.Text = .Rows(ro).Cells(4).Value.ToString
                    TxtItemDesc.Text = .Rows(ro).Cells(5).Value.ToString
                    TxtItemType.Text = .Rows(ro).Cells(6).Value.ToString
                    TxtCompany.Text = .Rows(ro).Cells(7).Value.ToString
                    TxtPackingSize.Text = .Rows(ro).Cells(8).Value.ToString
                    TxtColour.Text = .Rows(ro).Cells(9).Value.ToString
                    TxtItemSize.Text = .Rows(ro).Cells(10).Value.ToString
                    TxtModel.Text = .Rows(ro).Cells(11).Value.ToString
                    TxtBatchNo.Text = .Rows(ro).Cells(12).Value.ToString

                    If .Rows(ro).Cells(13).Value.ToString <> "" Then
                        TxtExpDate.Text = Format(.Rows(ro).Cells(13).Value, "dd/MM/yyyy")
                    Else
                        TxtExpDate.Text = "  /  /"
                    End If

                    TxtQty.Text = .Rows(ro).Cells(14).Value.ToString
                    TxtUnit.Text = .Rows(ro).Cells(15).Value.ToString
                    TxtRate.Text = .Rows(ro).Cells(16).Value.ToString
                    TxtMRP.Text = .Rows(ro).Cells(17).Value.ToString
                    TxtAmount.Text = .Rows(ro).Cells(18).Value.ToString
                    TxtFreeQty.Text = .Rows(ro).Cells(19).Value.ToString
                    TxtDisPer.Text = .Rows(ro).Cells(20).Value.ToString
                    TxtDiscount.Text = .Rows(ro).Cells(21).Value.ToString
                    TxtVATPer.Text = .Rows(ro).Cells(22).Value.ToString
                    TxtVAT.Text = .Rows(ro).Cells(23).Value.ToString
                    TxtExpPer.Text = .Rows(ro).Cells(24).Value.ToString
                    TxtExp.Text = .Rows(ro).Cells(25).Value.ToString
                    TxtTotal.Text = .Rows(ro).Cells(26).Value.ToString
                    TxtUNO.Text = .Rows(ro).Cells(27).Value.ToString
                    TxtSysBatchNo.Text = .Rows(ro).Cells(28).Value.ToString
                    txtMRK.Text = .Rows(ro).Cells(29).Value.ToString
                    txtPest.Text = .Rows(ro).Cells(30).Value.ToString
                    txtcrop.Text = .Rows(ro).Cells(31).Value.ToString

                    TxtRwNo.Text = ro

                End With


                ' Adds one unit per scan, for example 3 becomes 4. CalculateTotal then rebuilds
                ' the amount, discount and taxes from the loaded rate and percentages.
                TxtQty.Text = Val(TxtQty.Text) + 1
                TxtTotal.Text = Format(CalculateTotal(), "0.00")
            End If

        End If

        With DGV1
            Dim Rw As Integer
            If Trim(TxtRwNo.Text) <> "" Then
                Rw = Val(TxtRwNo.Text)
                ' Qty1 is what is left in this system batch. QtyBal is the row's stored quantity
                ' minus that remainder, which is the part already taken out. For example, a row
                ' qty of 10 with 6 left gives 4, so any new quantity below 4 is refused.
                If Update_Stock = True Then
                    If StockUpdateFor = "I" Then
                        If Val(TxtSysBatchNo.Text) > 0 Then
                            Dim Qty1, QtyBal As Double
                            Qty1 = Val(ViewSingleRecord("Select Qty from SysBatchWiseStock where Item_ID=" & Val(TxtITemID.Text) & " and SysBatchNo=" & Val(TxtSysBatchNo.Text)))
                            QtyBal = Val(DGV1.Rows(Rw).Cells(14).Value.ToString) - Qty1
                            If Val(TxtQty.Text) < QtyBal Then
                                MsgBox("You Can not Decrese qty less than " & QtyBal & ". Because another qty is sold.", MsgBoxStyle.Critical, Me.Text)
                                Exit Sub
                            End If
                        End If
                    End If
                End If
            Else
                .Rows.Add()
                Rw = .Rows.Count - 1
            End If

            ' Column 0 is a 1-based serial taken from the row index. Columns 1–31 hold the entry
            ' fields in the same order that the barcode merge reads them back.
            .Rows(Rw).Cells(0).Value = Rw + 1
            .Rows(Rw).Cells(1).Value = TxtITemID.Text
            .Rows(Rw).Cells(2).Value = TxtItemCode.Text
            .Rows(Rw).Cells(3).Value = TxtBrandName.Text
            .Rows(Rw).Cells(4).Value = TxtItemName.Text
            .Rows(Rw).Cells(5).Value = TxtItemDesc.Text
            .Rows(Rw).Cells(6).Value = TxtItemType.Text
            .Rows(Rw).Cells(7).Value = TxtCompany.Text
            .Rows(Rw).Cells(8).Value = TxtPackingSize.Text
            .Rows(Rw).Cells(9).Value = TxtColour.Text
            .Rows(Rw).Cells(10).Value = TxtItemSize.Text
            .Rows(Rw).Cells(11).Value = TxtModel.Text
            .Rows(Rw).Cells(12).Value = TxtBatchNo.Text

            ' An empty date mask is stored as an empty string, which the barcode merge turns back
            ' into the mask.
            If TxtExpDate.Text <> "  /  /" Then
                .Rows(Rw).Cells(13).Value = TxtExpDate.Text
            Else
                .Rows(Rw).Cells(13).Value = ""
            End If

            .Rows(Rw).Cells(14).Value = TxtQty.Text
            .Rows(Rw).Cells(15).Value = TxtUnit.Text
            .Rows(Rw).Cells(16).Value = TxtRate.Text
            .Rows(Rw).Cells(17).Value = TxtMRP.Text
            .Rows(Rw).Cells(18).Value = TxtAmount.Text
            .Rows(Rw).Cells(19).Value = TxtFreeQty.Text
            .Rows(Rw).Cells(20).Value = TxtDisPer.Text
            .Rows(Rw).Cells(21).Value = TxtDiscount.Text
            .Rows(Rw).Cells(22).Value = TxtVATPer.Text
            .Rows(Rw).Cells(23).Value = TxtVAT.Text
            .Rows(Rw).Cells(24).Value = TxtExpPer.Text
            .Rows(Rw).Cells(25).Value = TxtExp.Text
            .Rows(Rw).Cells(26).Value = TxtTotal.Text
            .Rows(Rw).Cells(27).Value = TxtUNO.Text
            .Rows(Rw).Cells(28).Value = TxtSysBatchNo.Text
            .Rows(Rw).Cells(29).Value = txtMRK.Text
            .Rows(Rw).Cells(30).Value = txtPest.Text
            .Rows(Rw).Cells(31).Value = txtcrop.Text
        End With

        ' Scrolls to the last row. At least one row exists at this point, because a row was either
        ' updated or appended.
        DGV1.FirstDisplayedCell = DGV1.Item(1, DGV1.RowCount - 1)

        ' Clearing TxtRwNo makes the next Add append a row. Clearing TxtSysBatchNo stops the next
        ' line from inheriting this batch.
        TxtTotalAmount.Text = ""
        TxtNetAmount.Text = ""
        TxtRwNo.Text = ""
        TxtPurcRate.Text = ""
        TxtSysBatchNo.Text = ""

        ' Rebuilds the total from column 26 of every row rather than adjusting it, so edits and
        ' appends are both covered. ToString is called on each cell, so every row must have a
        ' value in column 26.
        For i As Integer = 0 To DGV1.Rows.Count - 1
            TxtTotalAmount.Text = Format(Val(TxtTotalAmount.Text) + Val(DGV1.Rows(i).Cells(26).Value.ToString), "0.00")
        Next
        TxtNetAmount.Text = Format(Val(TxtTotalAmount.Text), "0.00")

        ' Percentage-based discount and tax rows are recomputed on the new total before
        ' CalculateGrossAmount sums them.
        CalculatePer()

        CalculateGrossAmount()

        ' The expiry date is set back to the empty mask after ClearForm, so the date check on the
        ' next Add sees no date.
        ClearForm(TableLayoutPanel2)

        TxtExpDate.Text = "  /  /"
        PanelSaleAnalysis.Visible = False
        PanelStock.Visible = False
        TxtITemID.Focus()
    End Sub

    ''' <summary>
    ''' Rebuilds the line from quantity, rate and percentages, overwriting TxtAmount, TxtDiscount,
    ''' TxtVAT and TxtExp. Returns the line total. For example, qty 2, rate 50, discount 10%, VAT 5%
    ''' and Exp 5% give gross 100, discount 10, VAT 4.5, Exp 4.5, amount 90 and a return of 99.
    ''' </summary>
    Private Function CalculateTotal() As Double
        Dim Dis As Double

        'Gross Amount
        Dim GAmt As Double = Val(TxtQty.Text) * Val(TxtRate.Text)
        TxtAmount.Text = Format(GAmt, "0.00")

        'Discount
        If Val(TxtDisPer.Text) > 0 Then
            Dis = (GAmt * Val(TxtDisPer.Text)) / 100
            TxtDiscount.Text = Format(Dis, "0.00")
        Else
            ' A zero discount percent forces the discount to 0, so a flat discount typed into
            ' TxtDiscount does not survive any recompute.
            TxtDiscount.Text = Format(0, "0.00")
        End If

        'Tax Calculation
        If Val(TxtVATPer.Text) > 0 Then
            Dim tx As Double
            ' Reads the discount currently in TxtDiscount. The discount is recomputed above, so
            ' the VAT and Exp use the current discount value.
            tx = ((GAmt - Val(TxtDiscount.Text)) * Val(TxtVATPer.Text)) / 100
            TxtVAT.Text = Format(tx, "0.00")
        Else
            TxtVAT.Text = Format(0, "0.00")
        End If


        'Exp
        If Val(TxtExpPer.Text) > 0 Then
            Dim exps As Double
            ' Exp uses the same discounted base as VAT, so the two do not compound.
            exps = ((GAmt - Val(TxtDiscount.Text)) * Val(TxtExpPer.Text)) / 100
            TxtExp.Text = Format(exps, "0.00")
        Else
            TxtExp.Text = Format(0, "0.00")
        End If

        ' The discount, VAT and Exp are re-read from their two-decimal text, so the returned total
        ' matches the displayed parts.
        TxtAmount.Text = Format(GAmt - Val(TxtDiscount.Text), "0.00")
        GAmt = GAmt + Val(TxtVAT.Text) + Val(TxtExp.Text) - Val(TxtDiscount.Text)
        Return GAmt
    End Function

    Private Sub TxtQty_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtQty.Leave
        TxtTotal.Text = Format(CalculateTotal(), "0.00")
    End Sub

    Private Sub TxtRate_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtRate.Leave
        TxtTotal.Text = Format(CalculateTotal(), "0.00")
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

    ''' <summary>
    ''' Because the line total grows in proportion to the rate, the rate for a typed total is the
    ''' typed total × the rate / the computed total. With the earlier example, rate 50 gives 99, so
    ''' a typed 198 sets the rate to 100. A typed total below 1 is ignored, and a computed total of
    ''' 0 exits to avoid dividing by zero.
    ''' </summary>
    Private Sub TxtTotal_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtTotal.Leave
        If Val(TxtTotal.Text) < 1 Then Exit Sub
        Dim CurTotal As Double = CalculateTotal()
        If CurTotal = 0 Then Exit Sub
        Dim Rate As Double = Val(TxtTotal.Text) * Val(TxtRate.Text) / CurTotal
        TxtRate.Text = Format(Rate, "0.00")
        BtnAdd.Focus()
    End Sub

    ''' <summary>
    ''' Adds the percentage on top of the base in txttaxAmt. For example, base 200 and 5% give 10,
    ''' so TxtAmt becomes 210. A zero or negative percent leaves TxtAmt as it was.
    ''' </summary>
    Private Sub TxtPer_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtPer.Leave
        If Val(TxtPer.Text) > 0 Then
            Dim Amt As Double = Format(Val(txttaxAmt.Text) * Val(TxtPer.Text) / 100, "0.00")

            TxtAmt.Text = Format(Amt + Val(txttaxAmt.Text), "0.00")

        End If

    End Sub

    ''' <summary>
    ''' Acts only on Enter. A blank CmbTax closes the panel without adding a row and moves focus
    ''' according to TaxFor.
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

            If CmbOn.Text = "" Then MsgBox("Select Tax On", MsgBoxStyle.Critical, Me.Text) : CmbOn.Focus() : Exit Sub
            If CmbPM.Text = "" Then MsgBox("Select Plus / Minus", MsgBoxStyle.Critical, Me.Text) : TxtPer.Text = "" : CmbPM.Focus() : Exit Sub
            ' A blank TxtRowNo means a new row is appended. Otherwise the row at that index in the
            ' chosen grid is overwritten.
            Dim Ro As Integer = 0

            If TxtRowNo.Text <> "" Then
                Ro = Val(TxtRowNo.Text)
            End If

            If TaxFor = "TAX" Then
                With DGVTax
                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        Ro = .Rows.Count - 1
                    End If
                    .Rows(Ro).Cells(0).Value = CmbTax.Text
                    .Rows(Ro).Cells(1).Value = CmbOn.Text
                    .Rows(Ro).Cells(2).Value = CmbPM.Text
                    .Rows(Ro).Cells(3).Value = Format(Val(txttaxAmt.Text), "0.00")
                    .Rows(Ro).Cells(4).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(Ro).Cells(5).Value = Format(Val(TxtAmt.Text), "0.00")
                    ' Only the grid's last row is checked: an unset column 6 there is filled with
                    ' an empty string.
                    If .Rows(.Rows.Count - 1).Cells(6).Value = Nothing Then
                        .Rows(.Rows.Count - 1).Cells(6).Value = ""
                    End If
                End With
            ElseIf TaxFor = "DIS" Then
                With DGVDis
                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        Ro = .Rows.Count - 1
                    End If
                    .Rows(Ro).Cells(0).Value = CmbTax.Text
                    .Rows(Ro).Cells(1).Value = CmbOn.Text
                    .Rows(Ro).Cells(2).Value = CmbPM.Text
                    .Rows(Ro).Cells(3).Value = Format(Val(txttaxAmt.Text), "0.00")
                    .Rows(Ro).Cells(4).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(Ro).Cells(5).Value = Format(Val(TxtAmt.Text), "0.00")
                    If .Rows(.Rows.Count - 1).Cells(6).Value = Nothing Then
                        .Rows(.Rows.Count - 1).Cells(6).Value = ""
                    End If
                End With
            End If

            ' Recomputes net, round-off and gross so they include the row just written.
            CalculateGrossAmount()

            CmbTax.SelectedIndex = -1
            CmbOn.SelectedIndex = -1
            TxtPer.Text = ""
            TxtAmt.Text = ""
            PanelTaxes.Visible = False

            If TaxFor = "DIS" Then
                BtnDisAdd.Focus()
            End If

            If TaxFor = "TAX" Then
                BtnTaxAdd.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Recomputes every discount row and then every tax row through FrmTransaction.CalculatePerRow,
    ''' passing each grid and row index.
    ''' </summary>
    Private Sub CalculatePer()
        For Each G As DataGridView In {DGVDis, DGVTax}
            For i As Integer = 0 To G.Rows.Count - 1
                FrmTransaction.CalculatePerRow(G, i)
            Next
        Next
    End Sub

    ''' <summary>
    ''' Net is the item total plus the signed DGVDis total, and gross is net plus the signed DGVTax
    ''' total. Unless round-off is manual, it becomes the nearest whole number minus gross: 1234.56
    ''' gives 0.44 and a gross of 1235.00, and 1234.50 rounds away from zero to 1235. With manual
    ''' round-off, the typed value is added as it stands.
    ''' </summary>
    Private Sub CalculateGrossAmount()
        TxtNetAmount.Text = Format(Val(TxtTotalAmount.Text) + FrmTransaction.SignedTotal(DGVDis), "0.00")
        Dim Gross As Double = Val(TxtNetAmount.Text) + FrmTransaction.SignedTotal(DGVTax)
        If Not ChkManualRoundOff.Checked Then TxtRoundOf.Text = Format(Math.Round(Gross, MidpointRounding.AwayFromZero) - Gross, "0.00")
        ' TxtGrossAmount_TextChanged writes the amount in words.
        TxtGrossAmount.Text = Format(Gross + Val(TxtRoundOf.Text), "0.00")
    End Sub

End Class
