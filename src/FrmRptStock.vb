''' <summary>
''' Shows each stock-kept item's closing balance at the end of a chosen day, for one godown or all,
''' with the same item filters as the price list. Load fills the master combos and the godown list,
''' selects "-Select-", sets up keys and fonts, and lists once. Show lists again. DisplayRecords
''' first fetches the matching items, then fills a Stock column item by item from GetItemClBal, so
''' each row costs one more balance lookup. Ctrl+X or Ctrl+P, or Print, give output, and Esc closes.
''' </summary>
Public Class FrmRptStock

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub

    ''' <summary>
    ''' Lists the stock items with their closing stock at the end of the chosen day, from
    ''' GetItemClBal (stock before the next day), for one godown or, with "-Select-", all of them.
    ''' Each non-blank filter adds a ? and its value: text boxes match anywhere, combo boxes exactly.
    ''' </summary>
    Private Sub DisplayRecords()
        ' Maintain_Stock='YES' is the fixed first condition, so every filter below can start with
        ' " and".
        Dim Str As String = "Select Item_ID, Item_Code, Item_Name, Unit from ItemMast where Maintain_Stock='YES'"
        Dim Vals As New List(Of String)
        If Trim(TxtItemCode.Text) <> "" Then Str &= " and Item_Code like ?" : Vals.Add("%" & TxtItemCode.Text & "%")
        If Trim(CmbBrandName.Text) <> "" Then Str &= " and Brand_Name=?" : Vals.Add(CmbBrandName.Text)
        If Trim(TxtItemName.Text) <> "" Then Str &= " and Item_Name like ?" : Vals.Add("%" & TxtItemName.Text & "%")
        If Trim(TxtItemDesc.Text) <> "" Then Str &= " and Item_Description like ?" : Vals.Add("%" & TxtItemDesc.Text & "%")
        If Trim(CmbItemType.Text) <> "" Then Str &= " and Item_Type=?" : Vals.Add(CmbItemType.Text)
        If Trim(CmbCompanyName.Text) <> "" Then Str &= " and Company_Name=?" : Vals.Add(CmbCompanyName.Text)
        If Trim(TxtPackingSize.Text) <> "" Then Str &= " and Packing_Size like ?" : Vals.Add("%" & TxtPackingSize.Text & "%")
        If Trim(CmbExempted.Text) <> "" Then Str &= " and Exempted=?" : Vals.Add(CmbExempted.Text)
        ' Vals holds the filter values in the same order as their ? marks.
        Dim Tbl As DataTable = GridSetParam(Str & " Order By Item_ID", Vals.ToArray)
        Dim Gd As String = ""
        ' Any combo text other than "-Select-", even typed text, is passed on as a godown name.
        If CmbGodown.Text <> "-Select-" Then Gd = CmbGodown.Text
        ' The column is added to the fetched table before binding, so it becomes grid column 4,
        ' after Unit. The alignment below relies on that position.
        Tbl.Columns.Add("Stock", GetType(Double))
        For Each Rw As DataRow In Tbl.Rows
            ' Passing the next day counts the whole chosen day. For example, 15-Mar chosen passes
            ' 16-Mar 00:00, so movements made during 15-Mar are included.
            Rw("Stock") = GetItemClBal(Rw("Item_ID"), DTPDate1.Value.Date.AddDays(1), Gd)
        Next
        DGV1.DataSource = Tbl
        DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
    End Sub

    Private Function SubTitle() As String
        ' With all godowns, the subtitle shows "-Select-" as it stands.
        Return "Godown: " & CmbGodown.Text & " - As On: " & Format(DTPDate1.Value, "dd-MMM-yyyy")
    End Function

    Private Sub FrmRptStock_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Closing Stock Report", 1)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Closing Stock Report", SubTitle())
    End Sub

    Private Sub FrmRptStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        HPLib.DBHandel.AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        HPLib.DBHandel.AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        HPLib.DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")
        ' "-Select-" is the first godown entry and means all godowns.
        HPLib.DBHandel.AddCombo("Select Godown from GodownMast Order By Godown", CmbGodown, "-Select-")
        ' Index 0 is "-Select-", so the first listing covers all godowns.
        CmbGodown.SelectedIndex = 0
        For Each c As Control In TableLayoutPanel1.Controls
            If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is DateTimePicker Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            If TypeOf c Is Label Then c.Font = SysFnt
        Next
        DisplayRecords()
        SetFocusColor(TableLayoutPanel1)
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Closing Stock Report", SubTitle())
    End Sub

End Class
