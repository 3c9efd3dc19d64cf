' Keeps a fixed list of discounts and taxes for each transaction kind (CmbTaxesFor) and item type,
' stored in the FixTaxes table. Picking a kind or an item type reloads both grids from the table.
' The Add buttons open PanelTaxes in discount or tax mode through the TaxFor field, and Enter in
' TxtAmt writes the panel into DGVDis or DGVTax and then recomputes the amounts. CalculatePer
' works out each percentage row from the total, the running net or a named earlier row, and
' CalculateGrossAmount sets TxtNetAmount to the total adjusted by the discount rows. Saving
' deletes the stored rows for the pair and writes every grid row back, discounts first, setting
' RWNo and TaxDis for SaveTable1 to fill each record.
Imports HPLib.DBHandel

Public Class FrmFixTaxes
    ''' <summary>
    ''' Mode of PanelTaxes: "TAX" after BtnTaxAdd and "DIS" after BtnDisAdd. TxtAmt's Enter handler
    ''' uses it to pick the grid to write and where focus goes next.
    ''' </summary>
    Private TaxFor As String = ""

    Private Sub BtnTaxAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnTaxAdd.Click
        TxtRowNo.Text = ""
        ' DropDownList limits a tax to the loaded account heads, while BtnDisAdd switches to
        ' DropDown so a discount name can be typed freely.
        CmbTax.DropDownStyle = ComboBoxStyle.DropDownList
        Dim QueAccountHead As String = ""

        ' Only the listed purchase and sale kinds get an account-head list; any other kind leaves
        ' QueAccountHead empty and CmbTax is not refilled.
        If CmbTaxesFor.Text = "Purchase Order" Or CmbTaxesFor.Text = "Credit Purchase" Or _
            CmbTaxesFor.Text = "Cash Purchase" Or CmbTaxesFor.Text = "Purchase Return" Then
            QueAccountHead = "Select Account_Name from AcForTaxQuery where TrType='PURCHASE'"

        ElseIf CmbTaxesFor.Text = "Sale Order" Or CmbTaxesFor.Text = "Quotation" Or _
            CmbTaxesFor.Text = "Cash Sale" Or CmbTaxesFor.Text = "Credit Sale" Or CmbTaxesFor.Text = "Sale Return" Then
            QueAccountHead = "Select Account_Name from AcForTaxQuery where TrType='SALE'"
        End If

        If QueAccountHead <> "" Then
            AddCombo(QueAccountHead, CmbTax, "")
        End If

        ' The base choices come first, then each existing tax row's name, so a new row can be
        ' charged on an earlier one; CalculatePer matches such rows by name.
        CmbOn.Items.Clear()
        CmbOn.Items.Add("Net Amount")
        CmbOn.Items.Add("Gross Amount")
        Dim i As Integer
        For i = 0 To DGVTax.RowCount - 1
            ' Calling .Value.ToString here means every row's first cell must hold a value.
            CmbOn.Items.Add(DGVTax.Rows(i).Cells(0).Value.ToString)
        Next
        CmbOn.SelectedIndex = 0
        CmbPM.SelectedIndex = 0
        TaxFor = "TAX"
        PanelTaxes.Visible = True
        CmbTax.Focus()
    End Sub

    Private Sub BtnDisAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDisAdd.Click
        TxtRowNo.Text = ""
        ' Unlike BtnTaxAdd, the name list is emptied, so a discount has no preset choices.
        CmbTax.Items.Clear()
        CmbTax.Text = ""
        CmbTax.DropDownStyle = ComboBoxStyle.DropDown

        CmbOn.Items.Clear()
        ' Discounts offer Total Amount and Net Amount only; Gross Amount is offered for taxes
        ' alone, matching the branches CalculatePer checks for each grid.
        CmbOn.Items.Add("Total Amount")
        CmbOn.Items.Add("Net Amount")
        Dim i As Integer
        For i = 0 To DGVDis.RowCount - 1
            CmbOn.Items.Add(DGVDis.Rows(i).Cells(0).Value.ToString)
        Next
        CmbOn.SelectedIndex = 0
        CmbPM.SelectedIndex = 0
        TaxFor = "DIS"
        PanelTaxes.Visible = True
        CmbTax.Focus()

    End Sub

    Private Sub TxtAmt_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles TxtAmt.KeyPress
        If e.KeyChar = Chr(Keys.Enter) Then
            ' Enter with an empty name closes the panel without adding a row, clears its inputs
            ' and moves focus on: to BtnTaxAdd after discounts, to BtnSave after taxes.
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
                    BtnSave.Focus()
                End If
                Exit Sub
            End If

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
            ' RwNo stays 0 unless TxtRowNo holds a number, in which case that row is overwritten.
            ' With TxtRowNo empty, a new row is appended and RwNo becomes its index.
            Dim RwNo As Integer = 0
            If TxtRowNo.Text <> "" Then
                RwNo = Val(TxtRowNo.Text)
            End If
            If TaxFor = "TAX" Then
                With DGVTax

                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        RwNo = .Rows.Count - 1
                    End If

                    .Rows(RwNo).Cells(0).Value = CmbTax.Text
                    .Rows(RwNo).Cells(1).Value = CmbOn.Text
                    .Rows(RwNo).Cells(2).Value = CmbPM.Text
                    ' Val reads the leading number and gives 0 for text such as "" or "abc", so a
                    ' blank percent is stored as 0.00. With the percent at 0, CalculatePer leaves
                    ' the typed amount as it is.
                    .Rows(RwNo).Cells(3).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(RwNo).Cells(4).Value = Format(Val(TxtAmt.Text), "0.00")
                    ' Only the last row's hidden UENO cell is touched here; it is set to an empty
                    ' string when it has no value.
                    If .Rows(.Rows.Count - 1).Cells(5).Value = Nothing Then
                        .Rows(.Rows.Count - 1).Cells(5).Value = ""
                    End If
                End With

            ElseIf TaxFor = "DIS" Then
                With DGVDis
                    If TxtRowNo.Text = "" Then
                        .Rows.Add()
                        RwNo = .Rows.Count - 1
                    End If

                    .Rows(RwNo).Cells(0).Value = CmbTax.Text
                    .Rows(RwNo).Cells(1).Value = CmbOn.Text
                    .Rows(RwNo).Cells(2).Value = CmbPM.Text
                    .Rows(RwNo).Cells(3).Value = Format(Val(TxtPer.Text), "0.00")
                    .Rows(RwNo).Cells(4).Value = Format(Val(TxtAmt.Text), "0.00")
                    If .Rows(.Rows.Count - 1).Cells(5).Value = Nothing Then
                        .Rows(.Rows.Count - 1).Cells(5).Value = ""
                    End If
                End With
            End If

            ' Recompute every percentage row in both grids, then refresh TxtNetAmount one final
            ' time.
            CalculatePer()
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
    ''' Rows are walked top to bottom, discounts before taxes, so a row that reads the rows above it
    ''' sees their new amounts. Only rows with a positive percent are recalculated. Each cell in
    ''' columns 0 to 4 must hold a value, because .ToString is called on it.
    ''' </summary>
    Private Sub CalculatePer()
        Dim i As Integer
        With DGVDis()
            Dim There As Double = 0
            For i = 0 To .Rows.Count - 1
                If Val(.Rows(i).Cells(3).Value.ToString) > 0 Then

                    ' Total Amount is a percent of TxtTotalAmount; for example, a total of 1000 at
                    ' 10% gives 100.00.
                    If .Rows(i).Cells(1).Value.ToString = "Total Amount" Then
                        There = Val(TxtTotalAmount.Text) * Val(.Rows(i).Cells(3).Value.ToString) / 100
                        .Rows(i).Cells(4).Value = Format(There, "0.00")
                    ElseIf .Rows(i).Cells(1).Value.ToString = "Net Amount" Then
                        ' For a discount, Net Amount is the total run through the discount rows
                        ' above this one, each added or taken off by its +/- sign. For example, a
                        ' total of 1000 with row 0 at 10% minus (100) makes 900, so 5% gives
                        ' 45.00.
                        Dim NetBefore As Double = Val(TxtTotalAmount.Text)
                        Dim k As Integer
                        For k = 0 To i - 1
                            If .Rows(k).Cells(2).Value.ToString = "+" Then
                                NetBefore = NetBefore + Val(.Rows(k).Cells(4).Value.ToString)
                            Else
                                NetBefore = NetBefore - Val(.Rows(k).Cells(4).Value.ToString)
                            End If
                        Next
                        There = NetBefore * Val(.Rows(i).Cells(3).Value.ToString) / 100
                        .Rows(i).Cells(4).Value = Format(There, "0.00")
                    Else
                        Dim j As Integer
                        ' Otherwise the On column names another row. j runs up to and including i,
                        ' and the last matching row wins, giving that row's amount times this
                        ' percent. For example, a row named Tax A at 100.00 and this row on Tax A
                        ' at 10% gives 10.00. If no row matches, the amount is left unchanged.
                        For j = 0 To i
                            If .Rows(i).Cells(1).Value.ToString = .Rows(j).Cells(0).Value.ToString Then
                                There = Val(.Rows(j).Cells(4).Value.ToString) * Val(.Rows(i).Cells(3).Value.ToString) / 100
                                .Rows(i).Cells(4).Value = Format(There, "0.00")
                            End If
                        Next
                    End If
                End If
                ' TxtNetAmount is refreshed after each row so it tracks the discounts recalculated
                ' so far.
                CalculateGrossAmount()
            Next
        End With
        With DGVTax()
            Dim There As Double = 0
            For i = 0 To .Rows.Count - 1
                If Val(.Rows(i).Cells(3).Value.ToString) > 0 Then

                    If .Rows(i).Cells(1).Value.ToString = "Total Amount" Then
                        There = Val(TxtTotalAmount.Text) * Val(.Rows(i).Cells(3).Value.ToString) / 100
                        .Rows(i).Cells(4).Value = Format(There, "0.00")
                    ElseIf .Rows(i).Cells(1).Value.ToString = "Gross Amount" Then
                        ' The gross so far: the net with the tax rows above this one, as a bill
                        ' takes it.
                        Dim GrossBefore As Double = Val(TxtNetAmount.Text)
                        ' Example: with TxtNetAmount at 855 and a row above at plus 102.60, 2% of
                        ' 957.60 is 19.152, which is stored as 19.15.
                        For k As Integer = 0 To i - 1
                            GrossBefore += If(.Rows(k).Cells(2).Value.ToString = "+", 1, -1) * Val(.Rows(k).Cells(4).Value.ToString)
                        Next
                        There = GrossBefore * Val(.Rows(i).Cells(3).Value.ToString) / 100
                        .Rows(i).Cells(4).Value = Format(There, "0.00")
                    ElseIf .Rows(i).Cells(1).Value.ToString = "Net Amount" Then
                        ' For a tax, Net Amount uses TxtNetAmount, which is the total after the
                        ' discount rows only; for example, 855 at 12% gives 102.60.
                        There = Val(TxtNetAmount.Text) * Val(.Rows(i).Cells(3).Value.ToString) / 100
                        .Rows(i).Cells(4).Value = Format(There, "0.00")
                    Else
                        Dim j As Integer
                        For j = 0 To i
                            If .Rows(i).Cells(1).Value.ToString = .Rows(j).Cells(0).Value.ToString Then
                                There = Val(.Rows(j).Cells(4).Value.ToString) * Val(.Rows(i).Cells(3).Value.ToString) / 100
                                .Rows(i).Cells(4).Value = Format(There, "0.00")
                            End If
                        Next
                    End If
                End If
                ' CalculateGrossAmount sums discount rows only, so refreshing here leaves
                ' TxtNetAmount unchanged by the tax rows.
                CalculateGrossAmount()
            Next
        End With
    End Sub

    ''' <summary>
    ''' Only DGVDis is applied here. TxtNetAmount becomes TxtTotalAmount with each discount row's
    ''' amount added when its sign is "+" and subtracted for any other sign; for example, 1000 - 100
    ''' - 45 = 855.
    ''' </summary>
    Private Sub CalculateGrossAmount()
        ' The text box itself serves as the running total, and each step reparses it with Val.
        TxtNetAmount.Text = Val(TxtTotalAmount.Text)
        Dim i As Integer
        With DGVDis()
            For i = 0 To .Rows.Count - 1
                If .Rows(i).Cells(2).Value.ToString = "+" Then
                    TxtNetAmount.Text = Val(TxtNetAmount.Text) + Val(.Rows(i).Cells(4).Value.ToString)
                Else
                    TxtNetAmount.Text = Val(TxtNetAmount.Text) - Val(.Rows(i).Cells(4).Value.ToString)
                End If
            Next
        End With
    End Sub

    Private Sub FrmFixTaxes_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()

    End Sub

    Private Sub FrmFixTaxes_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'SET LEAVE ON ENTER KEY
        For Each oControl As Control In Me.Controls
            ' Only the form's direct children are visited in this loop, so the two panels below
            ' are walked separately with the same handler and font setup.
            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox Or TypeOf oControl Is MaskedTextBox Then
                AddHandler oControl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                oControl.Font = SysFnt
            End If
            'change label font as of textboxes and combo boxes
            'field lables(label bound with data fields)
            ' if there is problem in this code the label which is bound with data field must have tag="" blank
            If TypeOf oControl Is Label Then
                ' Labels with a blank Tag take SysFnt; a label with a non-blank Tag keeps its own
                ' font.
                If oControl.Tag = "" Then
                    oControl.Font = SysFnt
                End If
            End If
        Next
        For Each oControl As Control In PanelGross.Controls
            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox Or TypeOf oControl Is MaskedTextBox Then
                AddHandler oControl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                oControl.Font = SysFnt
            End If
            'change label font as of textboxes and combo boxes
            'field lables(label bound with data fields)
            ' if there is problem in this code the label which is bound with data field must have tag="" blank
            If TypeOf oControl Is Label Then
                If oControl.Tag = "" Then
                    oControl.Font = SysFnt
                End If
            End If
        Next
        For Each oControl As Control In PanelTaxes.Controls
            If TypeOf oControl Is TextBox Or TypeOf oControl Is ComboBox Or TypeOf oControl Is MaskedTextBox Then
                AddHandler oControl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                oControl.Font = SysFnt
            End If
            'change label font as of textboxes and combo boxes
            'field lables(label bound with data fields)
            ' if there is problem in this code the label which is bound with data field must have tag="" blank
            If TypeOf oControl Is Label Then
                If oControl.Tag = "" Then
                    oControl.Font = SysFnt
                End If
            End If
        Next
        '-----Add Item Types in combo
        AddCombo("Select ItemType from ItemTypeMast", CmbITemType, "")
        ' Selecting the first item type raises CmbITemType_SelectedIndexChanged, which loads
        ' nothing unless CmbTaxesFor already has text.
        If CmbITemType.Items.Count > 0 Then CmbITemType.SelectedIndex = 0

        AddColumnsInGrid()

    End Sub

    ''' <summary>
    ''' Resets both grids to no rows and the same six columns. CalculatePer, TxtAmt's handler and
    ''' SaveTable1 address these columns by index: name, On, sign, percent, amount, and the hidden
    ''' UENO.
    ''' </summary>
    Private Sub AddColumnsInGrid()
        With DGVTax
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            .Columns(0).Width = 125
            .Columns(1).Width = 96
            .Columns(2).Width = 30
            .Columns(3).Width = 40
            .Columns(4).Width = 78
            ' The hidden column receives the stored SrNo when rows are loaded from FixTaxes.
            .Columns(5).Visible = False
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With DGVDis
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("TaxWages", "Tax / Wages")
            .Columns.Add("TaxOn", "On")
            .Columns.Add("PM", "+/-")
            .Columns.Add("Per", "%")
            .Columns.Add("Amt", "Amount")
            .Columns.Add("UENO", "UENO")
            .Columns(0).Width = 125
            .Columns(1).Width = 96
            .Columns(2).Width = 30
            .Columns(3).Width = 40
            .Columns(4).Width = 78
            .Columns(5).Visible = False
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        'SAVE FIXED TAXES AND DISCOUNTS IN FixTaxes MASTERS

        If CmbTaxesFor.Text = "" Then
            MsgBox("Select Tax/Discount for", MsgBoxStyle.Critical, Me.Text)
            CmbTaxesFor.Focus() : Exit Sub
        End If
        'DELETE OLDER RECORDS OF SAME TAXES FOR AND ITEM TYPE
        Dim SaveQuery As String = "Delete from FixTaxes " & _
                "where TaxDisFor='" & CmbTaxesFor.Text.Replace("'", "''") & "' and ItemType='" & CmbITemType.Text.Replace("'", "''") & "'"
        ExecuteCmd(SaveQuery)
        Dim i As Integer
        For i = 0 To DGVDis.RowCount - 1
            ' RWNo and TaxDis are the form fields that SaveTable1 reads to pick the grid and row,
            ' so both are set before each SaveRecord call.
            RWNo = i
            TaxDis = "DIS"
            SaveQuery = "Select * from FixTaxes"
            SaveRecord(SaveQuery, False, 1, Me)
        Next
        For i = 0 To DGVTax.RowCount - 1
            RWNo = i
            TaxDis = "TAX"
            SaveQuery = "Select * from FixTaxes"
            SaveRecord(SaveQuery, False, 1, Me)
        Next

        ' After saving, both grids are rebuilt empty and the form and PanelGross are cleared for
        ' the next entry.
        UpdateLog("UPDATE", "Fixed Taxes", 0)
        MsgBox("Record Sucessfully Saved!", MsgBoxStyle.Information, Me.Text)
        AddColumnsInGrid()
        ClearForm(Me)
        ClearForm(PanelGross)
        CmbTaxesFor.Focus()
    End Sub
    Dim RWNo As Integer = 0
    Dim TaxDis As String = ""
    ''' <summary>
    ''' Fills one FixTaxes record from grid row RWNo of DGVDis or DGVTax, chosen by TaxDis. Any
    ''' other TaxDis value fills only the three shared fields at the end.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        Dim UENO As Integer
        If TaxDis = "DIS" Then
            UENO = NextNo("Select Max(UENO) from FixTaxes")
            With DGVDis

                RW("UENO") = UENO
                ' Discount rows are numbered from 1 in grid order.
                RW("SrNo") = RWNo + 1

                RW("Particular") = .Rows(RWNo).Cells(0).Value
                RW("ParticularOn") = .Rows(RWNo).Cells(1).Value
                RW("PM") = .Rows(RWNo).Cells(2).Value
                ' Per and Amount are stored as numbers through Val, although the grid holds them
                ' as formatted text.
                RW("Per") = Val(.Rows(RWNo).Cells(3).Value.ToString)
                RW("Amount") = Val(.Rows(RWNo).Cells(4).Value.ToString)
            End With
        End If
        If TaxDis = "TAX" Then
            UENO = NextNo("Select Max(UENO) from FixTaxes")
            With DGVTax

                RW("UENO") = UENO
                ' Tax rows are numbered after all the discount rows; for example, with 2 discount
                ' rows, tax row 0 gets SrNo 3. This keeps a pair's discounts numbered before its
                ' taxes.
                RW("SrNo") = DGVDis.Rows.Count + RWNo + 1

                RW("Particular") = .Rows(RWNo).Cells(0).Value
                RW("ParticularOn") = .Rows(RWNo).Cells(1).Value
                RW("PM") = .Rows(RWNo).Cells(2).Value
                RW("Per") = Val(.Rows(RWNo).Cells(3).Value.ToString)
                RW("Amount") = Val(.Rows(RWNo).Cells(4).Value.ToString)
            End With
        End If
        RW("TaxDIs") = TaxDis
        RW("TaxDisFor") = CmbTaxesFor.Text
        RW("ItemType") = CmbITemType.Text
    End Sub

    ''' <summary>
    ''' Rebuilds both grids from the stored rows for the selected kind and the current item type,
    ''' with the same body as CmbITemType_SelectedIndexChanged.
    ''' </summary>
    Private Sub CmbTaxesFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbTaxesFor.SelectedIndexChanged
        If CmbTaxesFor.Text = "" Then Exit Sub
        AddColumnsInGrid()
        Dim Que As String = "Select * from FixTaxes where TaxDisFor='" & CmbTaxesFor.Text.Replace("'", "''") & "' and TaxDis='DIS' and ItemType='" & CmbITemType.Text.Replace("'", "''") & "'"
        Dim DT As DataTable = GridSet(Que)
        Dim i As Integer
        For i = 0 To DT.Rows.Count - 1
            With DGVDis
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(i).Item("Particular").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i).Item("ParticularOn").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(i).Item("PM").ToString
                ' Percent and amount come back as the database value's text, not reformatted to
                ' 0.00; the stored SrNo goes into the hidden column.
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(i).Item("Per").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(i).Item("Amount").ToString
                .Rows(.Rows.Count - 1).Cells(5).Value = DT.Rows(i).Item("SrNo").ToString
            End With
        Next


        Que = "Select * from FixTaxes where TaxDisFor='" & CmbTaxesFor.Text.Replace("'", "''") & "' and TaxDis='TAX' and ItemType='" & CmbITemType.Text.Replace("'", "''") & "'"
        DT = GridSet(Que)
        For i = 0 To DT.Rows.Count - 1
            With DGVTax
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(i).Item("Particular").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i).Item("ParticularOn").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(i).Item("PM").ToString
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(i).Item("Per").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(i).Item("Amount").ToString
                .Rows(.Rows.Count - 1).Cells(5).Value = DT.Rows(i).Item("SrNo").ToString
            End With
        Next
    End Sub


    Private Sub DGVDis_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGVDis.CellContentClick

    End Sub

    Private Sub DGVTax_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVTax.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim da As Integer
            da = MsgBox("Are you sure to Delete this Tax!", MsgBoxStyle.YesNo, Me.Text)
            ' Only the row is removed. The remaining amounts and TxtNetAmount keep their values
            ' until CalculatePer runs again from TxtAmt.
            If da = vbYes AndAlso DGVTax.CurrentRow IsNot Nothing Then DGVTax.Rows.RemoveAt(DGVTax.CurrentRow.Index)


        End If
    End Sub

    Private Sub DGVDis_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVDis.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim da As Integer
            da = MsgBox("Are you sure to Delete this Tax!", MsgBoxStyle.YesNo, Me.Text)
            If da = vbYes AndAlso DGVDis.CurrentRow IsNot Nothing Then DGVDis.Rows.RemoveAt(DGVDis.CurrentRow.Index)
        End If

    End Sub

    Private Sub CmbITemType_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbITemType.SelectedIndexChanged
        ' Nothing loads until a kind is chosen; after that, the same reload as for CmbTaxesFor
        ' runs with the new item type.
        If CmbTaxesFor.Text = "" Then Exit Sub

        AddColumnsInGrid()
        Dim Que As String = "Select * from FixTaxes where TaxDisFor='" & CmbTaxesFor.Text.Replace("'", "''") & "' and TaxDis='DIS' and ItemType='" & CmbITemType.Text.Replace("'", "''") & "'"
        Dim DT As DataTable = GridSet(Que)
        Dim i As Integer
        For i = 0 To DT.Rows.Count - 1
            With DGVDis
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(i).Item("Particular").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i).Item("ParticularOn").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(i).Item("PM").ToString
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(i).Item("Per").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(i).Item("Amount").ToString
                .Rows(.Rows.Count - 1).Cells(5).Value = DT.Rows(i).Item("SrNo").ToString
            End With
        Next

        Que = "Select * from FixTaxes where TaxDisFor='" & CmbTaxesFor.Text.Replace("'", "''") & "' and TaxDis='TAX' and ItemType='" & CmbITemType.Text.Replace("'", "''") & "'"
        DT = GridSet(Que)
        For i = 0 To DT.Rows.Count - 1
            With DGVTax
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(i).Item("Particular").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i).Item("ParticularOn").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(i).Item("PM").ToString
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(i).Item("Per").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(i).Item("Amount").ToString
                .Rows(.Rows.Count - 1).Cells(5).Value = DT.Rows(i).Item("SrNo").ToString
            End With
        Next
    End Sub
End Class
