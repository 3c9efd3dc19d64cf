Imports HPLib
Public Class FrmSettingItem
    Private Sub FrmSettingItem_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    ''' <summary>
    ''' The columns are rebuilt first so that the cell indexes used below match the column order
    ''' created in SetGridColumn.
    ''' </summary>
    Private Sub FrmSettingItem_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetGridColumn()
        Dim DT As DataTable, SqlStr As String = "", J As Integer
        ' Only rows with a positive IndexNo are shown, in IndexNo order, which is also the order
        ' the save loop walks.
        SqlStr = "Select * from ItemSetting where IndexNo>0 Order By IndexNo"
        DT = DBHandel.GridSet(SqlStr)
        For J = 0 To DT.Rows.Count - 1
            With DGV1
                .Rows.Add()
                .Rows(.Rows.Count - 1).Cells(0).Value = DT.Rows(J)("IndexNo").ToString
                .Rows(.Rows.Count - 1).Cells(1).Value = DT.Rows(J)("FieldName").ToString
                .Rows(.Rows.Count - 1).Cells(2).Value = DT.Rows(J)("AlliesName").ToString
                ' Cells 3 to 9 are combo cells whose only items are "Y" and "N". A stored value
                ' outside that pair is not in the item list, and the grid reports a data error for
                ' it.
                .Rows(.Rows.Count - 1).Cells(3).Value = DT.Rows(J)("Visible_In_PO").ToString
                .Rows(.Rows.Count - 1).Cells(4).Value = DT.Rows(J)("Visible_In_PDC").ToString
                .Rows(.Rows.Count - 1).Cells(5).Value = DT.Rows(J)("Visible_In_PInv").ToString
                .Rows(.Rows.Count - 1).Cells(6).Value = DT.Rows(J)("Visible_In_SO").ToString
                .Rows(.Rows.Count - 1).Cells(7).Value = DT.Rows(J)("Visible_In_SDC").ToString
                .Rows(.Rows.Count - 1).Cells(8).Value = DT.Rows(J)("Visible_In_SInv").ToString
                .Rows(.Rows.Count - 1).Cells(9).Value = DT.Rows(J)("Visible_In_PSInv").ToString
            End With
        Next
    End Sub
    Private Sub SetGridColumn()
        Dim J As Integer
        With DGV1
            ' Clearing both rows and columns lets the grid be rebuilt from scratch without
            ' duplicate columns.
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("Col1", "IndexNo")
            .Columns.Add("Col2", "FieldName")
            .Columns.Add("Col3", "AlliesName")
            ' IndexNo is locked because BtnSave_Click uses it as the WHERE key, and FieldName is
            ' display-only. AlliesName stays editable.
            .Columns(0).ReadOnly = True
            .Columns(1).ReadOnly = True

            Dim Col4I As New DataGridViewComboBoxColumn
            Col4I.HeaderText = "In_PO" : Col4I.Items.Add("Y") : Col4I.Items.Add("N")
            .Columns.Add(Col4I)

            Dim Col5I As New DataGridViewComboBoxColumn
            Col5I.HeaderText = "In_Purc_DC" : Col5I.Items.Add("Y") : Col5I.Items.Add("N")
            .Columns.Add(Col5I)

            Dim Col6I As New DataGridViewComboBoxColumn
            Col6I.HeaderText = "In_Purc_Inv" : Col6I.Items.Add("Y") : Col6I.Items.Add("N")
            .Columns.Add(Col6I)

            Dim Col7I As New DataGridViewComboBoxColumn
            Col7I.HeaderText = "In_SO" : Col7I.Items.Add("Y") : Col7I.Items.Add("N")
            .Columns.Add(Col7I)

            Dim Col8I As New DataGridViewComboBoxColumn
            Col8I.HeaderText = "In_Sale_DC" : Col8I.Items.Add("Y") : Col8I.Items.Add("N")
            .Columns.Add(Col8I)

            Dim Col9I As New DataGridViewComboBoxColumn
            Col9I.HeaderText = "In_Sale_Inv" : Col9I.Items.Add("Y") : Col9I.Items.Add("N")
            .Columns.Add(Col9I)

            Dim Col10I As New DataGridViewComboBoxColumn
            Col10I.HeaderText = "In_PEST Sale_Inv" : Col10I.Items.Add("Y") : Col10I.Items.Add("N")
            .Columns.Add(Col10I)

            ' The right alignment is applied to the combo columns at indexes 3 to 8.
            For J = 3 To 8
                DGV1.Columns(J).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
            Next
        End With
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim SqlStr As String, J As Integer
        With DGV1
            ' Each grid row becomes one UPDATE statement, sent through DBHandel.ExecuteCmd one row
            ' at a time.
            For J = 0 To .Rows.Count - 1
                SqlStr = "" : SqlStr = "Update ItemSetting set "
                ' Only AlliesName is free text, so only its quotes are doubled. The Visible_In_
                ' values come from the Y/N combo lists.
                SqlStr += "AlliesName='" & .Rows(J).Cells(2).Value.ToString.Replace("'", "''") & "', "
                SqlStr += "Visible_In_PO='" & .Rows(J).Cells(3).Value.ToString & "', "
                SqlStr += "Visible_In_PDC='" & .Rows(J).Cells(4).Value.ToString & "', "
                SqlStr += "Visible_In_PInv='" & .Rows(J).Cells(5).Value.ToString & "', "
                SqlStr += "Visible_In_SO='" & .Rows(J).Cells(6).Value.ToString & "', "
                SqlStr += "Visible_In_SDC='" & .Rows(J).Cells(7).Value.ToString & "', "
                SqlStr += "Visible_In_SInv='" & .Rows(J).Cells(8).Value.ToString & "', "
                SqlStr += "Visible_In_PSInv='" & .Rows(J).Cells(9).Value.ToString & "' "
                ' IndexNo is written unquoted, so it is treated as numeric and matches the value
                ' loaded from the table.
                SqlStr += "where IndexNo = " & .Rows(J).Cells(0).Value.ToString & ""
                DBHandel.ExecuteCmd(SqlStr)
            Next
        End With
        ' A single log entry is written for the whole save, after all rows have been updated.
        UpdateLog("UPDATE", "Item Setting", 0)
        Me.Close()
    End Sub
End Class
