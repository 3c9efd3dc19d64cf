''' <summary>
''' Creates a company before login: its CompanyInfo row in MainDB, its folder with a year file
''' copied from the blank company file, and its admin user with a right for every menu item.
''' </summary>
Public Class FrmRegistration
    Private Sub FrmRegistration_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmRegistration_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocusColor(Me)
        For Each ctl As Control In Controls
            If TypeOf ctl Is TextBox Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
        Next
        TxtMachineCode.Text = MachineCode()
    End Sub

    ''' <summary>
    ''' Twenty digits made from this machine's name, in groups of five. Each digit is 0 to 6,
    ''' because FrmSecurity uses every digit as a position in strings of seven or more letters.
    ''' </summary>
    Private Function MachineCode() As String
        Dim H() As Byte = System.Security.Cryptography.MD5.Create().ComputeHash(System.Text.Encoding.UTF8.GetBytes(Environment.MachineName))
        Dim MC As String = ""
        For i As Integer = 0 To 19
            If i > 0 And i Mod 5 = 0 Then MC &= "-"
            MC &= ((H(i Mod 16) + i \ 16) Mod 7).ToString
        Next
        Return MC
    End Function

    ''' <summary>
    ''' Adds one UserRights row for each named menu item, at every depth, so the admin can open
    ''' every menu; GetRights finds each row's item by this Name.
    ''' </summary>
    Private Sub AddRights(ByVal Items As ToolStripItemCollection, ByVal Tbl As DataTable)
        For Each Item As ToolStripItem In Items
            If TypeOf Item Is ToolStripMenuItem Then
                If Item.Name <> "" Then
                    Dim Rw As DataRow = Tbl.NewRow
                    Rw("ShortName") = TxtShortName.Text
                    Rw("Rights") = Item.Name
                    Rw("CmpCode") = TxtCmpCode.Text
                    Tbl.Rows.Add(Rw)
                End If
                AddRights(CType(Item, ToolStripMenuItem).DropDownItems, Tbl)
            End If
        Next
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        If CheckError(ErrorProvider1, Me) = True Then Exit Sub
        If TxtPwd.Text <> TxtRePwd.Text Then
            MsgBox("Invalid Password", MsgBoxStyle.Critical, Me.Text)
            TxtPwd.Text = "" : TxtRePwd.Text = "" : TxtPwd.Focus() : Exit Sub
        End If
        Dim BlankDB As String = DBFolderPath & "\Blank.accdb"
        If IO.File.Exists(BlankDB) = False Then MsgBox("Blank Database Not Found!", MsgBoxStyle.Critical, Me.Text) : Exit Sub

        ' The fill also tells whether the code is taken. The builder needs CompanyInfo's key.
        Dim Da As New OleDb.OleDbDataAdapter("Select * from CompanyInfo where CmpCode=?", MainDBCnStr)
        Da.SelectCommand.Parameters.AddWithValue("@CmpCode", TxtCmpCode.Text)
        Dim Cb As New OleDb.OleDbCommandBuilder(Da)
        Dim Ds As New DataSet
        Da.Fill(Ds, "Tbl1")
        If Ds.Tables("Tbl1").Rows.Count > 0 Then
            MsgBox("This Company Code is alredy exists!", MsgBoxStyle.Critical, Me.Text) : TxtCmpCode.Focus() : Exit Sub
        End If

        ' The year file is named for the financial year of today, April to March: "2026-27".
        Dim StYr As Integer = Now.Year
        If Now.Month < 4 Then StYr = StYr - 1
        Dim CmpFolder As String = DBFolderPath & "\" & TxtCmpCode.Text
        IO.Directory.CreateDirectory(CmpFolder)
        IO.File.Copy(BlankDB, CmpFolder & "\" & StYr & "-" & Format((StYr + 1) Mod 100, "00") & ".accdb")

        Dim Dr As DataRow = Ds.Tables("Tbl1").NewRow
        Dr("CmpCode") = TxtCmpCode.Text
        Dr("CmpName") = TxtCmpName.Text
        Dr("Address1") = TxtAdd1.Text
        Dr("Address2") = TxtAdd2.Text
        Dr("Address3") = TxtAdd3.Text
        Dr("MobileNo") = TxtMobileNo.Text
        Dr("MachineCode") = TxtMachineCode.Text
        Dr("RegDate") = Now.Date
        Ds.Tables("Tbl1").Rows.Add(Dr)
        Da.Update(Ds, "Tbl1")

        Da = New OleDb.OleDbDataAdapter("Select * from UserMaster where ShortName=? and CmpCode=?", MainDBCnStr)
        Da.SelectCommand.Parameters.AddWithValue("@ShortName", TxtShortName.Text)
        Da.SelectCommand.Parameters.AddWithValue("@CmpCode", TxtCmpCode.Text)
        Cb = New OleDb.OleDbCommandBuilder(Da)
        Ds = New DataSet
        Da.Fill(Ds, "Tbl1")
        Dr = Ds.Tables("Tbl1").NewRow
        Dr("ShortName") = TxtShortName.Text
        Dr("User_Password") = TxtPwd.Text
        Dr("Full_Name") = TxtFullName.Text
        Dr("MobileNo") = TxtMobileNo.Text
        Dr("User_Role") = "ADMIN"
        Dr("CmpCode") = TxtCmpCode.Text
        Ds.Tables("Tbl1").Rows.Add(Dr)
        Da.Update(Ds, "Tbl1")

        Da = New OleDb.OleDbDataAdapter("Select * from UserRights where ShortName=? and CmpCode=?", MainDBCnStr)
        Da.SelectCommand.Parameters.AddWithValue("@ShortName", TxtShortName.Text)
        Da.SelectCommand.Parameters.AddWithValue("@CmpCode", TxtCmpCode.Text)
        Cb = New OleDb.OleDbCommandBuilder(Da)
        Ds = New DataSet
        Da.Fill(Ds, "Tbl1")
        AddRights(FrmMain.MenuStrip1.Items, Ds.Tables("Tbl1"))
        Da.Update(Ds, "Tbl1")

        ' The login screen filled its list when it opened, so the new company is added to it here.
        FrmLogin.CmbCompany.Items.Add(TxtCmpCode.Text)
        MsgBox("Company Sucessfully Created!", MsgBoxStyle.Information, Me.Text)
        Me.Close()
    End Sub
End Class
