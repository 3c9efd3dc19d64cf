''' <summary>
''' Lists opening stock, meaning item master rows joined to their stock rows whose entry type is
''' ITEM_MASTER, with quantity, rate and quantity times rate as valuation. On load, the brand,
''' company and item type combos are filled and the inputs are reset, then the grid is filled once.
''' The Show button refills it using whichever search fields are non-blank. Escape closes the form,
''' Ctrl+X exports the grid to Excel, and Ctrl+P or the Print button prints the grid under the
''' company name.
''' </summary>
Public Class FrmRptOpStock

#Region "Show Button code"

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayInGrid()
    End Sub

    ''' <summary>
    ''' Text boxes match by substring through like '%…%', while combos match exactly. Each value has
    ''' its single quotes doubled, so O'Neil is sent as O''Neil inside the literal.
    ''' </summary>
    Private Sub DisplayInGrid()
        Dim strsql As String = "SELECT ItemMast.ITEM_ID, ItemMast.Item_Name, ItemMast.Unit, ItemStock.TDate, " & _
                               "ItemStock.InWard as Qty, ItemStock.Rate,(ItemStock.InWard * ItemStock.Rate)As Valuation " & _
                               "FROM ItemMast " & _
                               "INNER JOIN ItemStock ON ItemMast.ITEM_ID = ItemStock.ITEM_ID"
        ' The fixed WHERE is always present, so every optional filter below can start with " and".
        strsql = strsql & " Where ItemStock.TrEntryType='ITEM_MASTER'"

        If Trim(TxtItemCode.Text) <> "" Then strsql = strsql & " and ItemMast.Item_Code like '%" & Replace(TxtItemCode.Text, "'", "''") & "%'"
        If Trim(CmbBrandName.Text) <> "" Then strsql = strsql & " and ItemMast.Brand_Name='" & Replace(CmbBrandName.Text, "'", "''") & "'"
        If Trim(TxtItemName.Text) <> "" Then strsql = strsql & " and ItemMast.Item_Name like '%" & Replace(TxtItemName.Text, "'", "''") & "%'"
        If Trim(TxtItemDesc.Text) <> "" Then strsql = strsql & " and ItemMast.Item_Description like '%" & Replace(TxtItemDesc.Text, "'", "''") & "%'"
        If Trim(CmbItemType.Text) <> "" Then strsql = strsql & " and ItemMast.Item_Type='" & Replace(CmbItemType.Text, "'", "''") & "'"
        If Trim(CmbCompanyName.Text) <> "" Then strsql = strsql & " and ItemMast.Company_Name='" & Replace(CmbCompanyName.Text, "'", "''") & "'"
        If Trim(TxtPackingSize.Text) <> "" Then strsql = strsql & " and ItemMast.Packing_Size like '%" & Replace(TxtPackingSize.Text, "'", "''") & "%'"
        If Trim(CmbExempted.Text) <> "" Then strsql = strsql & " and ItemMast.Exempted='" & Replace(CmbExempted.Text, "'", "''") & "'"

        strsql = strsql & " Order By  ItemMast.Item_ID"

        ' Each call replaces the grid's whole data source with the new result.
        DGV1.DataSource = HPLib.DBHandel.GridSet(strsql)


        ' Indexes 4, 5 and 6 are Qty, Rate and Valuation in SELECT order, so reordering the
        ' query's columns moves this alignment. The row check skips styling when the query returns
        ' nothing.
        If DGV1.RowCount > 0 Then
            DGV1.Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(5).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            DGV1.Columns(6).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End If

    End Sub

#End Region

#Region "Form Shortcut Key"

    Private Sub FrmRptOpStock_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown

        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Opening Stock Report", 1)
        If e.Control And e.KeyCode = Keys.P Then Print_DataGridView(DGV1, CmpFullName, "Opening Stock Report", "")

    End Sub

#End Region

#Region "Form Load"

    Private Sub FrmRptOpStock_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        HPLib.DBHandel.AddCombo("Select BrandName from BrandMast Order By BrandName", CmbBrandName, "")
        HPLib.DBHandel.AddCombo("Select CompanyName from CompanyNameMast Order By CompanyName", CmbCompanyName, "")
        HPLib.DBHandel.AddCombo("Select ItemType from ItemTypeMast Order By ItemType", CmbItemType, "")

        ' Only direct children of TableLayoutPanel1 are visited.
        For Each CTL As Control In TableLayoutPanel1.Controls
            If TypeOf CTL Is TextBox Or TypeOf CTL Is ComboBox Or TypeOf CTL Is MaskedTextBox Then
                AddHandler CTL.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                CTL.Font = SysFnt
            End If
            ' Inputs are reset before the DisplayInGrid call below, so it applies only filters
            ' that are still non-blank.
            If TypeOf CTL Is TextBox Then CTL.Text = ""
            If TypeOf CTL Is ComboBox Then
                Dim cmb As ComboBox = CTL
                cmb.SelectedIndex = -1
            End If
            If TypeOf CTL Is Label Then
                ' Labels with a non-empty Tag keep their own font.
                If CTL.Tag = "" Then CTL.Font = SysFnt
            End If
        Next

        DisplayInGrid()
        SetFocusColor(TableLayoutPanel1)

    End Sub

#End Region

#Region "Print Button code"

    ''' <summary>
    ''' Prints the same grid and title as Ctrl+P.
    ''' </summary>
    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        Print_DataGridView(DGV1, CmpFullName, "Opening Stock Report", "")
    End Sub

#End Region

End Class
