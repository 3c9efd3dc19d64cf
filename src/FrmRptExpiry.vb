' Lists stock batches with a positive balance from ExpiryStockQuery in a grid, optionally limited
' to those expiring on or before a chosen date. Load sets the default date and fonts, and Show
' runs the query. Print and Excel export use whatever the grid currently holds, so Show must run
' first for them to have rows.
Imports HPLib

Public Class FrmRptExpiry

    Private Sub FrmRptExpiry_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
        If e.Control And e.KeyCode = Keys.X Then DBHandel.DGVToExcel(DGV1, "Stock Report", 1)
        ' Unlike the Print button, this subtitle always names the picker date, even when the date
        ' filter is off.
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Expiry Report", "Expiry Before: " & Format(DTPDate1.Value, "dd-MMM-yyyy"))
    End Sub

    Private Sub FrmRptExpiry_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Outside daily mode, the date defaults to 1 April of the year in the first four
        ' characters of CurrentYear, so "2023-24" gives 1 April 2023.
        If IsDaily = False Then
            Dim S1 As String = Microsoft.VisualBasic.Left(CurrentYear, 4)
            Dim S2 As String = Microsoft.VisualBasic.Right(CurrentYear, 2)
            S2 = "20" & S2
            DTPDate1.Value = New Date(CInt(S1), 4, 1)
        Else
            DTPDate1.Value = Now
        End If
        ' Only controls placed directly on the form are visited, and labels with a non-empty Tag
        ' keep their own font.
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is MaskedTextBox Or TypeOf (ctrl) Is DateTimePicker Then
                AddHandler ctrl.KeyDown, New System.Windows.Forms.KeyEventHandler(AddressOf SetLeaveOnEnter_KeyDown)
                ctrl.Font = SysFnt
            End If

            If TypeOf (ctrl) Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        ShowRecordInGrid()
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Expiry Report", If(ChkDate.Checked, "Expiry Before: " & Format(DTPDate1.Value, "dd-MMM-yyyy"), "All Batches With Stock"))
    End Sub

    Private Sub ShowRecordInGrid()
        Dim SqlSt As String = "Select Item_ID, Item_Name, Item_Type, Batch_No, ExpiryDate, Stock from ExpiryStockQuery where Stock>0"
        ' The date goes into the SQL as a #-delimited literal, and <= keeps batches that expire on
        ' that very day.
        If ChkDate.Checked Then SqlSt = SqlSt & " and ExpiryDate<=#" & Format(DTPDate1.Value, "dd-MMM-yyyy") & "#"
        Dim DTb As DataTable = DBHandel.GridSet(SqlSt)
        DGV1.DataSource = DTb
    End Sub

    Private Sub ChkDate_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ChkDate.CheckedChanged
        If ChkDate.Checked = True Then
            DTPDate1.Enabled = True
        Else
            DTPDate1.Enabled = False
        End If
    End Sub
End Class
