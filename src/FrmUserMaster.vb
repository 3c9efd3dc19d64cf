Imports System.Data.OleDb
Imports HPLib
''' <summary>
''' Maintains the user list in the UserMaster table for the current company code, CmpName. The load
''' handler fills the grid, and F2 in the grid copies the selected user into the entry fields. Save
''' then inserts a new row or updates the loaded one through a data adapter, and Delete removes the
''' selected user. The UPD flag is shared by these handlers to mark edit mode. The short name box
''' stays disabled while UPD is set because that name is the key used to find the row.
''' </summary>
Public Class FrmUserMaster
    ''' <summary>
    ''' True once F2 has loaded an existing user, so Save changes that row instead of adding one;
    ''' Save and a matching Delete reset it.
    ''' </summary>
    Dim UPD As Boolean = False
    Private Sub FrmUserMaster_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub
    Private Sub FrmUserMaster_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub
    Private Sub FrmUserMaster_Load(sender As Object, e As EventArgs) Handles Me.Load
        Call SetFocusColor(Me)
        ' Only direct children of the form are visited, so controls inside containers don't get
        ' the Enter-key handler.
        For Each ctrl As Control In Me.Controls
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
            End If
        Next
        ' Quotes in CmpName are doubled to keep the SQL literal intact; ShortName comes first
        ' because F2 and Delete read it from Cells(0).
        DGV1.DataSource = ViewTableFromOtherDB("Select ShortName, Full_Name, MobileNo,User_Role  from UserMaster where CmpCode='" & Replace(CmpName, "'", "''") & "' Order By ShortName", MainDBCnStr)
    End Sub
    Private Sub BtnSave_Click(sender As Object, e As EventArgs) Handles BtnSave.Click
        If CheckError(ErrorProvider1, Me) = True Then Exit Sub
        ' Both boxes are cleared on a mismatch, so the user must retype the password and its
        ' confirmation.
        If TxtPwd.Text <> TxtRePwd.Text Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical, Me.Text)
            TxtPwd.Text = "" : TxtRePwd.Text = "" : TxtPwd.Focus() : Exit Sub
        End If
        ' The duplicate check runs only for new users; in edit mode the name box is locked, so the
        ' key cannot change.
        If Me.UPD = False Then
            If RowStatusFromOtherDB("Select * from UserMaster where ShortName='" & Replace(TxtShortName.Text, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr) = True Then
                MsgBox("This User Name is alredy exists!", MsgBoxStyle.Critical, Me.Text) : TxtShortName.Focus() : Exit Sub
            End If
        End If

        ' OleDb parameters are positional, so they must be added in the same order as the ? marks:
        ' ShortName, then CmpCode.
        Dim OLDA As New OleDbDataAdapter("Select * from UserMaster where ShortName=? and CmpCode=?", MainDBCnStr)
        OLDA.SelectCommand.Parameters.AddWithValue("@ShortName", TxtShortName.Text)
        OLDA.SelectCommand.Parameters.AddWithValue("@CmpCode", CmpName)
        ' The builder derives the INSERT and UPDATE commands from this SELECT, and OLDA.Update
        ' uses them.
        Dim OLDC As New OleDbCommandBuilder(OLDA)
        Dim OLDS As New DataSet : Dim Rowdata As DataRow
        OLDA.Fill(OLDS, "Tbl1")
        ' A new row stays detached until it is added to the table, while edit mode modifies the
        ' single fetched row in place.
        If UPD = False Then Rowdata = OLDS.Tables("Tbl1").NewRow Else Rowdata = OLDS.Tables("Tbl1").Rows(0)

        Rowdata("ShortName") = TxtShortName.Text
        Rowdata("User_Password") = TxtPwd.Text
        Rowdata("Full_Name") = TxtFullName.Text
        Rowdata("MobileNo") = TxtMobileNo.Text
        Rowdata("User_Role") = CmbUserRole.Text
        Rowdata("CmpCode") = CmpName
        If UPD = False Then OLDS.Tables("Tbl1").Rows.Add(Rowdata)
        ' After the write, the form returns to new-record mode.
        OLDA.Update(OLDS, "Tbl1") : UPD = False : TxtShortName.Enabled = True
        Call UpdateLog("UPDATE", "User Master-" & TxtShortName.Text, 0)
        MsgBox("Record Sucessfully Updated", MsgBoxStyle.Information, Me.Text) : ClearForm(Me)
        DGV1.DataSource = ViewTableFromOtherDB("Select ShortName, Full_Name, MobileNo,User_Role from UserMaster where CmpCode='" & Replace(CmpName, "'", "''") & "' Order By ShortName", MainDBCnStr) : TxtShortName.Focus()
    End Sub
    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        ' With no rows there is no CurrentRow to read.
        If DGV1.RowCount < 1 Then Exit Sub
        Dim qry As String : Dim rst As DataRow
        If e.KeyCode = Keys.F2 Then
            qry = "Select * from UserMaster where ShortName='" & Replace(DGV1.CurrentRow.Cells(0).Value.ToString, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'"
            rst = ViewRecordFromOtherDB(qry, MainDBCnStr)
            If IsNothing(rst) = False Then
                ' The stored password fills both boxes so that Save's match check passes unless
                ' the user edits one of them.
                UPD = True : TxtShortName.Text = rst("ShortName").ToString : TxtPwd.Text = rst("User_Password").ToString : TxtRePwd.Text = rst("User_Password").ToString : TxtFullName.Text = rst("Full_Name").ToString : TxtMobileNo.Text = rst("MobileNo").ToString : CmbUserRole.Text = rst("User_Role").ToString
                TxtShortName.Enabled = False
            End If : rst = Nothing
        End If
        If e.KeyCode = Keys.Delete Then
            Dim intmsg As Integer = MsgBox("Are you sure to delete this Record?", MsgBoxStyle.YesNo)
            If intmsg = vbYes Then
                qry = "Delete from UserMaster where ShortName='" & Replace(DGV1.CurrentRow.Cells(0).Value.ToString, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'"
                ExecuteCMDfromOtherDB(qry, MainDBCnStr)
                ' If the deleted user is the one being edited, the form leaves edit mode; the
                ' names are compared ignoring case.
                If UPD AndAlso String.Equals(DGV1.CurrentRow.Cells(0).Value.ToString, TxtShortName.Text, StringComparison.OrdinalIgnoreCase) Then UPD = False : TxtShortName.Enabled = True
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                DGV1.DataSource = ViewTableFromOtherDB("Select ShortName, Full_Name, MobileNo,User_Role  from UserMaster where CmpCode='" & Replace(CmpName, "'", "''") & "' Order By ShortName", MainDBCnStr) : TxtShortName.Focus()
            End If
        End If
    End Sub

    Private Sub LnkUserRights_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LnkUserRights.LinkClicked
        ' Opens the rights form as a child window of FrmMain.
        FrmUserRights.MdiParent = FrmMain
        FrmUserRights.Show()
    End Sub
End Class
