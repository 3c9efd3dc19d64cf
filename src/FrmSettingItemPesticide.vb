' Lets the user edit the alias name and the Y/N pesticide-sale-invoice flag of each
' ItemSettingPesticide row whose IndexNo is above zero. Load builds the grid columns, then adds
' one grid row per table row in IndexNo order. Save writes every grid row back by its IndexNo,
' logs the update and closes the form. Load, setup and save share fixed cell positions: 0 IndexNo,
' 1 FieldName, 2 AlliesName, 3 the Y/N flag.
Imports HPLib

Public Class FrmSettingItemPesticide

    Private Sub FrmSettingItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmSettingItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SqlS As String = "", RS As DataTable

        ' Columns must exist first, because the loop below writes cells by index.
        SetGridColumn()

        SqlS = "Select * from ItemSettingPesticide where IndexNo>0 Order By IndexNo"
        RS = DBHandel.GridSet(SqlS)
        For i As Integer = 0 To RS.Rows.Count - 1
            With DGV1
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = RS.Rows(i)("IndexNo").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = RS.Rows(i)("FieldName").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = RS.Rows(i)("AlliesName").ToString
                .Rows(.Rows.Count - 1).Cells(3).Value = RS.Rows(i)("Visible_In_PSInv").ToString
            End With
        Next
    End Sub

    Private Sub SetGridColumn()
        With DGV1
            ' Clearing rows and columns first means the grid always ends with exactly these four
            ' columns.
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("Col1", "IndexNo")
            .Columns.Add("Col2", "FieldName")
            .Columns.Add("Col3", "AlliesName")
            ' IndexNo keys the update and FieldName is never saved, so neither is editable.
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True
            Dim dgc1 As DataGridViewComboBoxColumn
            dgc1 = New DataGridViewComboBoxColumn
            dgc1.HeaderText = "In_PEST Sale_Inv"
            dgc1.Items.Add("Y")
            dgc1.Items.Add("N")
            .Columns.Add(dgc1)
            ' The loop runs once and right-aligns only the flag column.
            For i As Integer = 3 To 3
                Me.DGV1.Columns(i).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        End With
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim SQl As String

        With DGV1
            For i As Integer = 0 To .Rows.Count - 1
                SQl = ""
                SQl = "Update ItemSettingPesticide set "
                ' Single quotes are doubled, so a value such as 5' pack is stored as typed.
                SQl += "AlliesName='" & .Rows(i).Cells(2).Value.ToString.Replace("'", "''") & "', "
                SQl += "Visible_In_PSInv = '" & .Rows(i).Cells(3).Value.ToString.Replace("'", "''") & "' "
                ' IndexNo goes in unquoted.
                SQl += "where IndexNo = " & .Rows(i).Cells(0).Value.ToString & ""
                DBHandel.ExecuteCmd(SQl)
            Next
        End With
        Call UpdateLog("UPDATE", "ItemSetting Pesticide", 0)
        Me.Close()
    End Sub

End Class
