''' <summary>
''' Document finder. GlobalData.SearchType names what to list: "STOCK_TRANSFER" lists ItemTransfer,
''' anything else is a Tr_Type of TransactionMast. Enter hands back column 0 (EntryNo or UTNO) in
''' ReturnValue; closing with Esc leaves it empty.
''' </summary>
Public Class FrmList
    Private Sub FrmList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmList_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date
        ReturnValue = ""
        Call DisplayInGrid()
    End Sub

    Private Sub DisplayInGrid()
        ' Both bounds are inclusive.
        If SearchType = "STOCK_TRANSFER" Then
            DGV1.DataSource = GridSetParam("Select EntryNo, TransferDate, FromGodown, ToGodown, Remark from ItemTransfer where TransferDate>=? and TransferDate<=? Order By EntryNo", DTPDate1.Value.Date, DTPDate2.Value.Date)
        Else
            DGV1.DataSource = GridSetParam("Select UTNO, TNO, RefNo, TrDate, Ac_Name, Party_Name, GrossAmount from TransactionMast where TrDate>=? and TrDate<=? and Tr_Type=? Order By UTNO", DTPDate1.Value.Date, DTPDate2.Value.Date, SearchType)
        End If
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        Call DisplayInGrid()
        DGV1.Focus()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.KeyCode = Keys.Enter Then
            If DGV1.Rows.Count > 0 Then
                ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
                ' Stops the grid from moving to the next row on Enter.
                e.Handled = True
                Me.Close()
            End If
        End If
    End Sub
End Class
