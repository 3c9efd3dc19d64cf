' Lets the user pick a report name and assign account groups to its debit list and its credit
' list, kept in the AcRptSetting table. Choosing a report reloads both grids from its saved rows,
' split by the CRDR column. The add buttons and the Delete key change the grids in memory only.
' Saving deletes the report's stored rows and then calls SaveRecord once per grid line, with the
' shared RwNo field telling SaveTable1 and SaveTable2 which grid row to copy.
Imports HPLib.DBHandel
Imports HPLib
Public Class FrmRptAcSetting
    Private Sub FrmRptAcSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmRptAcSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        AddCombo("Select Group_Name from AcGroupMaster order by Group_Name", CmbDrGroupName, "")
        AddCombo("Select Group_Name from AcGroupMaster order by Group_Name", CmbCrGroupName, "")
        SetGridColumn()
        ' Only controls placed directly on the form are visited, so controls nested inside
        ' containers keep their own font and Enter-key handling.
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf (ctl) Is Label Then
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next

    End Sub
    ''' <summary>
    ''' Clears and rebuilds both grids with a single Group Name column, which every other method
    ''' reaches as Cells(0).
    ''' </summary>
    Private Sub SetGridColumn()
        With DGVCr
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("GroupName", "Group Name")
        End With
        With DGVDr
            .Rows.Clear()
            .Columns.Clear()
            .Columns.Add("GroupName", "Group Name")
        End With
    End Sub
    ''' <summary>
    ''' The report name has its quotes doubled before it goes into the SQL string, so a name such as
    ''' O'Brien still matches. Any CRDR value other than DR is placed in the credit grid.
    ''' </summary>
    Private Sub CmbSettingFor_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbSettingFor.SelectedIndexChanged
        SetGridColumn()
        Dim SelStr As String = "Select * from AcRptSetting where RptName='" & CmbSettingFor.Text.Replace("'", "''") & "'"
        Dim Dt As DataTable = GridSet(SelStr)

        For I As Integer = 0 To Dt.Rows.Count - 1
            Dim RW As DataRow = Dt.Rows(I)
            If RW("CRDR") = "DR" Then
                With DGVDr
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = RW("GroupName").ToString
                End With
            Else
                With DGVCr
                    .Rows.Add()
                    .Rows(.Rows.Count - 1).Cells(0).Value = RW("GroupName").ToString
                End With
            End If
        Next

    End Sub
    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CmbSettingFor.Text = "" Then
            MsgBox("Select Setting For (Report Name)", MsgBoxStyle.Critical, Me.Text)
            CmbSettingFor.Focus() : Exit Sub
        End If

        ' The whole saved set for this report is replaced rather than merged, so rows removed from
        ' the grids disappear from the table.
        Dim DelCmd As String = "Delete from AcRptSetting where RptName='" & CmbSettingFor.Text.Replace("'", "''") & "'"
        ExecuteCmd(DelCmd)

        ' RwNo must hold the current index before SaveRecord runs, because SaveTable1 and
        ' SaveTable2 read it to pick the grid row.
        For I As Integer = 0 To DGVDr.Rows.Count - 1
            RwNo = I
            SaveRecord("Select * from AcRptSetting", False, 1, Me)
        Next
        For I As Integer = 0 To DGVCr.Rows.Count - 1
            RwNo = I
            SaveRecord("Select * from AcRptSetting", False, 2, Me)
        Next
        UpdateLog("UPDATE", "A/c Report Setting", 0)
        ' Clearing the grids and the report selection leaves the form ready for the next report.
        MsgBox("Record Sucessfully Saved!", MsgBoxStyle.Information, Me.Text) : SetGridColumn()
        CmbSettingFor.SelectedIndex = -1
    End Sub
    ''' <summary>
    ''' Shared between BtnSave_Click, which sets it, and SaveTable1/SaveTable2, which read it; it
    ''' has no meaning outside a save loop.
    ''' </summary>
    Dim RwNo As Integer = 0
    ''' <summary>
    ''' Fills one new AcRptSetting row for the debit grid row at RwNo, with the ID taken from NextNo
    ''' over the current max(ID).
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        RW("ID") = NextNo("Select max(ID) from AcRptSetting")
        RW("RptName") = CmbSettingFor.Text
        RW("GroupName") = DGVDr.Rows(RwNo).Cells(0).Value.ToString
        RW("CRDR") = "DR"
    End Sub
    ''' <summary>
    ''' Same as SaveTable1 but copies from the credit grid and marks the row CR.
    ''' </summary>
    Public Sub SaveTable2(ByVal RW As DataRow)
        RW("ID") = NextNo("Select max(ID) from AcRptSetting")
        RW("RptName") = CmbSettingFor.Text
        RW("GroupName") = DGVCr.Rows(RwNo).Cells(0).Value.ToString
        RW("CRDR") = "CR"
    End Sub
    Private Sub BtnDrAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnDrAdd.Click
        If CmbDrGroupName.Text = "" Then
            MsgBox("Select Group Name", MsgBoxStyle.Critical, Me.Text) : CmbDrGroupName.Focus() : Exit Sub
        End If

        With DGVDr
            ' The comparison is exact and case-sensitive, so group names that differ only in
            ' letter case both get added.
            For I As Integer = 0 To .Rows.Count - 1
                If .Rows(I).Cells(0).Value.ToString = CmbDrGroupName.Text Then
                    MsgBox("This Group Name is Alredy Added!", MsgBoxStyle.Critical, Me.Text) : CmbDrGroupName.Focus() : Exit Sub
                End If
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(0).Value = CmbDrGroupName.Text
        End With
    End Sub

    Private Sub CmbCrAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbCrAdd.Click
        If CmbCrGroupName.Text = "" Then
            MsgBox("Select Group Name", MsgBoxStyle.Critical, Me.Text) : CmbCrGroupName.Focus() : Exit Sub
        End If

        With DGVCr
            For I As Integer = 0 To .Rows.Count - 1
                If .Rows(I).Cells(0).Value.ToString = CmbCrGroupName.Text Then
                    MsgBox("This Group Name is Alredy Added!", MsgBoxStyle.Critical, Me.Text) : CmbCrGroupName.Focus() : Exit Sub
                End If
            Next
            .Rows.Add()
            .Rows(.Rows.Count - 1).Cells(0).Value = CmbCrGroupName.Text
        End With
    End Sub

    Private Sub DGVDr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVDr.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim Ch As Integer = MsgBox("Are you Sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
            ' A MsgBox result of 6 means Yes; the CurrentRow check avoids removing anything when
            ' no row is selected.
            If Ch = 6 AndAlso DGVDr.CurrentRow IsNot Nothing Then DGVDr.Rows.RemoveAt(DGVDr.CurrentRow.Index)
        End If
    End Sub

    Private Sub DGVCr_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGVCr.KeyDown
        If e.KeyCode = Keys.Delete Then
            Dim Ch As Integer = MsgBox("Are you Sure to Delete this Record?", MsgBoxStyle.YesNo, Me.Text)
            If Ch = 6 AndAlso DGVCr.CurrentRow IsNot Nothing Then DGVCr.Rows.RemoveAt(DGVCr.CurrentRow.Index)
        End If
    End Sub

End Class
