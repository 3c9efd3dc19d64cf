' Maintains the list of account groups shown in DGV1. Pressing F2 on a grid row loads it into the
' text boxes and sets UPD, which switches BtnSave from inserting to editing. Saving checks for a
' duplicate name, writes the group row through DBHandel.SaveRecord, then replaces the group's
' AcRptSetting row using values looked up from the chosen parent in AcMainGroupSetting. Pressing
' Delete on a row removes the group only when no AcMaster or AcRptSetting row still refers to it.
Imports HPLib
Public Class FrmGroupMaster
    ''' <summary>
    ''' True while a row loaded by F2 is being edited. BtnSave_Click passes it to SaveRecord and
    ''' resets it to False once the save completes.
    ''' </summary>
    Private UPD As Boolean = False

    Private Sub FrmGroupMaster_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmGroupMaster_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load
        GlobalData.SetFocusColor(Me)
        ' Only the form's top-level controls are wired for Enter-to-leave; controls nested inside
        ' containers are not reached by this loop.
        For Each ctrl As Control In Me.Controls
            If TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is MaskedTextBox Then _
                AddHandler ctrl.KeyDown, AddressOf GlobalData.SetLeaveOnEnter_KeyDown
        Next

        DBHandel.AddCombo("Select PrimaryGroup from AcPrimaryGroup order by PrimaryGroup", CmbUnder, "")
        DGV1.DataSource = DBHandel.GridSet("Select Group_Name,Under from AcGroupMaster Order By Group_Name")

        TxtGroupName.Font = GlobalData.SysFnt
        CmbUnder.Font = GlobalData.SysFnt

        Lbl1.Font = GlobalData.SysFnt
        Lbl2.Font = GlobalData.SysFnt


    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        Dim cmd As String
        Dim FMngtGrp As String
        Dim FNextNo As Integer
        Dim FCrDr As String
        Dim DrGet As DataRow

        ErrorProvider1.Clear()
        If DBHandel.CheckError(ErrorProvider1, Me) = True Then Return
        ' TxtSearch is hidden and holds the name as loaded by F2, so an edit still finds its row
        ' after TxtGroupName is renamed; a new or renamed group is looked up under TxtGroupName.
        cmd = "Select * from AcGroupMaster where Group_Name='" & Me.TxtSearch.Text.Replace("'", "''") & "'"
        ' The duplicate check is skipped only for an edit whose name is unchanged. Because the
        ' comparison is case-insensitive, renaming "cash" to "Cash" compares equal and skips the
        ' check.
        If UPD <> True Or StrComp(Me.TxtGroupName.Text, Me.TxtSearch.Text, CompareMethod.Text) <> 0 Then
            If GridSetParam("Select * from AcGroupMaster where Group_Name=?", Me.TxtGroupName.Text).Rows.Count > 0 Then
                MsgBox("This Group Name is alredy exists!", MsgBoxStyle.Critical, Me.Text)
                TxtGroupName.Focus()
                Exit Sub
            End If
        End If
        ' SaveRecord runs only after the duplicate check passes. SaveTable1 copies the name and
        ' parent from the form into a data row.
        DBHandel.SaveRecord(cmd, UPD, 1, Me)
        FMngtGrp = ""
        FCrDr = ""
        ' The report name and CR/DR come from the parent group's setting. Both stay empty strings
        ' when CmbUnder has no matching AcMainGroupSetting row.
        Dim TStr As String = "Select * from AcMainGroupSetting where GroupName='" & CmbUnder.Text.Replace("'", "''") & "'"
        DrGet = DBHandel.ViewRecord(TStr)
        If Not IsNothing(DrGet) Then
            FMngtGrp = DrGet("RptName").ToString()
            FCrDr = DrGet("CRDR").ToString()
        End If
        DrGet = Nothing

        ' An edit deletes the setting under the old name held in TxtSearch, so a renamed group
        ' leaves no stale report row.
        If UPD = True Then
            cmd = "Delete from AcRptSetting where GroupName='" & Me.TxtSearch.Text.Replace("'", "''") & "'"
        Else
            cmd = "Delete from AcRptSetting where GroupName='" & Me.TxtGroupName.Text.Replace("'", "''") & "'"
        End If
        DBHandel.ExecuteCmd(cmd)

        GlobalData.UpdateLog("UPDATE", "Group Master" & "-" & Me.TxtSearch.Text & "-" & Me.TxtGroupName.Text, 0)


        ' The new row's ID comes from NextNo applied to the current maximum ID in AcRptSetting.
        FNextNo = DBHandel.NextNo("Select MAx(ID) from AcRptSetting")
        cmd = "Insert into AcRptSetting (ID, RptName, GroupName, CRDR) VALUES(" & FNextNo & ",'" & FMngtGrp.Replace("'", "''") & "','" & Me.TxtGroupName.Text.Replace("'", "''") & "','" & FCrDr.Replace("'", "''") & "')"
        DBHandel.ExecuteCmd(cmd)
        MsgBox("Record Sucessfully Updated!", MsgBoxStyle.Information, Me.Text)
        ' Clearing the form and resetting UPD returns the form to new-record mode.
        DBHandel.ClearForm(Me)
        UPD = False
        Me.DGV1.DataSource = DBHandel.GridSet("Select Group_Name,Under from AcGroupMaster Order By Group_Name")
        TxtGroupName.Focus()

    End Sub

    Public Sub SaveTable1(ByVal RW As DataRow)
        RW("Group_Name") = TxtGroupName.Text
        RW("Under") = CmbUnder.Text
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        Dim ans As Integer
        Dim temp As String
        ' Pressing F2 or Delete on an empty grid would otherwise read CurrentRow.
        If DGV1.RowCount < 1 Then Exit Sub

        If e.KeyCode = Keys.F2 Then
            ' TxtSearch keeps the original name so that a later rename can still locate the stored
            ' row.
            Me.TxtSearch.Text = Me.DGV1.CurrentRow.Cells(0).Value.ToString()
            TxtGroupName.Text = Me.DGV1.CurrentRow.Cells(0).Value.ToString()
            CmbUnder.Text = Me.DGV1.CurrentRow.Cells(1).Value.ToString()
            UPD = True
        End If
        If e.KeyCode = Keys.Delete Then
            ans = MsgBox("Are you sure to delete this record?", MsgBoxStyle.YesNo)
            If ans = MsgBoxResult.Yes Then
                ' A group that still has accounts under it is refused deletion.
                temp = "Select * from AcMaster where Under='" & Me.DGV1.CurrentRow.Cells(0).Value.ToString().Replace("'", "''") & "'"
                If DBHandel.RowStatus(temp) = True Then
                    MsgBox("This Group Name is not free! First Delete Account of this Group Name.", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If

                ' A group that is still referenced by report settings is also refused deletion.
                temp = "Select * from AcRptSetting where GroupName='" & Me.DGV1.CurrentRow.Cells(0).Value.ToString().Replace("'", "''") & "'"
                If DBHandel.RowStatus(temp) = True Then
                    MsgBox("This Group Name is not free! First Delete Remove this Group Name from Account Report Setting", MsgBoxStyle.Critical, Text)
                    Exit Sub
                End If

                temp = "Delete from AcGroupMaster where Group_Name='" & Me.DGV1.CurrentRow.Cells(0).Value.ToString().Replace("'", "''") & "'"
                DBHandel.ExecuteCmd(temp)

                ' The log is written after the row is gone, reading the name from the grid row
                ' that has not yet been refreshed.
                GlobalData.UpdateLog("Delete", "Group Master" & "-" & Me.DGV1.CurrentRow.Cells(0).Value.ToString(), 0)

                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Text)
                Me.DGV1.DataSource = DBHandel.GridSet("Select Group_Name,Under from AcGroupMaster Order By Group_Name")
                TxtGroupName.Focus()
            End If
        End If

    End Sub

End Class
