' Shows a GST report for a chosen period and report type, with optional account and item-type
' filters. Report type INPUT or OUTPUT lists purchase or sale transactions from VatToPayRptQuery
' and appends a total row. GST TO PAY groups both sides by rate and nets output GST against input
' GST. The period, account ID and item type chosen on the form are written straight into the SQL
' text. Load sets the period from CurrentYear and fills the item-type list before any Show.
' Printing, Ctrl+P, Ctrl+X export and Ctrl+R column removal all act on whatever DGV1 last showed.
Imports HPLib

Public Class FrmRptVAT

    ''' <summary>
    ''' Each report-type branch rebuilds DGV1 from scratch; any CmbVatType text other than the three
    ''' handled leaves the grid unchanged.
    ''' </summary>
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Dim varSql As String
        Dim varTotalInput, varTotalOutput As Double
        Dim varTotalOutputVat As Double
        Dim varGrossTotalI As Double
        Dim varNewRow As DataRow

        ' INPUT gives one row per purchase record, and the same Per and Amount fields fill both
        ' the CGST and SGST columns. The columns are, by index: 0 TrDate, 1 TNO, 2 RefNo, 3
        ' Tr_Type, 4 Party_Name, 5 STRegNo, 6 NetAmount, 7 CGST_PER, 8 CGST, 9 SGST_Per, 10 SGST
        ' and 11 GrossAmount. The index-based code below relies on this order.
        If CmbVatType.Text = "INPUT" Then

            '*****************Show Input VAT Grid
            varSql = "Select TrDate, TNO, RefNo, Tr_Type, Party_Name, (Select ST_Reg_No from AcMaster where Ac_ID=VatToPayRptQuery.Ac_ID) as STRegNo, NetAmount, Per as CGST_PER, Amount as CGST,Per as SGST_Per, Amount as SGST, GrossAmount from VatToPayRptQuery"

            ' The # delimiters and the dd-MMM-yyyy month name make the date literals unambiguous
            ' about day and month; both ends of the range are inclusive.
            varSql = varSql & " Where TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            varSql = varSql & " and Tr_Type in('Credit Purchase', 'Cash Purchase')"
            If TxtAcID.Text <> "" Then
                ' Val reads only leading digits, so "12ab" filters on account 12 and wholly
                ' non-numeric text filters on 0.
                varSql = varSql & " and Ac_ID=" & Val(TxtAcID.Text)
            End If
            If CmbItemType.Text <> "ALL TYPES" Then
                ' Apostrophes are doubled so an item type containing one stays inside the SQL
                ' string literal; choosing "ALL TYPES" skips this filter.
                varSql = varSql & " and UTNO in (Select UTNO from TransactionPrintQuery where ItemType='" & CmbItemType.Text.Replace("'", "''") & "')"
            End If
            varSql = varSql & " Order By TrDate, TNO"

            Dim varDt As DataTable = DBHandel.GridSet(varSql)
            DGV1.DataSource = varDt
            ' Totals are read from the bound grid before the Total row is added, so they cover
            ' only data rows: column 6 is NetAmount, 8 is CGST, 10 is SGST and 11 is GrossAmount.
            varTotalInput = DBHandel.GetColumnTotal(DGV1, 6)
            varTotalOutputVat = DBHandel.GetColumnTotal(DGV1, 8)
            varGrossTotalI = DBHandel.GetColumnTotal(DGV1, 10)
            varTotalOutput = DBHandel.GetColumnTotal(DGV1, 11)

            ' The Total row is added to the bound table, so it appears at the end of the grid,
            ' dated with the period end and labelled in the RefNo column; for example, net amounts
            ' of 1000 and 500 give 1500.00 in column 6.
            varNewRow = varDt.NewRow
            varNewRow(0) = DTPDate2.Value
            varNewRow(2) = "Total"
            varNewRow(6) = Format(varTotalInput, "0.00")
            varNewRow(8) = Format(varTotalOutputVat, "0.00")
            varNewRow(10) = Format(varGrossTotalI, "0.00")
            varNewRow(11) = Format(varTotalOutput, "0.00")
            varDt.Rows.Add(varNewRow)

            varDt = DBHandel.GridSet(varSql)

            'FOR INVAT
            DGV1.Columns(6).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(7).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(9).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(10).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(11).DefaultCellStyle.Format = "0.00"

            DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' The last grid row, where the Total row lands, is shown red in bold Arial 12.
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Bold)
        End If

        ' OUTPUT mirrors INPUT for sale types; Top 1 in the registration sub-select keeps it to a
        ' single value even when several AcMaster rows share the Ac_ID.
        If CmbVatType.Text = "OUTPUT" Then
            '*****************Show Output VAT Grid
            varSql = "Select TrDate, TNO, RefNo, Tr_Type, Party_Name, (Select Top 1 ST_Reg_No from AcMaster where Ac_ID=VatToPayRptQuery.Ac_ID) as STRegNo, NetAmount, Per as CGST_PER, Amount as CGST,Per as SGST_Per, Amount as SGST, GrossAmount from VatToPayRptQuery"
            varSql = varSql & " Where TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            varSql = varSql & " and Tr_Type in('Credit Sale', 'Cash Sale')"
            If TxtAcID.Text <> "" Then
                varSql = varSql & " and Ac_ID=" & Val(TxtAcID.Text)
            End If
            If CmbItemType.Text <> "ALL TYPES" Then
                varSql = varSql & " and UTNO in (Select UTNO from TransactionPrintQuery where ItemType='" & CmbItemType.Text.Replace("'", "''") & "')"
            End If
            varSql = varSql & " Order By TrDate, TNO"

            Dim varDt As DataTable = DBHandel.GridSet(varSql)
            DGV1.DataSource = varDt
            ' As with INPUT, totals are taken before the Total row exists.
            varTotalInput = DBHandel.GetColumnTotal(DGV1, 6)
            varTotalOutputVat = DBHandel.GetColumnTotal(DGV1, 8)
            varGrossTotalI = DBHandel.GetColumnTotal(DGV1, 10)
            varTotalOutput = DBHandel.GetColumnTotal(DGV1, 11)

            varNewRow = varDt.NewRow
            varNewRow(0) = DTPDate2.Value
            varNewRow(2) = "Total"
            varNewRow(6) = Format(varTotalInput, "0.00")
            varNewRow(8) = Format(varTotalOutputVat, "0.00")
            varNewRow(10) = Format(varGrossTotalI, "0.00")
            varNewRow(11) = Format(varTotalOutput, "0.00")
            varDt.Rows.Add(varNewRow)

            varDt = DBHandel.GridSet(varSql)

            DGV1.Columns(6).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(7).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(9).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(10).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(11).DefaultCellStyle.Format = "0.00"

            DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(7).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(9).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(10).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(11).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.ForeColor = Color.Red
            DGV1.Rows(DGV1.Rows.Count - 1).DefaultCellStyle.Font = New Font("Arial", 12, FontStyle.Bold)
        End If

        ' GST TO PAY builds an unbound table: a header row for each side, one row per rate, a
        ' Total GST row per side, then Set Off and GST to be Pay. No account filter applies here,
        ' which matches the account button being disabled for this type.
        If CmbVatType.Text = "GST TO PAY" Then
            Dim varDt As New DataTable
            Dim varDr As DataRow
            varDt.Columns.Add("GST_Type")
            varDt.Columns.Add("GST_PER")
            ' The amount columns are typed Double, while GST_Type and GST_PER take the strings
            ' assigned below.
            varDt.Columns.Add("Net_Amount", GetType(Double))
            varDt.Columns.Add("GST_Amount", GetType(Double))
            varDt.Columns.Add("Other_Amount", GetType(Double))
            varDt.Columns.Add("Gross_Total", GetType(Double))

            '*****************AS PER CGST SGST
            varSql = "Select Per, sum(NetAmount) as Net_Amount, (Sum(Amount)+Sum(Amount)) as VAT, Sum(GrossAmount) as Gross_Amount, (sum(GrossAmount)-sum(NetAmount)-(sum(Amount)+sum(Amount))) as Other from VatToPayRptQuery"
            varSql = varSql & " Where TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            varSql = varSql & " and Tr_Type in('Credit Purchase', 'Cash Purchase')"

            If CmbItemType.Text <> "ALL TYPES" Then
                varSql = varSql & " and UTNO in (Select UTNO from TransactionPrintQuery where ItemType='" & CmbItemType.Text.Replace("'", "''") & "')"
            End If
            ' Grouping by Per gives one row per rate, and the VAT column adds Sum(Amount) twice so
            ' the central and state halves are counted together.
            varSql = varSql & " Group By Per"

            Dim varVat = DBHandel.GridSet(varSql)
            'Input CGST SGST
            varDr = varDt.NewRow
            varDr("GST_Type") = "Input GST"
            ' This header row carries only its label; its numeric cells stay empty.
            varDt.Rows.Add(varDr)
            Dim varTotalCGST As Double = 0

            For i As Integer = 0 To varVat.Rows.Count - 1
                Dim row = varVat.Rows(i)
                varDr = varDt.NewRow
                varDr("GST_Type") = ""
                ' Per is half the combined rate, so it is doubled for display: Per 9 shows as
                ' "18.00".
                varDr("GST_Per") = Format(Val(row("Per").ToString) * 2, "0.00")

                varDr("Net_Amount") = Val(row("Net_Amount").ToString)
                varDr("GST_Amount") = Val(row("VAT").ToString)
                ' This running sum over all rates becomes the input Total GST row and one side of
                ' the set-off comparison.
                varTotalCGST = varTotalCGST + Val(row("VAT").ToString)
                ' Other is gross minus net minus both halves; for example, gross 1180, net 1000
                ' and VAT 180 give 0, and anything left over shows here.
                varDr("Other_Amount") = Val(row("Gross_Amount").ToString) - Val(row("Net_Amount").ToString) - Val(row("VAT").ToString)
                varDr("Gross_Total") = Val(row("Gross_Amount").ToString)
                varDt.Rows.Add(varDr)
            Next
            varDr = varDt.NewRow
            varDr("GST_Type") = "Total GST"
            varDr("GST_Amount") = varTotalCGST
            varDt.Rows.Add(varDr)
            '*********************

            'Outpt CGST SGST
            varSql = "Select Per, sum(NetAmount) as Net_Amount, (Sum(Amount)+Sum(Amount)) as VAT, Sum(GrossAmount) as Gross_Amount, (sum(GrossAmount)-sum(NetAmount)-(sum(Amount)+Sum(Amount))) as Other from VatToPayRptQuery"
            varSql = varSql & " Where TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
            ' The sale side has the same structure, with its total kept in varTotalCGST2.
            varSql = varSql & " and Tr_Type in('Credit Sale', 'Cash Sale')"
            If CmbItemType.Text <> "ALL TYPES" Then
                varSql = varSql & " and UTNO in (Select UTNO from TransactionPrintQuery where ItemType='" & CmbItemType.Text.Replace("'", "''") & "')"
            End If
            varSql = varSql & " Group By Per"

            varVat = DBHandel.GridSet(varSql)
            'Outpt CGST SGST
            varDr = varDt.NewRow
            varDr("GST_Type") = "Outpt GST"
            varDt.Rows.Add(varDr)
            Dim varTotalCGST2 As Double = 0
            For i As Integer = 0 To varVat.Rows.Count - 1
                Dim row = varVat.Rows(i)
                varDr = varDt.NewRow
                varDr("GST_Type") = ""
                varDr("GST_Per") = Format(Val(row("Per").ToString) * 2, "0.00")

                varDr("Net_Amount") = Val(row("Net_Amount").ToString)
                varDr("GST_Amount") = Val(row("VAT").ToString)
                varTotalCGST2 = varTotalCGST2 + Val(row("VAT").ToString)
                varDr("Other_Amount") = Val(row("Gross_Amount").ToString) - Val(row("Net_Amount").ToString) - Val(row("VAT").ToString)
                varDr("Gross_Total") = Val(row("Gross_Amount").ToString)
                varDt.Rows.Add(varDr)
            Next
            varDr = varDt.NewRow
            varDr("GST_Type") = "Total GST"
            varDr("GST_Amount") = varTotalCGST2
            varDt.Rows.Add(varDr)
            '*********************

            'SetOff Show etc
            Dim varSetOff As Double = 0
            ' The two totals are netted. Input 900 and output 800 give Set Off 100 and 0 to pay.
            ' Input 500 and output 800 give Set Off 0 and 300 to pay. Equal totals fall to Else
            ' and show 0 for both.
            If varTotalCGST > varTotalCGST2 Then
                varSetOff = varTotalCGST - varTotalCGST2
                varDr = varDt.NewRow
                varDr("GST_Type") = "Set Off"
                varDr("GST_Amount") = varSetOff
                varDt.Rows.Add(varDr)
                varDr = varDt.NewRow
                varDr("GST_Type") = "GST to be Pay"
                varDr("GST_Amount") = 0
                varDt.Rows.Add(varDr)
            Else
                varDr = varDt.NewRow
                varDr("GST_Type") = "Set Off"
                varDr("GST_Amount") = 0
                varDt.Rows.Add(varDr)
                varDr = varDt.NewRow
                varDr("GST_Type") = "GST to be Pay"
                varDr("GST_Amount") = varTotalCGST2 - varTotalCGST
                varDt.Rows.Add(varDr)
            End If

            ' The table is bound only after every row is built, so the styling loop below sees the
            ' final rows.
            DGV1.DataSource = varDt

            ' Indexes 1 to 5 here are GST_PER, Net_Amount, GST_Amount, Other_Amount and
            ' Gross_Total.
            DGV1.Columns(1).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(2).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(3).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(4).DefaultCellStyle.Format = "0.00"
            DGV1.Columns(5).DefaultCellStyle.Format = "0.00"

            DGV1.Columns(1).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

            ' Styling matches the exact label text in column 0, so any label changed above, such
            ' as "Outpt GST", must be changed here too; rate rows with an empty label keep the
            ' default style.
            For i As Integer = 0 To DGV1.RowCount - 1
                With DGV1
                    If .Rows(i).Cells(0).Value = "Total GST" Then
                        .Rows(i).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Red
                    End If
                    If .Rows(i).Cells(0).Value = "Set Off" Then
                        .Rows(i).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                    End If

                    If .Rows(i).Cells(0).Value = "GST to be Pay" Then
                        .Rows(i).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                        .Rows(i).DefaultCellStyle.ForeColor = Color.Blue
                    End If

                    If .Rows(i).Cells(0).Value = "Input GST" Then
                        .Rows(i).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    End If

                    If .Rows(i).Cells(0).Value = "Outpt GST" Then
                        .Rows(i).DefaultCellStyle.Font = New Font("Arial", 10, FontStyle.Bold)
                    End If
                End With
            Next
            ' Column 4 is Other_Amount, which is filled but not shown.
            DGV1.Columns(4).Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Shortcut keys: Esc closes the form, Ctrl+X exports, Ctrl+P prints and Ctrl+R removes a
    ''' column.
    ''' </summary>
    Private Sub FrmRptVAT_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If

        ' The comparison binds tighter than And, so this reads as Control held together with the X
        ' key.
        If e.Control And e.KeyCode = Keys.X Then
            DBHandel.DGVToExcel(DGV1, "GST Report", 1)
        End If

        If e.Control And e.KeyCode = Keys.P Then
            ' The heading records the report type and period, but not the account or item-type
            ' filter.
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "GST Report", "GST Type: " & CmbVatType.Text & " - Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        End If

        If e.Control And e.KeyCode = Keys.R Then
            ' A current cell is required, and column 0 cannot be removed; the removal changes only
            ' the grid's columns, not the bound table.
            If DGV1.CurrentCell IsNot Nothing AndAlso DGV1.CurrentCell.ColumnIndex > 0 Then
                DGV1.Columns.RemoveAt(DGV1.CurrentCell.ColumnIndex)
            End If
        End If
    End Sub

    Private Sub FrmRptVAT_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim varDate1, varDate2 As String
        ' The first four characters of CurrentYear give the start year, and its last two
        ' characters prefixed with "20" give the end year, so the range runs from 1 April to 31
        ' March. CInt throws if the first four characters are not numeric.
        varDate1 = Microsoft.VisualBasic.Left(CurrentYear, 4)
        varDate2 = Microsoft.VisualBasic.Right(CurrentYear, 2)
        varDate2 = "20" & varDate2
        DTPDate1.Value = New Date(CInt(varDate1), 4, 1)
        DTPDate2.Value = New Date(CInt(varDate2), 3, 31)
        ' Setting SelectedIndex raises SelectedIndexChanged, which sets the account button's state
        ' and clears the account fields.
        CmbVatType.SelectedIndex = 0
        DBHandel.AddCombo("Select ItemType from ItemTypeMast", CmbItemType, "ALL TYPES")
        ' The guard is needed because setting SelectedIndex 0 on an empty list throws.
        If CmbItemType.Items.Count > 0 Then
            CmbItemType.SelectedIndex = 0
        End If
        SetFocusColor(Me)
        SetActionOnEnter(Me)
        ' Only direct children of the form are visited, so controls inside containers keep their
        ' font and do not get the Enter handler.
        For Each c As Control In Me.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is MaskedTextBox Or TypeOf c Is DateTimePicker Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            If TypeOf c Is Label Then
                ' Labels with a non-empty Tag keep their designer font; a Nothing Tag compares
                ' equal to "" here, so untagged labels do change.
                If c.Tag = "" Then
                    c.Font = SysFnt
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Produces the same printout as Ctrl+P.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "GST Report", "GST Type: " & CmbVatType.Text & " - Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub

    ''' <summary>
    ''' AcUnder gets the ledger group for the chosen side before the search dialog opens, and the
    ''' dialog passes its choice back through the shared ReturnValue.
    ''' </summary>
    Private Sub BtnAccount_Click(sender As System.Object, e As System.EventArgs) Handles BtnAccount.Click
        If CmbVatType.Text = "INPUT" Then
            AcUnder.Add("Sundry Creditors")
        End If
        If CmbVatType.Text = "OUTPUT" Then
            AcUnder.Add("Sundry Debtors")
        End If
        FrmAcSearch.ShowDialog()
        ' An empty ReturnValue means nothing was picked, so the account filter is cleared.
        If ReturnValue <> "" Then
            TxtAcID.Text = ReturnValue
            TxtAccountName.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & Val(TxtAcID.Text))
        Else
            TxtAcID.Text = ""
            TxtAccountName.Text = ""
        End If
        ' ReturnValue is reset so the next dialog does not see this choice.
        ReturnValue = ""
        ' Tab moves focus on from the button.
        SendKeys.Send("{Tab}")
    End Sub
    ''' <summary>
    ''' Any change of report type clears the account filter, and GST TO PAY, which ignores accounts,
    ''' also disables the picker.
    ''' </summary>
    Private Sub CmbVatType_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles CmbVatType.SelectedIndexChanged
        If CmbVatType.Text = "GST TO PAY" Then
            BtnAccount.Enabled = False
            TxtAccountName.Text = ""
            TxtAcID.Text = ""
        Else
            BtnAccount.Enabled = True
            TxtAccountName.Text = ""
            TxtAcID.Text = ""
        End If
    End Sub

End Class
