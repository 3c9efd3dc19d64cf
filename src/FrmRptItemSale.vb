' Builds an item-level sale or purchase report into a grid, which can then be printed or exported
' to Excel. On load, the date pickers are set to an April-to-March year taken from CurrentYear.
' Input controls get the shared font and Enter-key handling, and the item type list is filled. The
' customer button gets an account code from a search dialog through the shared ReturnValue. The
' Show button runs ShowRecords, which adds each non-empty filter to a single SQL string.
Imports HPLib

Public Class FrmRptItemSale
    Private Sub FrmRptItemSale_KeyDown(sender As System.Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then DBHandel.DGVToExcel(DGV1, "ITEM " & CmbReportFor.Text & " REPORT", 2)
    End Sub

    Private Sub FrmRptItemSale_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim strYear1, strYear2 As String
        ' For a CurrentYear value such as "2023-24", strYear1 becomes "2023" and strYear2 becomes
        ' "2024", giving 1 April 2023 to 31 March 2024.
        strYear1 = Microsoft.VisualBasic.Left(CurrentYear, 4)
        strYear2 = Microsoft.VisualBasic.Right(CurrentYear, 2)
        strYear2 = "20" & strYear2
        DTPDate1.Value = New Date(strYear1, 4, 1)
        DTPDate2.Value = New Date(strYear2, 3, 31)

        Dim ctrl As Control
        For Each ctrl In Me.Controls
            If TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is MaskedTextBox Or TypeOf (ctrl) Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf (ctrl) Is Label Then
                ' Labels with a non-empty Tag keep their own font.
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next ctrl

        DBHandel.AddCombo("Select ItemType from ItemTypeMast", CmbItemType, "ALL TYPES")
        If CmbItemType.Items.Count > 0 Then CmbItemType.SelectedIndex = 0
        CmbReportFor.SelectedIndex = 0
    End Sub

    Private Sub BtnCustomer_Click(sender As System.Object, e As System.EventArgs) Handles BtnCustomer.Click
        AcUnder.Add("Sundry Debtors")
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtCustCode.Text = ReturnValue
            TxtCustomerName.Text = DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtCustCode.Text)
            BtnShow.Focus()
        End If
        ' Clearing ReturnValue here stops a later search from picking up this code.
        ReturnValue = ""
    End Sub

    Private Sub ShowRecords()
        ' Item name and HSN are looked up for each row through subqueries, and the CGST and SGST
        ' columns both show ExpAmt.
        Dim SqlStr As String = "Select TrDate, Party_Name, (Select Item_Name from ItemMast where ITEM_ID=TransactionPrintQuery.ITEM_ID)as ITEM_NAME, (Select ModelNo from ItemMast where ITEM_ID=TransactionPrintQuery.ITEM_ID)as HSN_NO, Qty, Unit, Rate,Amount,DisAmt As Discount,ExpAmt as CGST,ExpAmt as SGST, Total from TransactionPrintQuery "

        ' Any report type other than "SALE" selects the purchase transaction types.
        If CmbReportFor.Text = "SALE" Then
            SqlStr &= " where Tr_Type In ('Credit Sale','Cash Sale')"
        Else
            SqlStr &= " where Tr_Type In ('Credit Purchase','Cash Purchase')"
        End If
        ' Dates are written as #dd-MMM-yyyy# literals, and both ends of the range are included.
        SqlStr = SqlStr & " and TrDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"
        If TxtCustCode.Text <> "" Then SqlStr = SqlStr & " and Ac_ID=" & TxtCustCode.Text & ""
        ' Single quotes are doubled so the typed text stays inside the SQL string literal.
        If TxtHSNNo.Text <> "" Then SqlStr = SqlStr & " and ITEM_ID in (Select ITEM_ID from ItemMast where ModelNo='" & TxtHSNNo.Text.Replace("'", "''") & "')"
        If TxtItemName.Text <> "" Then SqlStr = SqlStr & " and Item_Name Like '%" & TxtItemName.Text.Replace("'", "''") & "%'"
        ' "ALL TYPES" is the first entry added at load, and choosing it applies no type filter.
        If CmbItemType.Text <> "ALL TYPES" Then SqlStr = SqlStr & " and ItemType='" & CmbItemType.Text.Replace("'", "''") & "'"
        DGV1.DataSource = DBHandel.GridSet(SqlStr)
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "ITEM " & CmbReportFor.Text & " REPORT", "")
    End Sub

    Private Sub BtnShow_Click(sender As System.Object, e As System.EventArgs) Handles BtnShow.Click
        ShowRecords()
    End Sub
End Class
