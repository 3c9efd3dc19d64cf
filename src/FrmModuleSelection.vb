''' <summary>
''' Switches the optional documents on or off: one ModuleSelection row per module, IsRequired
''' 'YES' or 'NO'. The transaction screens read it when they open.
''' </summary>
Public Class FrmModuleSelection
    ''' <summary>
    ''' Closing disposes the form, so the next reference builds a new instance, and its Load
    ''' rebuilds the grid from the table.
    ''' </summary>
    Private Sub FrmModuleSelection_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmModuleSelection_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmModuleSelection_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        With DGV1
            ' The columns are rebuilt on every load, so a fresh instance never stacks duplicate
            ' columns.
            .Rows.Clear() : .Columns.Clear()
            .Columns.Add("Col1", "Module Name")
            .Columns(0).ReadOnly = True
            Dim Col2 As New DataGridViewComboBoxColumn
            Col2.HeaderText = "Is Required" : Col2.Items.Add("YES") : Col2.Items.Add("NO")
            .Columns.Add(Col2)
        End With
        Dim DT As DataTable = GridSet("Select ModuleName, IsRequired from ModuleSelection Order By ModuleName")
        For J As Integer = 0 To DT.Rows.Count - 1
            DGV1.Rows.Add(DT.Rows(J)("ModuleName").ToString, DT.Rows(J)("IsRequired").ToString)
        Next
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Each grid row sends one UPDATE, keyed by the read-only module name in column 0, with the
        ' YES or NO choice in column 1.
        For J As Integer = 0 To DGV1.Rows.Count - 1
            ExecuteCmdParam("Update ModuleSelection set IsRequired=? where ModuleName=?", DGV1.Rows(J).Cells(1).Value.ToString, DGV1.Rows(J).Cells(0).Value.ToString)
        Next
        ' One log entry and one message follow the loop, however many rows were written.
        UpdateLog("UPDATE", "Module Selection", 0)
        MsgBox("Record Sucessfully Updated", MsgBoxStyle.Information, Me.Text)
    End Sub
End Class
