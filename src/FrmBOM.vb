Imports HPLib.DBHandel

''' <summary>
''' Maintains a bill of materials for one parent item, stored in two tables: BOM holds the component
''' items and BOM_Material holds the materials with their rates. The two grids are the working copy.
''' Picking a parent loads both tables into them. The Add buttons and the F2 and Delete keys edit
''' the rows in memory. Save deletes the parent's stored rows and inserts every grid row again. The
''' item search dialog passes its choice back through the shared ReturnValue, which each picker
''' clears after use. Serial numbers shown in the grids and saved are always rewritten by UpdateSrNo
''' after each row change.
''' </summary>
Public Class FrmBOM
    Private Sub AddColumnsInGrid()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "Sr No")
            .Columns.Add("ItemCode", "Item Code")
            .Columns.Add("ItemName", "ItemName")
            .Columns.Add("Unit", "Unit")
            .Columns.Add("Qty", "Qty")
            ' Column index 4 holds Qty, so it is right-aligned as a number.
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
        With DGVC
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "Sr No")
            .Columns.Add("Material", "Material")
            .Columns.Add("Qty", "Qty")
            .Columns.Add("Rate", "Rate")
            .Columns.Add("Amount", "Amount")
            ' Qty, Rate and Amount are numeric columns, so all three are right-aligned.
            .Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            .Columns(4).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        End With
    End Sub
    Private Sub FrmBOM_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmBOM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmBOM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFocusColor(Me)
        ' Only controls placed directly on the form are visited, so controls inside containers
        ' keep their designer settings.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            ' Labels with a non-empty Tag keep their own font, which lets chosen labels opt out of
            ' the system font.
            If TypeOf ctrl Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
        ' The grid columns must exist before any picker or Add button writes cells by index.
        AddColumnsInGrid()

        AddHandler TxtQty.KeyPress, AddressOf OnlyNumeric
    End Sub

    ''' <summary>
    ''' Loads the saved bill for the chosen parent item. It looks the item up, clears both grids,
    ''' then fills them from BOM and BOM_Material in SrNo order. If the item is not found, nothing
    ''' on the form changes.
    ''' </summary>
    Private Sub BtnItemCode1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemCode1.Click
        FrmItemSearch.ShowDialog()
        If ReturnValue <> "" Then
            Dim RsData As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & ReturnValue)
            If Not IsNothing(RsData) Then
                TxtItemID1.Text = ReturnValue
                TxtItemName1.Text = RsData.Item("Item_Name").ToString
                ' Only the rows are cleared, not the columns, so a parent with no saved bill
                ' starts with empty grids ready for entry.
                DGV1.Rows.Clear()
                DGVC.Rows.Clear()
                Dim Qry As String = "Select * from BOM where ForItemID=" & ReturnValue & " Order by SrNo"
                Dim Tbl As DataTable = GridSet(Qry)
                For I As Integer = 0 To Tbl.Rows.Count - 1
                    With DGV1
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = Tbl.Rows(I).Item("SrNo").ToString
                        .Rows(.Rows.Count - 1).Cells(1).Value = Tbl.Rows(I).Item("ItemID").ToString
                        ' Each component is looked up again in ItemMast for its name and unit. If
                        ' that item is missing, the row still shows its code and quantity with
                        ' blank name and unit.
                        Dim RsData2 As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & Tbl.Rows(I).Item("ItemID").ToString)
                        If Not IsNothing(RsData2) Then
                            .Rows(.Rows.Count - 1).Cells(2).Value = RsData2.Item("Item_Name").ToString
                            .Rows(.Rows.Count - 1).Cells(3).Value = RsData2.Item("Unit").ToString
                        End If
                        .Rows(.Rows.Count - 1).Cells(4).Value = Tbl.Rows(I).Item("Qty").ToString
                    End With
                Next
                Qry = "Select * from BOM_Material where ForItemID=" & ReturnValue & " Order by SrNo"
                Tbl = GridSet(Qry)
                For I As Integer = 0 To Tbl.Rows.Count - 1
                    With DGVC
                        .Rows.Add()
                        .Rows(.Rows.Count - 1).Cells(0).Value = Tbl.Rows(I).Item("SrNo").ToString
                        .Rows(.Rows.Count - 1).Cells(1).Value = Tbl.Rows(I).Item("Material").ToString
                        .Rows(.Rows.Count - 1).Cells(2).Value = Tbl.Rows(I).Item("Qty").ToString
                        .Rows(.Rows.Count - 1).Cells(3).Value = Tbl.Rows(I).Item("Rate").ToString
                        .Rows(.Rows.Count - 1).Cells(4).Value = Tbl.Rows(I).Item("Amount").ToString
                    End With
                Next
                BtnItemCode2.Focus()
            End If
            ' ReturnValue is reset even when the lookup failed, so a later picker does not act on
            ' a stale ID.
            ReturnValue = ""
            RsData = Nothing
        End If
    End Sub

    ''' <summary>
    ''' Picks one component into the entry boxes, filling ID, name and unit from ItemMast, then
    ''' moves the cursor to quantity.
    ''' </summary>
    Private Sub BtnItemCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItemCode2.Click
        FrmItemSearch.ShowDialog()
        If ReturnValue <> "" Then
            Dim RsData As DataRow = ViewRecord("Select * from ItemMast where ITEM_ID=" & ReturnValue)
            If Not IsNothing(RsData) Then
                TxtItemID2.Text = ReturnValue
                TxtItemName2.Text = RsData.Item("Item_Name").ToString
                TxtUnit.Text = RsData.Item("Unit").ToString
                TxtQty.Focus()
            End If
            ReturnValue = ""
            RsData = Nothing
        End If
    End Sub

    Private Sub BtnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAdd.Click
        If Trim(TxtItemID2.Text) = "" Then
            MsgBox("Select Item ID", MsgBoxStyle.Critical, Me.Text)
            BtnItemCode2.Focus()
            Exit Sub
        End If
        If Trim(TxtQty.Text) = "" Then
            MsgBox("Enter Quantity", MsgBoxStyle.Critical, Me.Text)
            TxtQty.Focus()
            Exit Sub
        End If
        With DGV1
            .Rows.Add()
            ' Right after Add, Rows.Count equals the new row's 1-based position, so the third row
            ' gets 3. UpdateSrNo renumbers all rows anyway.
            .Rows(.Rows.Count - 1).Cells(0).Value = .Rows.Count
            .Rows(.Rows.Count - 1).Cells(1).Value = TxtItemID2.Text
            .Rows(.Rows.Count - 1).Cells(2).Value = TxtItemName2.Text
            .Rows(.Rows.Count - 1).Cells(3).Value = TxtUnit.Text
            ' Val reads leading digits only: "12abc" becomes 12 and text with no leading number
            ' becomes 0.
            .Rows(.Rows.Count - 1).Cells(4).Value = Val(TxtQty.Text)
        End With
        Call UpdateSrNo()
        TxtItemID2.Text = ""
        TxtItemName2.Text = ""
        TxtUnit.Text = ""
        TxtQty.Text = ""
        BtnItemCode2.Focus()

    End Sub

    ''' <summary>
    ''' Saving is a full overwrite, not a merge. At least one component row is required, but the
    ''' material grid may be empty.
    ''' </summary>
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If Trim(TxtItemID1.Text) = "" Then
            MsgBox("Select Item ID", MsgBoxStyle.Critical, Me.Text)
            BtnItemCode1.Focus()
            Exit Sub
        End If
        If DGV1.Rows.Count < 1 Then
            MsgBox("Enter Items and Quantity", MsgBoxStyle.Critical, Me.Text)
            BtnItemCode2.Focus()
            Exit Sub
        End If
        ' The old rows are deleted before the inserts so that repeated saves do not leave
        ' duplicate SrNo rows for the same parent.
        Dim Qry As String = "Delete from BOM where ForItemID=" & TxtItemID1.Text
        ExecuteCmd(Qry)
        Qry = "Delete from BOM_Material where ForItemID=" & TxtItemID1.Text
        ExecuteCmd(Qry)
        With DGV1
            For i As Integer = 0 To .Rows.Count - 1
                Qry = "Insert into BOM (ForItemID, SrNo, ItemID,Qty) VALUES("
                Qry &= "" & TxtItemID1.Text & ","
                Qry &= "" & DGV1.Rows(i).Cells(0).Value & ","
                Qry &= "" & DGV1.Rows(i).Cells(1).Value & ","
                Qry &= "" & DGV1.Rows(i).Cells(4).Value & ")"
                ExecuteCmd(Qry)
            Next
        End With
        With DGVC
            For i As Integer = 0 To .Rows.Count - 1
                Qry = "Insert into BOM_Material (ForItemID, SrNo, Material,Qty,Rate,Amount) VALUES("
                Qry &= "" & TxtItemID1.Text & ","
                Qry &= "" & DGVC.Rows(i).Cells(0).Value & ","
                ' Only the material name is quoted. Its single quotes are doubled, so O'Ring is
                ' written as 'O''Ring'. The other values go in as bare numbers.
                Qry &= "'" & Replace(Convert.ToString(DGVC.Rows(i).Cells(1).Value), "'", "''") & "',"
                Qry &= "" & DGVC.Rows(i).Cells(2).Value & ","
                Qry &= "" & DGVC.Rows(i).Cells(3).Value & ","
                Qry &= "" & DGVC.Rows(i).Cells(4).Value & ")"
                ExecuteCmd(Qry)
            Next
        End With
        ' The log entry is written only after both tables have been rewritten.
        Call UpdateLog("UPDATE", "BOM", TxtItemID1.Text)
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        ' ClearForm empties the inputs, and AddColumnsInGrid then rebuilds both grids empty for
        ' the next parent.
        ClearForm(Me)
        AddColumnsInGrid()
        BtnItemCode1.Focus()
    End Sub

    ''' <summary>
    ''' F2 moves the current component back into the entry boxes and removes it from the grid.
    ''' Re-adding it appends it at the end, so if row 2 of 4 is edited, it comes back as row 4.
    ''' </summary>
    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Stops at once on an empty grid so CurrentRow is never read without a row.
        If DGV1.Rows.Count < 1 Then Exit Sub

        If e.KeyCode = Keys.F2 Then
            TxtItemID2.Text = DGV1.CurrentRow.Cells(1).Value.ToString
            TxtItemName2.Text = DGV1.CurrentRow.Cells(2).Value.ToString
            TxtUnit.Text = DGV1.CurrentRow.Cells(3).Value.ToString
            TxtQty.Text = DGV1.CurrentRow.Cells(4).Value.ToString
            DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            Call UpdateSrNo()
        End If
        If e.KeyCode = Keys.Delete Then
            Dim Response As Integer
            ' MsgBox returns the button pressed, and only Yes removes the row.
            Response = MsgBox("Are you Sure to Remove this Item?", MsgBoxStyle.YesNo, Me.Text)
            If Response = vbYes Then
                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                Call UpdateSrNo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only the material name is required. Blank quantity, rate or amount is stored as 0 through
    ''' Val.
    ''' </summary>
    Private Sub BtnCAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnCAdd.Click
        If Trim(TxtMaterial.Text) = "" Then
            MsgBox("Enter Material Name", MsgBoxStyle.Critical, Me.Text)
            TxtMaterial.Focus()
            Exit Sub
        End If
        With DGVC
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(0).Value = .Rows.Count
            .Rows(.Rows.Count - 1).Cells(1).Value = TxtMaterial.Text
            .Rows(.Rows.Count - 1).Cells(2).Value = Val(TxtCQty.Text)
            .Rows(.Rows.Count - 1).Cells(3).Value = Val(TxtCRate.Text)
            ' The amount is taken from the amount box as it stands, not recalculated here, so a
            ' hand-edited amount is kept.
            .Rows(.Rows.Count - 1).Cells(4).Value = Val(TxtAmount.Text)
        End With
        Call UpdateSrNo()
        TxtMaterial.Text = ""
        TxtCQty.Text = ""
        TxtCRate.Text = ""
        TxtAmount.Text = ""
        TxtMaterial.Focus()
    End Sub

    ''' <summary>
    ''' Works like DGV1_KeyDown for the material grid: F2 reloads the row into the material boxes
    ''' for editing, and Delete removes it after confirmation.
    ''' </summary>
    Private Sub DGVC_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVC.KeyDown
        If DGVC.Rows.Count < 1 Then Exit Sub

        If e.KeyCode = Keys.F2 Then
            TxtMaterial.Text = DGVC.CurrentRow.Cells(1).Value.ToString
            TxtCQty.Text = DGVC.CurrentRow.Cells(2).Value.ToString
            TxtCRate.Text = DGVC.CurrentRow.Cells(3).Value.ToString
            TxtAmount.Text = DGVC.CurrentRow.Cells(4).Value.ToString
            DGVC.Rows.RemoveAt(DGVC.CurrentRow.Index)
            Call UpdateSrNo()
        End If
        If e.KeyCode = Keys.Delete Then
            Dim Response As Integer
            Response = MsgBox("Are you Sure to Remove this Item?", MsgBoxStyle.YesNo, Me.Text)
            If Response = vbYes Then
                DGVC.Rows.RemoveAt(DGVC.CurrentRow.Index)
                Call UpdateSrNo()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Renumbers both grids 1..n in display order, so after deleting row 2 of 3, the rows numbered
    ''' 1 and 3 become 1 and 2. The saved SrNo follows this order.
    ''' </summary>
    Private Sub UpdateSrNo()
        With DGV1
            For i As Integer = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With
        With DGVC
            For i As Integer = 0 To .Rows.Count - 1
                .Rows(i).Cells(0).Value = i + 1
            Next
        End With
    End Sub

    ''' <summary>
    ''' The amount is filled only when both quantity and rate are above zero; for example, qty 2.5
    ''' and rate 40 give 100. If either is cleared, the previous amount stays.
    ''' </summary>
    Private Sub TxtCQty_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCQty.TextChanged
        If Val(TxtCQty.Text) > 0 Then
            If Val(TxtCRate.Text) > 0 Then
                TxtAmount.Text = Val(TxtCQty.Text) * Val(TxtCRate.Text)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Mirrors the quantity handler so that changing either field refreshes the amount.
    ''' </summary>
    Private Sub TxtCRate_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtCRate.TextChanged
        If Val(TxtCQty.Text) > 0 Then
            If Val(TxtCRate.Text) > 0 Then
                TxtAmount.Text = Val(TxtCQty.Text) * Val(TxtCRate.Text)
            End If
        End If
    End Sub
End Class
