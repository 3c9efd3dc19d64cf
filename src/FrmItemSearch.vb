''' <summary>
''' Item lookup; Enter on a grid row sets ReturnValue to that row's ITEM_ID and closes, Esc
''' closes with ReturnValue empty. GlobalData.ItemType, when set, limits the list to that
''' Item_Type.
''' </summary>
Public Class FrmItemSearch
    ' FrmItemSearchPesticide narrows the list further through this.
    Protected ListFilter As String = ""

    Private Sub FrmItemSearch_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmItemSearch_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmItemSearch_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        ' Callers test ReturnValue after the dialog without clearing it first.
        ReturnValue = ""
        SetFocusColor(Me)
        AddHandler TxtItemName.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
        TxtItemName.Font = SysFnt
        Lbl1.Font = SysFnt
        ApplyFilter()
    End Sub

    Private Sub ApplyFilter()
        ' An empty ItemType or name matches every item.
        DGV1.DataSource = GridSetParam("Select ITEM_ID,Item_Code,Item_Name,Brand_Name,Item_Description,Item_Type,Company_Name,Packing_Size,Unit,MRP from ItemMast where (?='' or Item_Type=?) and Item_Name like ?" & ListFilter & " Order By Item_Name", ItemType, ItemType, "%" & Trim(TxtItemName.Text) & "%")
    End Sub

    Private Sub TxtItemName_TextChanged(sender As System.Object, e As System.EventArgs) Handles TxtItemName.TextChanged
        ApplyFilter()
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGV1.CurrentRow Is Nothing Then Exit Sub
            ' Cell 0 is ITEM_ID, the first column of the query.
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            e.Handled = True
            Me.Close()
        End If
    End Sub
End Class
