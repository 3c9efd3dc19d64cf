' Copies the transaction form's text boxes and grids into DataRows supplied by the caller: one
' header row, one item detail row, one tax or discount line and item stock entries. Each SaveTable
' method fills one row and relies on form fields set beforehand: RwNo picks the grid row, TaxDis
' picks the tax or discount grid, and Update_Stock, StockUpdateFor, SysBatchNo and Qty steer the
' stock columns. SaveTable2 writes any newly allocated UENO into DGV1 cell 29 and, for inward
' stock, a new system batch number into cell 30. SaveTable4 reads cell 29 for SubTrNo and, for
' inward stock, cell 30 for SysBatchNo, and SaveTable5 reads cell 29, so a row's SaveTable2 call
' must come first for those values to exist.
Imports HPLib
Imports System
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Partial Public Class FrmTransaction
    Inherits System.Windows.Forms.Form

#Region "Save Function"

    ''' <summary>
    ''' Fills the header row, recomputing the taxable and GST totals from the grids on every call
    ''' rather than trusting the values already on screen.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)

        ' Both totals restart at zero so repeated saves do not add the same lines twice; the
        ' running sums live in the text boxes themselves.
        txttaxableAmt.Text = 0
        txttotalGst.Text = 0
        For c As Integer = 0 To DGV1.Rows.Count - 1
            txttaxableAmt.Text = Val(txttaxableAmt.Text) + Val(DGV1.Rows(c).Cells(18).Value.ToString())
            ' Cells 23, 25 and 27 are the VATAmt, ExpAmt and IGSTAmt columns that SaveTable2
            ' stores, so their sum per line is the tax on that line.
            txttotalGst.Text = Val(txttotalGst.Text) + Val(DGV1.Rows(c).Cells(25).Value.ToString()) + Val(DGV1.Rows(c).Cells(23).Value.ToString()) + Val(DGV1.Rows(c).Cells(27).Value.ToString())
        Next
        Dim additionalCharges As Double = 0
        Dim additionalTaxableCharges As Double = 0
        ' A "-" in cell 2 subtracts the line and any other value adds it; cell 3 is the Taxable
        ' column and cell 5 the Amount column that SaveTable3 stores.
        For i As Integer = 0 To DGVTax.Rows.Count() - 1
            If DGVTax.Rows(i).Cells(2).Value.ToString = "-" Then
                additionalCharges = additionalCharges - Val(DGVTax.Rows(i).Cells(3).Value.ToString)
                additionalTaxableCharges = additionalTaxableCharges - Val(DGVTax.Rows(i).Cells(5).Value.ToString)
            Else
                additionalCharges = additionalCharges + Val(DGVTax.Rows(i).Cells(3).Value.ToString)
                additionalTaxableCharges = additionalTaxableCharges + Val(DGVTax.Rows(i).Cells(5).Value.ToString)
            End If
        Next i

        ' Discount lines use the same columns and sign rule as tax lines, so both grids feed the
        ' same two running sums.
        For i As Integer = 0 To DGVDis.Rows.Count() - 1
            If DGVDis.Rows(i).Cells(2).Value.ToString = "-" Then
                additionalCharges = additionalCharges - Val(DGVDis.Rows(i).Cells(3).Value.ToString)
                additionalTaxableCharges = additionalTaxableCharges - Val(DGVDis.Rows(i).Cells(5).Value.ToString)
            Else
                additionalCharges = additionalCharges + Val(DGVDis.Rows(i).Cells(3).Value.ToString)
                additionalTaxableCharges = additionalTaxableCharges + Val(DGVDis.Rows(i).Cells(5).Value.ToString)
            End If
        Next i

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
        ' Only CASH payment records a received amount; BalanceCash is stored as text with two
        ' decimals, e.g. gross 1000 and cash 600 give "400.00".
        If cmbPaytype.Text = "CASH" Then
            RW("Cash") = Val(TxtCash.Text)
            RW("BalanceCash") = Format((Val(TxtGrossAmount.Text) - Val(TxtCash.Text)), "0.00")
        Else
            RW("Cash") = 0
            RW("BalanceCash") = Format(Val(TxtGrossAmount.Text), "0.00")
        End If
        RW("PartyAddress") = TxtPartyAddress.Text
        RW("Area") = CmbArea.Text
        RW("DisDocNo") = TxtDisDocNo.Text
        RW("DispathBy") = TxtDispatchBy.Text
        RW("Remark") = TxtRemark.Text
        RW("TermsConditions") = TxtTermsCondition.Text
        RW("PaymentMode") = CmbCashBank.Text
        RW("PaymentType") = cmbPaytype.Text

        ' A "+" tax line with Taxable 100 and Amount 118 adds 100 here and 18 to TotalGstAmt
        ' below, since Amount minus Taxable is taken as the tax.
        RW("TaxableAmt") = Val(txttaxableAmt.Text) + additionalCharges
        RW("TotalGstAmt") = Val(txttotalGst.Text) + (additionalTaxableCharges - additionalCharges)

    End Sub

    ''' <summary>
    ''' Fills a detail row from DGV1 row RwNo, reusing the row's stored UENO on a resave or
    ''' allocating the next one from TransactionDetail on a first save.
    ''' </summary>
    Public Sub SaveTable2(ByVal RW As DataRow)
        Dim No As integer
        If DGV1.Rows(RwNo).Cells(29).Value.ToString = "" Then
            No = DBHandel.NextNo("Select Max(UENO) from TransactionDetail")
            ' The new number is written back to the grid so a later save updates the same record
            ' and SaveTable4 and SaveTable5 can read it as SubTrNo.
            DGV1.Rows(RwNo).Cells(29).Value = No
        Else
            No = Val(DGV1.Rows(RwNo).Cells(29).Value.ToString)
        End If

        Dim format1 As String
        Dim time1 As Date
        Dim d As Integer
        Dim m As Integer
        Dim y As Integer

        RW("UENo") = No
        RW("UTNO") = TxtUniqTNO.Text
        RW("SrNo") = DGV1.Rows(RwNo).Cells(0).Value
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value
        RW("BatchNo") = DGV1.Rows(RwNo).Cells(12).Value
        ' Despite the variable names, the first two characters become the day, characters four and
        ' five the month, and the last four the year: "12/05/2026" gives 12 May 2026.
        If DGV1.Rows(RwNo).Cells(13).Value.ToString <> "" Then
            format1 = Microsoft.VisualBasic.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            m = Val(Microsoft.VisualBasic.Left(format1, 2))
            y = Val(Microsoft.VisualBasic.Right(format1, 2))
            d = Val(Microsoft.VisualBasic.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            ' An impossible day, month or year makes the Date constructor throw; the exception is
            ' swallowed and ExpDate is left as it was.
            Try
                time1 = New Date(d, y, m)
                RW("ExpDate") = time1.Date
            Catch ex As Exception
            End Try
        End If
        RW("Qty") = Val(DGV1.Rows(RwNo).Cells(14).Value.ToString)
        RW("Rate") = Val(DGV1.Rows(RwNo).Cells(16).Value.ToString)
        RW("MRP") = Val(DGV1.Rows(RwNo).Cells(17).Value.ToString)
        RW("Amount") = Val(DGV1.Rows(RwNo).Cells(18).Value.ToString)
        RW("FreeQty") = Val(DGV1.Rows(RwNo).Cells(19).Value.ToString)
        RW("DisPer") = Val(DGV1.Rows(RwNo).Cells(20).Value.ToString)
        RW("DisAmt") = Val(DGV1.Rows(RwNo).Cells(21).Value.ToString)
        RW("VATPer") = Val(DGV1.Rows(RwNo).Cells(22).Value.ToString)
        RW("VATAmt") = Val(DGV1.Rows(RwNo).Cells(23).Value.ToString)

        RW("IGSTPer") = Val(DGV1.Rows(RwNo).Cells(26).Value.ToString)
        RW("IGSTAmt") = Val(DGV1.Rows(RwNo).Cells(27).Value.ToString)

        RW("ExpPer") = Val(DGV1.Rows(RwNo).Cells(24).Value.ToString)
        RW("ExpAmt") = Val(DGV1.Rows(RwNo).Cells(25).Value.ToString)
        RW("Total") = Val(DGV1.Rows(RwNo).Cells(28).Value.ToString)

        ' For inward stock a row without a system batch number gets the next series value, which
        ' is reserved at once and stored in cell 30; for other stock types an existing number is
        ' only copied.
        If Update_Stock = True Then
            Dim SNo As Integer
            If StockUpdateFor = "I" Then
                If DGV1.Rows(RwNo).Cells(30).Value.ToString <> "" Then
                    RW("SysBatchNo") = Val(DGV1.Rows(RwNo).Cells(30).Value.ToString)
                Else
                    SNo = GetNextSeriesNo("SysBatchNo")
                    UpdateSeriesNo("SysBatchNo", SNo)
                    RW("SysBatchNo") = SNo
                    DGV1.Rows(RwNo).Cells(30).Value = SNo
                End If
            Else
                If DGV1.Rows(RwNo).Cells(30).Value.ToString <> "" Then
                    RW("SysBatchNo") = Val(DGV1.Rows(RwNo).Cells(30).Value.ToString)
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Fills one tax or discount line; TaxDis selects DGVDis or DGVTax, and the grid's last column
    ''' holds the UENO of a line already saved.
    ''' </summary>
    Public Sub SaveTable3(ByVal RW As DataRow)
        If TaxDis = "DIS" Then
            Dim No As Integer
            If DGVDis.Rows(RwNo).Cells(DGVDis.Columns.Count - 1).Value.ToString = "" Then
                No = DBHandel.NextNo("Select Max(UENO) from TransactionTaxes")
            Else
                No = Val(DGVDis.Rows(RwNo).Cells(DGVDis.Columns.Count - 1).Value.ToString)
            End If
            With DGVDis
                RW("UENO") = No
                ' Discount lines are numbered first from 1, and tax lines continue after them:
                ' with two discount rows, tax row 0 gets SrNo 3.
                RW("SrNo") = RwNo + 1
                RW("Particular") = .Rows(RwNo).Cells(0).Value()
                RW("ParticularOn") = .Rows(RwNo).Cells(1).Value
                RW("PM") = .Rows(RwNo).Cells(2).Value
                RW("Taxable") = Val(.Rows(RwNo).Cells(3).Value.ToString)
                RW("Per") = Val(.Rows(RwNo).Cells(4).Value.ToString)
                RW("Amount") = Val(.Rows(RwNo).Cells(5).Value.ToString)
            End With
        End If

        If TaxDis = "TAX" Then

            Dim No As Integer
            If DGVTax.Rows(RwNo).Cells(DGVTax.Columns.Count - 1).Value.ToString = "" Then
                No = DBHandel.NextNo("Select Max(UENO) from TransactionTaxes")
            Else
                No = Val(DGVTax.Rows(RwNo).Cells(DGVTax.Columns.Count - 1).Value.ToString)
            End If
            With DGVTax
                RW("UENO") = No
                RW("SrNo") = DGVDis.Rows.Count + RwNo + 1
                RW("Particular") = .Rows(RwNo).Cells(0).Value()
                RW("ParticularOn") = .Rows(RwNo).Cells(1).Value
                RW("PM") = .Rows(RwNo).Cells(2).Value
                RW("Taxable") = Val(.Rows(RwNo).Cells(3).Value.ToString)
                RW("Per") = Val(.Rows(RwNo).Cells(4).Value.ToString)
                RW("Amount") = Val(.Rows(RwNo).Cells(5).Value.ToString)
            End With
        End If

        ' These two columns are written for any TaxDis value, even one that matches neither
        ' branch.
        RW("UTNO") = TxtUniqTNO.Text
        RW("TaxDIs") = TaxDis

    End Sub

    ''' <summary>
    ''' Builds an ItemStock row for the bought or sold quantity of DGV1 row RwNo, with the next SrNo
    ''' taken from the table's current maximum.
    ''' </summary>
    Public Sub SaveTable4(ByVal RW As DataRow)

        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtUniqTNO.Text
        RW("TrEntryType") = LblTransactionType.Text
        RW("SubTrNo") = DGV1.Rows(RwNo).Cells(29).Value.ToString
        ' Outward stock takes batch and quantity from the form fields SysBatchNo and Qty; any
        ' other type records the grid quantity in cell 14 as inward, with the batch from cell 30.
        If StockUpdateFor = "O" Then
            RW("SysBatchNo") = SysBatchNo
            RW("InWard") = 0
            RW("OutWard") = Qty
        Else
            RW("SysBatchNo") = Val(DGV1.Rows(RwNo).Cells(30).Value.ToString)
            RW("InWard") = Val(DGV1.Rows(RwNo).Cells(14).Value.ToString)
            RW("OutWard") = 0
        End If
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
        RW("TDate") = DTPDate.Value

        Dim DisPer As Double = 0
        Dim DisAmt As Double = 0
        Dim GrossAmt As Double = 0
        Dim RateAmt As Double = 0
        Dim StockUnitRate As Double = 0

        RateAmt = Val(DGV1.Rows(RwNo).Cells(16).Value.ToString)
        DisAmt = Val(DGV1.Rows(RwNo).Cells(18).Value.ToString)
        GrossAmt = Val(DGV1.Rows(RwNo).Cells(28).Value.ToString)
        ' The ratio of line Total (cell 28) to Amount (cell 18) becomes a percentage above or
        ' below 100: Amount 1000 and Total 1180 give 18, Total 900 gives -10.
        DisPer = GrossAmt * 100 / DisAmt
        DisPer = DisPer - 100  'Plus Discount i.e. Minus Tax 

        StockUnitRate = 0
        StockUnitRate = RateAmt * Math.Abs(DisPer) / 100


        ' The rate moves by that percentage so the stock rate carries tax or discount: rate 50
        ' becomes 59 at 18, and 45 at -10; at 0 it is unchanged.
        If DisPer > 0 Then
            ' Minus Discount Meance Plus From Net Rate   i.e.  +Tax
            RateAmt = RateAmt + StockUnitRate
        Else
            ' Plus Discount Meance Minus From Net Rate  i.e.  -Discount  
            RateAmt = RateAmt - StockUnitRate
        End If

        ' Formatting to two decimals and parsing back rounds the stored rate.
        RW("Rate") = Val(Format(RateAmt, "0.00"))
        RW("Narration") = LblTransactionType.Text + " No:" + TxtTNo.Text
        RW("Godown") = CmbGodown.Text
        RW("Batch_No") = DGV1.Rows(RwNo).Cells(12).Value.ToString
        ' Same day, month, year slicing of cell 13 as in SaveTable2, with invalid dates skipped
        ' silently.
        If DGV1.Rows(RwNo).Cells(13).Value.ToString <> "" Then
            Dim format1 As String
            Dim time1 As Date
            Dim d As Integer
            Dim m As Integer
            Dim y As Integer

            format1 = Microsoft.VisualBasic.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            m = Val(Microsoft.VisualBasic.Left(format1, 2))
            y = Val(Microsoft.VisualBasic.Right(format1, 2))
            d = Val(Microsoft.VisualBasic.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            Try
                time1 = New Date(d, y, m)
                RW("ExpiryDate") = time1.Date
            Catch ex As Exception
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Builds the ItemStock row for free quantity, stored at a rate of zero, using the same
    ''' numbering and outward handling as SaveTable4.
    ''' </summary>
    Public Sub SaveTable5(ByVal RW As DataRow)

        RW("SrNo") = DBHandel.NextNo("Select Max(SrNo) from ItemStock")
        RW("TrEntryNo") = TxtUniqTNO.Text
        RW("TrEntryType") = LblTransactionType.Text
        RW("SubTrNo") = DGV1.Rows(RwNo).Cells(29).Value.ToString
        If StockUpdateFor = "O" Then
            RW("SysBatchNo") = SysBatchNo
            RW("InWard") = 0
            RW("OutWard") = Qty
        Else
            ' Inward free stock always reserves a fresh system batch number instead of reading
            ' cell 30, so it stays apart from the paid quantity's batch.
            Dim SNo As Integer = GetNextSeriesNo("SysBatchNo")
            UpdateSeriesNo("SysBatchNo", SNo)
            RW("SysBatchNo") = SNo
            ' Cell 19 is the FreeQty column, not the paid quantity in cell 14.
            RW("InWard") = Val(DGV1.Rows(RwNo).Cells(19).Value.ToString)
            RW("OutWard") = 0
        End If
        RW("ITEM_ID") = DGV1.Rows(RwNo).Cells(1).Value.ToString
        RW("TDate") = DTPDate.Value
        RW("Rate") = 0
        RW("Narration") = LblTransactionType.Text + " No:" + TxtTNo.Text
        RW("Godown") = CmbGodown.Text
        RW("Batch_No") = DGV1.Rows(RwNo).Cells(12).Value.ToString
        ' Expiry date is parsed as in SaveTable4: day from the first two characters, month from
        ' characters four and five, year from the last four.
        If DGV1.Rows(RwNo).Cells(13).Value.ToString <> "" Then
            Dim format1 As String
            Dim time1 As Date
            Dim d As Integer
            Dim m As Integer
            Dim y As Integer

            format1 = Microsoft.VisualBasic.Left(DGV1.Rows(RwNo).Cells(13).Value.ToString, 5)
            m = Val(Microsoft.VisualBasic.Left(format1, 2))
            y = Val(Microsoft.VisualBasic.Right(format1, 2))
            d = Val(Microsoft.VisualBasic.Right(DGV1.Rows(RwNo).Cells(13).Value.ToString, 4))
            Try
                time1 = New Date(d, y, m)
                RW("ExpiryDate") = time1.Date
            Catch ex As Exception
            End Try
        End If
    End Sub


#End Region

End Class
