' Lets the user edit per-field display settings (alias, visibility, whether a blank is allowed)
' for one of four settings tables and write them back. On load, the caller-supplied
' TransactionType and AcMastType values are moved into two labels, the grid's columns are rebuilt,
' and the matching table's rows are copied into the grid cell by cell. BtnSave then walks every
' grid row and issues one UPDATE per row against the table chosen by the label text, logs each
' update, and closes the form.
Imports HPLib.DBHandel

Public Class FrmFieldsSeting

    Private Sub FrmFieldsSeting_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the form without writing anything; only BtnSave persists changes.
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmSetItemMastFields_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        LblTransactionType.Text = TransactionType
        LblTrFor.Text = AcMastType
        ' From here on the labels carry the setting type and account type for the form's lifetime,
        ' and BtnSave reads the labels, not these cleared values.
        AcMastType = "" : TransactionType = ""
        SetGridColumn()
        Dim Str As String = ""
        ' Label text picks the table. Account Master filters on the account type, while the other
        ' three skip rows whose IndexNo is 0 or less.
        If LblTransactionType.Text = "Item Master Setting" Then Str = "Select * from ItemMastSetting where IndexNo>0 Order By IndexNo"
        If LblTransactionType.Text = "Item Master Setting for Pestisize" Then Str = "Select * from ItemMastSettingPestisize where IndexNo> 0 Order By IndexNo"
        If LblTransactionType.Text = "Stock Setting" Then Str = "Select * from StockSetting where IndexNo>0 Order By IndexNo"
        If LblTransactionType.Text = "Account Master" Then Str = "Select * from AcMastSetting where ACType='" & LblTrFor.Text.Replace("'", "''") & "' Order By IndexNo"
        Dim DT As DataTable = GridSet(Str)
        For i As Integer = 0 To DT.Rows.Count - 1
            With DGV1
                .Rows.Add()
                ' Cells are filled by position, so this order must match the columns built in
                ' SetGridColumn: 0 IndexNo, 1 FieldName, 2 AlliesName, 3 IsVisible, 4 AllowNull.
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(i).Item("IndexNo").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(i).Item("FieldName").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(i).Item("AlliesName").ToString
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(i).Item("IsVisible").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(i).Item("AllowNull").ToString
            End With
        Next
        ' The first loaded row is locked from editing, but it is still included, unchanged, in the
        ' save loop.
        If DGV1.Rows.Count > 0 Then DGV1.Rows(0).ReadOnly = True
    End Sub

#Region "SET GRID DESIGN"
    Private Sub SetGridColumn()
        With DGV1
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("Col1", "IndexNo")
            .Columns.Add("Col2", "FieldName")
            .Columns.Add("Col3", "AlliesName")
            ' IndexNo and FieldName identify the row and are not edited here; IndexNo becomes the
            ' UPDATE key on save.
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            ' The visibility and null flags are limited to Y or N choices, so the stored values
            ' are expected to be one of these.
            Dim DGV_1 As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
            DGV_1.HeaderText = "IsVisible"
            DGV_1.Items.Add("Y") : DGV_1.Items.Add("N")
            .Columns.Add(DGV_1)
            Dim DGV_2 As DataGridViewComboBoxColumn = New DataGridViewComboBoxColumn()
            DGV_2.HeaderText = "AllowNull"
            DGV_2.Items.Add("Y") : DGV_2.Items.Add("N")
            .Columns.Add(DGV_2)
        End With
    End Sub
#End Region

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        With DGV1
            For i As Integer = 0 To .Rows.Count - 1
                Dim Str As String = ""
                ' Only AlliesName has its quotes doubled, since it is free text; the flags come
                ' from the Y/N lists and IndexNo from the read-only column.
                If LblTransactionType.Text = "Item Master Setting" Then Str = "Update ItemMastSetting set AlliesName='" & .Rows(i).Cells(2).Value.ToString.Replace("'", "''") & "', IsVisible='" & .Rows(i).Cells(3).Value.ToString & "', AllowNull='" & .Rows(i).Cells(4).Value.ToString & "' where IndexNo=" & .Rows(i).Cells(0).Value.ToString & ""
                If LblTransactionType.Text = "Item Master Setting for Pestisize" Then Str = "Update ItemMastSettingPestisize set AlliesName='" & .Rows(i).Cells(2).Value.ToString.Replace("'", "''") & "', IsVisible='" & .Rows(i).Cells(3).Value.ToString & "', AllowNull='" & .Rows(i).Cells(4).Value.ToString & "' where IndexNo=" & .Rows(i).Cells(0).Value.ToString & ""
                If LblTransactionType.Text = "Stock Setting" Then Str = "Update StockSetting set AlliesName='" & .Rows(i).Cells(2).Value.ToString.Replace("'", "''") & "', IsVisible='" & .Rows(i).Cells(3).Value.ToString & "', AllowNull='" & .Rows(i).Cells(4).Value.ToString & "' where IndexNo=" & .Rows(i).Cells(0).Value.ToString & ""
                ' The update also matches ACType, mirroring the load filter, so it only touches
                ' rows of the account type shown.
                If LblTransactionType.Text = "Account Master" Then Str = "Update AcMastSetting set AlliesName='" & .Rows(i).Cells(2).Value.ToString.Replace("'", "''") & "', IsVisible='" & .Rows(i).Cells(3).Value.ToString & "', AllowNull='" & .Rows(i).Cells(4).Value.ToString & "' where IndexNo=" & .Rows(i).Cells(0).Value.ToString & " and ACType='" & LblTrFor.Text.Replace("'", "''") & "'"

                ExecuteCmd(Str)
                ' One log entry is written per row, so saving a grid of 20 rows logs 20 updates.
                UpdateLog("UPDATE", LblTransactionType.Text, 0)
            Next
        End With
        ' The form closes right after saving, so the grid is never reloaded.
        Me.Close()
    End Sub

End Class
