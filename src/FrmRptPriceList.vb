''' <summary>
''' Shows a filterable list of items with their MRP and three sale rates in a grid that can be
''' printed or exported. Load fills the brand, company and item type combos, hooks Enter-to-next and
''' the system font onto the layout panel's controls, and lists once. Show lists again with the
''' current filters. Ctrl+X exports, Ctrl+P or Print prints, and Esc closes.
''' </summary>
Public Class FrmRptPriceList

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub

    ''' <summary>
    ''' Lists the items and their rates. Each non-blank filter adds a ? and its value: text boxes
    ''' match anywhere with LIKE, combo boxes need an exact match.
    ''' </summary>
    Private Sub DisplayRecords()
        ' The fixed "where 1=1" lets each filter be appended as " and ..." whether or not an
        ' earlier filter was added.
        Dim Str As String = "Select Item_ID, Item_Code, Item_Name, Unit, MRP, Cash_Sale_Rate, Credit_Sale_Rate, WholeSale_Rate from ItemMast where 1=1"
        ' Values go in the same order as the ? marks they fill, because OleDb parameters are
        ' matched by position. For example, item code "AB" and item type "Seeds" give "Item_Code
        ' like ? and Item_Type=?" with the values "%AB%" and "Seeds".
        Dim Vals As New List(Of String)
        If Trim(TxtItemCode.Text) <> "" Then Str &= " and Item_Code like ?" : Vals.Add("%" & TxtItemCode.Text & "%")
        If Trim(CmbBrandName.Text) <> "" Then Str &= " and Brand_Name=?" : Vals.Add(CmbBrandName.Text)
        If Trim(TxtItemName.Text) <> "" Then Str &= " and Item_Name like ?" : Vals.Add("%" & TxtItemName.Text & "%")
        If Trim(TxtItemDesc.Text) <> "" Then Str &= " and Item_Description like ?" : Vals.Add("%" & TxtItemDesc.Text & "%")
        If Trim(CmbItemType.Text) <> "" Then Str &= " and Item_Type=?" : Vals.Add(CmbItemType.Text)
        If Trim(CmbCompanyName.Text) <> "" Then Str &= " and Company_Name=?" : Vals.Add(CmbCompanyName.Text)
        If Trim(TxtPackingSize.Text) <> "" Then Str &= " and Packing_Size like ?" : Vals.Add("%" & TxtPackingSize.Text & "%")
        If Trim(CmbExempted.Text) <> "" Then Str &= " and Exempted=?" : Vals.Add(CmbExempted.Text)
        DGV1.DataSource = GridSetParam(Str & " Order By Item_Name", Vals.ToArray)
        ' Columns 4 to 7 are MRP and the three sale rates.
        For I As Integer = 4 To 7
            DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        Next
    End Sub

    Private Sub FrmRptPriceList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Price List", 1)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Price List", "")
    End Sub

    Private Sub FrmRptPriceList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The brand, company and item type lists come from their master tables. A combo left blank
        ' adds no filter in DisplayRecords.
        HPLib.DBHandel.AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        HPLib.DBHandel.AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        HPLib.DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        For Each c As Control In TableLayoutPanel1.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            If TypeOf c Is Label Then c.Font = SysFnt
        Next
        DisplayRecords()
        SetFocusColor(TableLayoutPanel1)
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Price List", "")
    End Sub

End Class
