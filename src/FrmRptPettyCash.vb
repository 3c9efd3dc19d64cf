''' <summary>
''' Lists petty cash entries for a chosen date range, with their total under the grid.
''' DisplayRecords runs the query on load and on Show. Enter or a double click opens the entry in
''' FrmPettyCash, then lists again. Ctrl+X exports the grid, and Ctrl+P or Print prints it under
''' SubTitle's date range.
''' </summary>
Public Class FrmRptPettyCash

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub

    ''' <summary>
    ''' Lists the petty cash items dated from the start of the first day to the end of the second.
    ''' </summary>
    Private Sub DisplayRecords()
        ' The upper bound is the day after the second date, taken as exclusive, so a second date
        ' of 7 March gives EntryDate < 8 March 00:00 and includes rows with a time on the 7th.
        DGV1.DataSource = GridSetParam("Select EntryNo, EntryDate, Particular, Amount from PettyCash where EntryDate>=? and EntryDate<? Order By EntryDate, EntryNo", DTPDate1.Value.Date, DTPDate2.Value.Date.AddDays(1))
        DGV1.Columns(1).DefaultCellStyle.Format = "dd-MMM-yyyy"
        DGV1.Columns(3).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        ' Column 3 is Amount, the fourth field of the query.
        LblTotal.Text = "Total: " & Format(HPLib.DBHandel.GetColumnTotal(DGV1, 3), "0.00")
    End Sub

    Private Function SubTitle() As String
        Return "Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy")
    End Function

    ''' <summary>
    ''' Opens the entry of the current row in FrmPettyCash, which reads its number from
    ''' ReturnValue, then lists again in case it was changed.
    ''' </summary>
    Private Sub ShowEntry()
        If DGV1.CurrentRow Is Nothing Then Exit Sub
        ' A form that is open as an MDI child cannot be shown modally, so that instance is closed
        ' first.
        If FrmPettyCash.IsMdiChild Then FrmPettyCash.Close()
        ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
        FrmPettyCash.ShowDialog()
        DisplayRecords()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If e.Control And e.KeyCode = Keys.S Then HPLib.DBHandel.GetSelectedTotal(DGV1)
        If e.KeyCode = Keys.Enter Then
            ' Stops the grid's own Enter action, which would move the current row down.
            e.Handled = True
            ShowEntry()
        End If
    End Sub

    Private Sub DGV1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DGV1.CellDoubleClick
        ' A row index of -1 is the header row, which has no entry.
        If e.RowIndex >= 0 Then ShowEntry()
    End Sub

    Private Sub FrmRptPettyCash_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then HPLib.DBHandel.DGVToExcel(DGV1, "Petty Cash Report", 1)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Petty Cash Report", SubTitle())
    End Sub

    Private Sub FrmRptPettyCash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Both pickers start at today, so the first listing covers today only.
        DTPDate1.Value = Now.Date
        DTPDate2.Value = Now.Date
        For Each c As Control In Me.Controls
            If TypeOf c Is DateTimePicker Then
                AddHandler c.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                c.Font = SysFnt
            End If
            ' The Total label keeps its bold designer font.
            If TypeOf c Is Label Then
                ' In VB a Tag left as Nothing compares equal to "", so only labels given a Tag
                ' keep their own font.
                If c.Tag = "" Then c.Font = SysFnt
            End If
        Next
        DisplayRecords()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Petty Cash Report", SubTitle())
    End Sub

End Class
