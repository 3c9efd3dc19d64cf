Public Class FrmRptProfit

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub

    ''' <summary>
    ''' One row per sale line between the dates. The purchase rate is, like the sale rate, without
    ''' GST: the Rate of the purchase line that brought in the line's SysBatchNo, or for opening
    ''' stock the Rate of its inward ItemStock row (a purchase's stock rate carries its GST).
    ''' Profit = (sale rate - purchase rate) x Qty, blank for a line with no batch.
    ''' </summary>
    Private Sub DisplayRecords()
        Dim PRate As String = "(Select Max(iif(isnull(T.Rate),S.Rate,T.Rate)) from ItemStock S left join TransactionDetail T on T.UTNO=S.TrEntryNo and T.SysBatchNo=S.SysBatchNo and S.TrEntryType<>'ITEM_MASTER' where S.SysBatchNo=D.SysBatchNo and S.InWard>0)"
        Dim Str As String = "Select M.TrDate, M.Tr_Type, M.TNO, M.Party_Name, I.Item_Name, D.Qty, D.Rate as Sale_Rate, " & _
                            PRate & " as Purc_Rate, (D.Rate-" & PRate & ")*D.Qty as Profit" & _
                            " from TransactionMast M, TransactionDetail D, ItemMast I where M.UTNO=D.UTNO and D.ITEM_ID=I.ITEM_ID" & _
                            " and M.Tr_Type in ('Cash Sale','Credit Sale','WholeSale','Pesticide Sale') and M.TrDate>=? and M.TrDate<?" & _
                            " Order By M.TrDate, M.TNO, D.SrNo"
        DGV1.DataSource = GridSetParam(Str, DTPDate1.Value.Date, DTPDate2.Value.Date.AddDays(1))
        DGV1.Columns(0).DefaultCellStyle.Format = "dd-MMM-yyyy"
        For I As Integer = 5 To 8
            DGV1.Columns(I).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            If I > 5 Then DGV1.Columns(I).DefaultCellStyle.Format = "0.00"
        Next
        LblTotal.Text = "Total Profit: " & Format(HPLib.DBHandel.GetColumnTotal(DGV1, 8), "0.00")
    End Sub

    Private Function SubTitle() As String
        Return "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy")
    End Function

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.Control And e.KeyCode = Keys.S Then HPLib.DBHandel.GetSelectedTotal(DGV1)
    End Sub

    Private Sub FrmRptProfit_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Profit Report", 2)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Profit Report", SubTitle())
    End Sub

    Private Sub FrmRptProfit_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date
        For Each c As Control In Me.Controls
            If TypeOf c Is DateTimePicker Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            ' The Total label keeps its bold designer font.
            If TypeOf c Is Label Then
                If c.Tag = "" Then c.Font = SysFnt
            End If
        Next
        DisplayRecords()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Profit Report", SubTitle())
    End Sub

End Class
