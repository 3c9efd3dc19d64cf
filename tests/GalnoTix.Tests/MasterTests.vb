Imports GalnoTix
Imports HPLib.DBHandel

''' <summary>The masters: accounts, items with opening stock, lookup lists, groups and assets, saved through their forms.</summary>
Public Class MasterTests

    ''' <summary>
    ''' PressOnRow moves the current cell to the first row whose column Col reads Text (an empty
    ''' cell reads ""), then calls the form's private key handler with the given key; First fails if
    ''' no row matches.
    ''' </summary>
    Private Shared Sub PressOnRow(G As DataGridView, Col As Integer, Text As String, Key As Keys, Target As Form)
        G.CurrentCell = G.Rows.Cast(Of DataGridViewRow).First(Function(R) If(R.Cells(Col).Value, "").ToString = Text).Cells(0)
        CallPrivate(Target, "DGV1_KeyDown", G, New KeyEventArgs(Key))
    End Sub

    ''' <summary>Runs Act while a timer picks, in any open lookup of type T, the row whose column Col reads Text.</summary>
    Friend Shared Sub Picking(Of T As Form)(Act As Action, Col As Integer, Text As String)
        ' A form timer ticks every 50 ms on the UI thread, so its handler runs while the thread
        ' waits in a modal lookup's message loop.
        Dim Tm As New Timer With {.Interval = 50}
        AddHandler Tm.Tick, Sub()
                                ' The open forms are copied into a list first, because pressing
                                ' Enter can close a lookup and so change Application.OpenForms
                                ' during the loop.
                                For Each L As Form In Application.OpenForms.OfType(Of T).ToList
                                    ' Controls.Find searches nested containers for the lookup's
                                    ' grid, and (0) assumes it has one named DGV1.
                                    PressOnRow(L.Controls.Find("DGV1", True)(0), Col, Text, Keys.Enter, L)
                                Next
                            End Sub
        ' The timer starts before Act, because Act may block in a modal lookup until a row is
        ' picked.
        Tm.Start()
        Act()
        ' The timer is stopped once Act returns, so later lookups are not picked by it.
        Tm.Stop()
    End Sub

    <Fact>
    Public Sub AccountsOfTwoTypesAreSavedWithOpeningBalancesAndOneIsEdited()
        LogInDemo()
        ' AcMastType decides what the account form makes; a Customer is placed under Sundry
        ' Debtors, as checked below.
        GlobalData.AcMastType = "Customer"
        Dim C As New FrmAcMaster
        C.Show()
        C.TxtAccountName.Text = "Ram Traders"
        C.TxtOpeningBalance.Text = "1500"
        C.CmbCRDR.Text = "DR"
        DismissingMessages(Sub() C.BtnSave.PerformClick())
        C.Close()
        GlobalData.AcMastType = "Supplier"
        Dim S As New FrmAcMaster
        S.Show()
        S.TxtAccountName.Text = "Shyam Supply"
        S.TxtOpeningBalance.Text = "700"
        S.CmbCRDR.Text = "CR"
        DismissingMessages(Sub() S.BtnSave.PerformClick())
        ' F2 on the saved row opens it for editing, so the next save updates that row, and the
        ' count of 1 below shows no second row was made.
        PressOnRow(S.DGV1, 1, "Shyam Supply", Keys.F2, S)
        S.TxtMobile.Text = "9800000001"
        DismissingMessages(Sub() S.BtnSave.PerformClick())
        S.Close()
        Dim Ram As DataRow = ViewRecord("Select * from AcMaster where Account_Name='Ram Traders'")
        Assert.Equal("Sundry Debtors", Ram("Under"))
        Assert.Equal(1500.0, CDbl(Ram("Opening_Balance")))
        Dim Shyam As DataTable = GridSet("Select * from AcMaster where Account_Name='Shyam Supply'")
        Assert.Equal(1, Shyam.Rows.Count)
        Assert.Equal("Sundry Creditors", Shyam.Rows(0)("Under"))
        Assert.Equal("CR", Shyam.Rows(0)("CRDR"))
        Assert.Equal("9800000001", Shyam.Rows(0)("Mobile"))
    End Sub

    <Fact>
    Public Sub ItemsWithOpeningStockAreFoundThroughTheItemSearch()
        LogInDemo()
        Dim F As New FrmItemMast
        F.Show()
        ' The same form saves both items, so it must clear itself between saves.
        For Each Item In {"Soap", "Oil"}
            F.TxtItemName.Text = Item
            F.CmbUnit.Text = "NOS"
            F.CmbGodown.Text = "MAIN"
            F.TxtInWard.Text = "10"
            F.TxtRate.Text = "20"
            DismissingMessages(Sub() F.BtnSave.PerformClick())
        Next
        F.Close()
        ' Opening stock rows have the type ITEM_MASTER; ordering by SrNo puts Oil second.
        Dim Stock As DataTable = GridSet("Select * from ItemStock where TrEntryType='ITEM_MASTER' Order By SrNo")
        Assert.Equal(2, Stock.Rows.Count)
        Assert.Equal("MAIN", Stock.Rows(1)("Godown"))
        ' Each item's opening stock gets its own system batch number.
        Assert.NotEqual(Stock.Rows(0)("SysBatchNo"), Stock.Rows(1)("SysBatchNo"))
        Dim Search As New FrmItemSearch
        Search.Show()
        ' The lower-case search text still finds "Oil", and the first row of the filtered grid
        ' must be it.
        Search.TxtItemName.Text = "oil"
        Search.DGV1.CurrentCell = Search.DGV1.Rows(0).Cells(0)
        CallPrivate(Search, "DGV1_KeyDown", Search.DGV1, New KeyEventArgs(Keys.Enter))
        ' Enter on the search result places the item's ITEM_ID in GlobalData.ReturnValue.
        Assert.Equal(ViewSingleRecord("Select ITEM_ID from ItemMast where Item_Name='Oil'"), GlobalData.ReturnValue)
    End Sub

    <Fact>
    Public Sub LookupListsAndGroupsTakeAndLoseAnEntry()
        LogInDemo()
        ' GenMaster chooses which lookup list the form edits; "Item Type" rows go to ItemTypeMast
        ' with their GST rates.
        GlobalData.GenMaster = "Item Type"
        Dim G As New FrmGenMast
        G.Show()
        G.TxtFieldValue.Text = "Fertilizer"
        ' The state rates 9 + 9 add up to the IGST rate of 18.
        G.TxtCGST.Text = "9" : G.TxtSGST.Text = "9" : G.TxtIGST.Text = "18"
        DismissingMessages(Sub() G.BtnSave.PerformClick())
        Assert.Equal("18", ViewSingleRecord("Select IGSTRate from ItemTypeMast where ItemType='Fertilizer'"))
        ' Another type renamed to it is refused; under its own name its rates change.
        G.TxtFieldValue.Text = "Seeds"
        ' "Seeds" is saved with the same rates still in the boxes.
        DismissingMessages(Sub() G.BtnSave.PerformClick())
        PressOnRow(G.DGV1, 0, "Seeds", Keys.F2, G)
        G.TxtFieldValue.Text = "Fertilizer"
        ' Renaming Seeds to the existing Fertilizer is refused.
        Assert.Contains("This Value is alredy Exists!", DismissingMessages(Sub() G.BtnSave.PerformClick()))
        PressOnRow(G.DGV1, 0, "Fertilizer", Keys.F2, G)
        G.TxtIGST.Text = "12"
        ' Saved under its own name, the edit passes, so the duplicate check leaves out the record
        ' being edited.
        DismissingMessages(Sub() G.BtnSave.PerformClick())
        Assert.Equal("12", ViewSingleRecord("Select IGSTRate from ItemTypeMast where ItemType='Fertilizer'"))
        ' Delete asks for confirmation, and "Yes" removes the row.
        DismissingMessages(Sub() PressOnRow(G.DGV1, 0, "Fertilizer", Keys.Delete, G), "Yes")
        Assert.False(RowStatus("Select * from ItemTypeMast where ItemType='Fertilizer'"))
        G.Close()

        Dim M As New FrmGroupMaster
        M.Show()
        M.TxtGroupName.Text = "Branch Accounts"
        M.CmbUnder.Text = "Current Assets"
        DismissingMessages(Sub() M.BtnSave.PerformClick())
        ' A group under Current Assets is given a Balance Sheet row in the report settings when it
        ' is saved.
        Assert.Equal("Balance Sheet", ViewSingleRecord("Select RptName from AcRptSetting where GroupName='Branch Accounts'"))
        ' A group on a report is kept until the report setting lets it go.
        Dim R As New FrmRptAcSetting
        R.Show()
        R.CmbSettingFor.Text = "Balance Sheet"
        R.DGVDr.CurrentCell = R.DGVDr.Rows.Cast(Of DataGridViewRow).First(Function(W) W.Cells(0).Value = "Branch Accounts").Cells(0)
        ' DGVDr lists the debit side; Delete with "Yes" takes the group off the report, and the
        ' save after it stores that.
        DismissingMessages(Sub() CallPrivate(R, "DGVDr_KeyDown", R.DGVDr, New KeyEventArgs(Keys.Delete)), "Yes")
        DismissingMessages(Sub() R.BtnSave.PerformClick())
        R.Close()
        ' With no report holding it, the group can now be deleted.
        DismissingMessages(Sub() PressOnRow(M.DGV1, 0, "Branch Accounts", Keys.Delete, M), "Yes")
        Assert.False(RowStatus("Select * from AcGroupMaster where Group_Name='Branch Accounts'"))
        M.Close()
    End Sub

    <Fact>
    Public Sub AnAssetIsSavedAndFoundThroughTheAssetSearch()
        LogInDemo()
        ' "Asset Type" points the general master at the asset types, so Furniture is there for the
        ' asset form's combo box.
        GlobalData.GenMaster = "Asset Type"
        Dim G As New FrmGenMast
        G.Show()
        G.TxtFieldValue.Text = "Furniture"
        DismissingMessages(Sub() G.BtnSave.PerformClick())
        G.Close()
        Dim F As New FrmAssetMast
        F.Show()
        F.TxtAssetName.Text = "Office Chair"
        F.CmbAssetType.Text = "Furniture"
        F.TxtQty.Text = "4"
        F.TxtValuation.Text = "8000"
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        F.Close()
        Dim S As New FrmAssetSearch
        S.Show()
        S.DGV1.CurrentCell = S.DGV1.Rows(0).Cells(0)
        ' Enter on the first row places the asset's code in ReturnValue.
        CallPrivate(S, "DGV1_KeyDown", S.DGV1, New KeyEventArgs(Keys.Enter))
        ' The code is joined into the query with no quotes, so it is used as a number.
        Assert.Equal("Office Chair", ViewSingleRecord("Select AssetName from AssetMast where AssetCode=" & GlobalData.ReturnValue))
    End Sub

    <Fact>
    Public Sub ASaveWithAnEmptyRequiredFieldIsRefused()
        LogInDemo()
        ' AllowNull 'N' makes the customer's Mobile field required.
        ExecuteCmd("Update AcMastSetting set AllowNull='N' where ACType='Customer' and FieldName='Mobile'")
        GlobalData.AcMastType = "Customer"
        Dim C As New FrmAcMaster
        C.Show()
        C.TxtAccountName.Text = "Ram Traders"
        DismissingMessages(Sub() C.BtnSave.PerformClick())
        ' The refusal is shown through the error provider on the Mobile box.
        Assert.Equal("Mobile can not be empty", C.ErrorProvider1.GetError(C.TxtMobile))
        ' No customer row is written.
        Assert.False(RowStatus("Select * from AcMaster where Account_Name='Ram Traders'"))
        C.Close()
    End Sub

    <Fact>
    Public Sub ANewGroupUnderAnExistingNameIsRefused()
        LogInDemo()
        Dim M As New FrmGroupMaster
        M.Show()
        M.TxtGroupName.Text = "Sundry Debtors"
        M.CmbUnder.Text = "Current Assets"
        Assert.Contains("This Group Name is alredy exists!", DismissingMessages(Sub() M.BtnSave.PerformClick()))
        ' The existing group is still there only once.
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from AcGroupMaster where Group_Name='Sundry Debtors'"))
        M.Close()
    End Sub

    <Fact>
    Public Sub ABillOfMaterialChosenTwiceIsSavedOnce()
        LogInDemo(Licensed:=True)
        VoucherTests.Items()
        ' A BOM line and a material line for item 2 already exist before the form opens.
        ExecuteCmd("Insert into BOM(ForItemID,SrNo,ItemID,Qty) values(2,1,1,3)")
        ExecuteCmd("Insert into BOM_Material(ForItemID,SrNo,Material,Qty,Rate,Amount) values(2,1,'Thread',1,5,5)")
        Dim F As New FrmBOM
        F.Show()
        ' The timer picks Sugar in the item search that the button opens.
        Picking(Of FrmItemSearch)(Sub() F.BtnItemCode1.PerformClick(), 2, "Sugar")
        ' The same item is picked a second time, so its lines are loaded again.
        Picking(Of FrmItemSearch)(Sub() F.BtnItemCode1.PerformClick(), 2, "Sugar")
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        ' After the save there is one row in BOM and one in BOM_Material for item 2, not doubled.
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from BOM where ForItemID=2"))
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from BOM_Material where ForItemID=2"))
        F.Close()
    End Sub

    <Fact>
    Public Sub ProductionScalesTheConsumablesByTheQuantityProduced()
        LogInDemo(Licensed:=True)
        VoucherTests.Items()
        ' One unit of item 2 consumes 1 Thread at rate 5.
        ExecuteCmd("Insert into BOM_Material(ForItemID,SrNo,Material,Qty,Rate,Amount) values(2,1,'Thread',1,5,5)")
        Dim F As New FrmProduction
        F.Show()
        F.TxtItemID1.Text = "2" : F.TxtProduceQty.Text = "10"
        ' The private LinkClicked handler is called directly to build the consumables grid.
        CallPrivate(F, "LnkGenrate_LinkClicked", F, Nothing)
        ' Quantity per unit 1 × 10 produced = 10.
        Assert.Equal(10.0, CDbl(F.DGVC.Rows(0).Cells(2).Value))
        ' 10 consumed × rate 5 = 50.00.
        Assert.Equal("50.00", F.TxtConsumAmt.Text)
        F.Close()
    End Sub

    <Fact>
    Public Sub AReopenedTransferKeepsItsExpiryDate()
        LogInDemo(Licensed:=True)
        VoucherTests.Items()
        Dim F As New FrmStockTransfer
        F.Show()
        F.CmbFromGodown.Text = "MAIN" : F.CmbToGodown.Text = "SHOP"
        ' The current stock label is set by hand, so the line passes the available-stock check
        ' without a lookup.
        F.TxtITemID.Text = "1" : F.TxtQty.Text = "30" : F.LblCrStock.Text = "100" : F.TxtRate.Text = "50" : F.TxtSysBatchNo.Text = "1"
        F.TxtExpDate.Text = "31/12/2027"
        ' BtnAdd_Click is private and is called by reflection to add the line to the grid.
        DismissingMessages(Sub() CallPrivate(F, "BtnAdd_Click", F, EventArgs.Empty))
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        ' Opened over two lines not yet saved, the transfer shows and saves its own line alone.
        For Each Qty In {"2", "3"}
            F.TxtITemID.Text = "1" : F.TxtQty.Text = Qty : F.LblCrStock.Text = "100"
            DismissingMessages(Sub() CallPrivate(F, "BtnAdd_Click", F, EventArgs.Empty))
        Next
        ' Ctrl+F opens the list of transfers, and the timer picks entry number 1 from column 0.
        Picking(Of FrmList)(Sub() CallPrivate(F, "FrmStockTransfer_KeyDown", F, New KeyEventArgs(Keys.Control Or Keys.F)), 0, "1")
        ' Opening the saved entry replaces the unsaved lines with its own single line.
        Assert.Equal(1, F.DGV1.Rows.Count)
        DismissingMessages(Sub() F.BtnSave.PerformClick())
        ' Saved again, the line keeps the expiry date it was first saved with.
        Assert.Equal(New Date(2027, 12, 31), CDate(ViewSingleRecord("Select ExpDate from ItemTranferDetail where EntryNo=1")))
        F.Close()
    End Sub

    <Fact>
    Public Sub AGroupRenamedToAnExistingNameIsRefused()
        LogInDemo()
        Dim M As New FrmGroupMaster
        M.Show()
        ' F2 opens the existing Sundry Creditors group for editing.
        PressOnRow(M.DGV1, 0, "Sundry Creditors", Keys.F2, M)
        M.TxtGroupName.Text = "Sundry Debtors"
        Assert.Contains("This Group Name is alredy exists!", DismissingMessages(Sub() M.BtnSave.PerformClick()))
        ' The refused rename leaves Sundry Creditors unchanged.
        Assert.Equal("1", ViewSingleRecord("Select Count(*) from AcGroupMaster where Group_Name='Sundry Creditors'"))
        M.Close()
    End Sub
End Class
