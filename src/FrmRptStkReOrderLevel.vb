Public Class FrmRptStkReOrderLevel
    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub
    Private Sub DisplayRecords()
        Dim Str As String
        Str = "Select Item_ID, Item_Code, Item_Name, Reorder_Level_Stock, Stock from ClosingStockQuery where Maintain_Stock='YES'"
        ' Rows are kept only when stock has fallen to or below the reorder level. For example, a
        ' reorder level of 10 with stock 10 is listed, but stock 11 is not.
        Str = Str & " and Reorder_Level_Stock>=Stock"
        ' A filter is appended only when its box is non-blank after trimming. Single quotes are
        ' doubled, so O'Neil becomes O''Neil inside the SQL literal. Text boxes match a substring
        ' through LIKE with % on both sides.
        If Trim(TxtItemCode.Text) <> "" Then Str = Str & " and Item_Code like '%" & Replace(TxtItemCode.Text, "'", "''") & "%'"
        ' Combo filters compare with equality, so they need the exact stored value rather than a
        ' fragment.
        If Trim(CmbBrandName.Text) <> "" Then Str = Str & " and Brand_Name='" & Replace(CmbBrandName.Text, "'", "''") & "'"
        If Trim(TxtItemName.Text) <> "" Then Str = Str & " and Item_Name like '%" & Replace(TxtItemName.Text, "'", "''") & "%'"
        If Trim(TxtItemDesc.Text) <> "" Then Str = Str & " and Item_Description like '%" & Replace(TxtItemDesc.Text, "'", "''") & "%'"
        If Trim(CmbItemType.Text) <> "" Then Str = Str & " and Item_Type='" & Replace(CmbItemType.Text, "'", "''") & "'"
        If Trim(CmbCompanyName.Text) <> "" Then Str = Str & " and Company_Name='" & Replace(CmbCompanyName.Text, "'", "''") & "'"
        If Trim(TxtPackingSize.Text) <> "" Then Str = Str & " and Packing_Size like '%" & Replace(TxtPackingSize.Text, "'", "''") & "%'"
        If Trim(CmbExempted.Text) <> "" Then Str = Str & " and Exempted='" & Replace(CmbExempted.Text, "'", "''") & "'"
        ' The grid is rebound to the new result on each call, so the column styling below is
        ' applied again after the bind.
        DGV1.DataSource = HPLib.DBHandel.GridSet(Str)
        ' Indexes 3 and 4 follow the SELECT order, which makes them Reorder_Level_Stock and Stock.
        ' Reordering the select list would right-align the wrong columns.
        DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub
    Private Sub FrmRptStkReOrderLevel_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        ' Ctrl+X exports the grid as currently shown, and Ctrl+P prints it.
        If e.Control And e.KeyCode = Keys.X Then
            HPLib.DBHandel.DGVToExcel(DGV1, "Reorder Level Stock Report", 1)
        End If
        If e.Control And e.KeyCode = Keys.P Then
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Re-Order Level Stock Report", "")
        End If
    End Sub
    Private Sub FrmRptStkReOrderLevel_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The combos are filled before the first DisplayRecords call, so the filters are in place
        ' when the initial list loads.
        HPLib.DBHandel.AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        HPLib.DBHandel.AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        HPLib.DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        DisplayRecords()
        ' Only direct children of TableLayoutPanel1 get the Enter-key handler and the system font.
        For Each c As Control In TableLayoutPanel1.Controls
            If TypeOf (c) Is TextBox Or TypeOf (c) Is ComboBox Or TypeOf (c) Is MaskedTextBox Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            If TypeOf (c) Is Label Then
                ' Only labels with an empty Tag take the system font. Labels with a Tag keep their
                ' designed font.
                If c.Tag = "" Then
                    c.Font = SysFnt
                End If
            End If
        Next
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' This gives the same output as the Ctrl+P shortcut.
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Re-Order Level Stock Report", "")
    End Sub
End Class
