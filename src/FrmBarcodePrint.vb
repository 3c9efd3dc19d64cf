' Collects item rows in a grid and sends them for barcode printing. On load the grid gets six
' columns. Enter in the item ID box opens the item search dialog and fills the item fields from
' the ItemMast row it returns. Enter in the quantity box adds that many copies of the item to the
' grid. The button passes the grid, the company name and two numeric values to
' BarCodePrint.PrintBarcode.
Imports HPLib

Public Class FrmBarcodePrint

    Private Sub BtnShowbarcode_Click(sender As System.Object, e As System.EventArgs) Handles BtnShowbarcode.Click
        BarCodePrint.PrintBarcode(2.2, 4.1, GlobalData.CmpFullName, DGV1)
    End Sub
    Private Sub FrmBarcodePrint_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        SetColumnsInGrid()
    End Sub
    Private Sub SetColumnsInGrid()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("SrNo", "SrNo")
            .Columns.Add("ID", "ID")
            .Columns.Add("ICode", "ICode")
            .Columns.Add("IName", "Item Name")
            .Columns.Add("Unit", "Unit")
            .Columns.Add("Rate", "Rate")
        End With
    End Sub

    Private Sub TxtITemID_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtITemID.KeyPress
        ' Only Enter (character 13) acts here; other keys type normally.
        If e.KeyChar = Chr(13) = True Then
            FrmItemSearch.ShowDialog()
            ' An empty ReturnValue means the search closed without a choice, so the item fields
            ' are left as they were.
            If GlobalData.ReturnValue <> "" Then
                Dim dr As DataRow = DBHandel.ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(GlobalData.ReturnValue))
                If IsNothing(dr) = False Then
                    TxtITemID.Text = GlobalData.ReturnValue
                    TxtItemCode.Text = dr("Item_Code").ToString
                    TxtItemName.Text = dr("Item_Name").ToString
                    TxtUnit.Text = dr("Unit").ToString
                    TxtRate.Text = dr("Cash_Sale_Rate").ToString
                End If
                dr = Nothing
                TxtQty.Focus()
            Else
                TxtQty.Focus()
            End If
            ' Reset so a later search doesn't reuse this ID.
            GlobalData.ReturnValue = ""
        End If
    End Sub

    Private Sub TxtQty_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles TxtQty.KeyPress
        If e.KeyChar = Chr(13) = True Then
            If Trim(TxtItemCode.Text) <> "" Then
                Dim I As Integer
                ' Val gives 0 for blank or non-numeric text, so no rows are added. A quantity of 3
                ' adds three identical rows.
                For I = 1 To CInt(Val(TxtQty.Text))
                    With DGV1
                        .Rows.Add()
                        ' The serial number is the row count after the add, so it starts at 1.
                        ' Deleting a row doesn't renumber the others.
                        .Rows(.Rows.Count - 1).Cells(0).Value = .Rows.Count
                        .Rows(.Rows.Count - 1).Cells(1).Value = TxtITemID.Text
                        .Rows(.Rows.Count - 1).Cells(2).Value = TxtItemCode.Text
                        .Rows(.Rows.Count - 1).Cells(3).Value = TxtItemName.Text
                        .Rows(.Rows.Count - 1).Cells(4).Value = TxtUnit.Text
                        .Rows(.Rows.Count - 1).Cells(5).Value = TxtRate.Text
                    End With
                Next
                DBHandel.ClearForm(GBFrom)
                TxtITemID.Focus()
            Else
                ' With no item chosen, Enter moves focus to the print button instead.
                BtnShowbarcode.Focus()
            End If
        End If
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim msgresl As Integer
            msgresl = MsgBox("Are you Sure to Delete this Entry?", MsgBoxStyle.YesNo, Me.Text)
            If msgresl = MsgBoxResult.Yes AndAlso DGV1.CurrentRow IsNot Nothing Then
                DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
            End If
        End If
    End Sub
End Class
