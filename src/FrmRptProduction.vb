' Production report form: DisplayRecord builds a query joining production, item, asset and account
' rows for the chosen date range and optional item, then binds the result to DGV1. Item selection
' and F2 editing both pass an ID through the shared ReturnValue, and the grid is reloaded after
' editing.
Imports HPLib.DBHandel

Public Class FrmRptProduction
    Private Sub DisplayRecord()
        Dim Str As String
        Str = "Select A.ProdID, A.ProdDate, A.Item_ID, B.Item_Name, D.Account_Name as Operator, C.AssetName as MachineName"
        Str += ", A.StartTime, A.EndTime, A.TotalDuration, A.ProduceQty, A.RejectedQty, A.FinalQty, A.Godown,A.ProdAmount"
        Str += " from ProdMast A, ItemMast B, AssetMast C, AcMaster D"

        Str += " where A.Item_ID=B.Item_ID and A.AssetCode=C.AssetCode and A.Ac_ID=D.Ac_ID"

        ' Dates are sent as #dd-MMM-yyyy# literals, and >= with <= makes both ends of the range
        ' inclusive.
        Str += " and A.ProdDate>=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "# and A.ProdDate<=#" & Format(DTPDate2.Value, "dd-MMM-yyyy") & "#"

        ' Val reads only a leading number, so "12abc" filters on 12 and non-numeric text filters
        ' on 0.
        If TxtItemID.Text <> "" Then Str += " and A.Item_ID=" & Val(TxtItemID.Text)

        DGV1.DataSource = GridSet(Str)
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecord()
    End Sub

    Private Sub BtnItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnItem.Click
        FrmItemSearch.ShowDialog()
        ' An empty ReturnValue after the dialog means no item was picked.
        If ReturnValue <> "" Then
            Dim RecItem As DataRow
            RecItem = ViewRecord("Select * from ItemMast where ITEM_ID=" & Val(ReturnValue))
            If Not IsNothing(RecItem) Then
                TxtItemID.Text = ReturnValue
                TxtItemName.Text = RecItem("Item_Name").ToString
            End If
            ' Cleared so a later dialog does not see this stale ID.
            ReturnValue = ""
            RecItem = Nothing
            BtnShow.Focus()
        End If
    End Sub

    Private Sub FrmRptProduction_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then DGVToExcel(DGV1, "Production Report", 2)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Production Report", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        ' Guards CurrentRow, which an empty grid cannot supply.
        If DGV1.Rows.Count < 1 Then Exit Sub
        If e.KeyCode = Keys.F2 Then
            ' Column 0 is ProdID. It is handed to FrmProduction through ReturnValue, and the grid
            ' is refreshed afterwards to show any edits.
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            FrmProduction.ShowDialog()
            DisplayRecord()
        End If
        ' Ctrl+R hides the current column from the grid only, and never column 0, because F2 reads
        ' ProdID from it.
        If e.Control And e.KeyCode = Keys.R Then If DGV1.CurrentCell.ColumnIndex > 0 Then DGV1.Columns.RemoveAt(DGV1.CurrentCell.ColumnIndex)
    End Sub

    Private Sub FrmRptProduction_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date

        ' Me.Controls holds only the form's direct children, so controls nested inside containers
        ' are not visited.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            ' Labels with a non-empty Tag keep their own font.
            If TypeOf ctl Is Label Then If ctl.Tag = "" Then ctl.Font = SysFnt
        Next
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Production Report", "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
    End Sub
End Class
