Imports System.Data
Imports System.Data.OleDb
Imports GalnoTix.OtherDBModule, GalnoTix.GlobalData
Public Class FrmLogin

    Private Sub FrmLogin_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
        ' Escape calls End, which shuts down the whole application rather than just closing this
        ' form.
        If e.KeyCode = Keys.Escape Then End
    End Sub

    Private Sub FrmLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocusColor(Me)
        Dim ctl As Control
        ' Each text box, combo box and masked box gets the shared Enter-key handler and the system
        ' font; labels get the font only when their Tag is empty, so tagged labels keep their
        ' designer font.
        For Each ctl In Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next ctl

        Dim FileNm As String = Application.StartupPath & "\DBPath.ini"
        If IO.File.Exists(FileNm) Then
            ' The first field read from DBPath.ini becomes the base folder; if the file is absent,
            ' the application ends.
            FileOpen(1, FileNm, OpenMode.Input)
            Input(1, DBFolderPath)
            FileClose(1)
        Else
            MsgBox("DBPath.ini file Not Found!", MsgBoxStyle.Critical, Text)
            End
        End If

        ' The ini therefore holds the parent folder, and MainDB.accdb must sit in its Database
        ' subfolder or the application ends.
        DBFolderPath = DBFolderPath & "\Database"
        If IO.File.Exists(DBFolderPath & "\MainDB.accdb") = False Then
            MsgBox("Main Database Not Found!", MsgBoxStyle.Critical, Text)
            End
        End If
        MainDBCnStr = "Provider=Microsoft.ACE.OLEDB.12.0; Data Source=" & DBFolderPath & "\MainDB.accdb; Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

        Dim DtTab As DataTable = ViewTableFromOtherDB("Select CmpCode from CompanyInfo Order By CmpCode", MainDBCnStr)
        Dim i As Integer
        For i = 0 To DtTab.Rows.Count - 1 Step 1
            CmbCompany.Items.Add(DtTab.Rows(i)!CmpCode)
        Next i
        ' Setting index 0 fires CmbCompany_SelectedIndexChanged, which fills the year list for the
        ' first company.
        If CmbCompany.Items.Count > 0 Then CmbCompany.SelectedIndex = 0
        If CmbCompany.Text = "DEMO" Then
            TxtUName.Text = "admin"
            TxtPwd.Text = "admin"
        End If

        Try
            Dim RegVal As String
            ' The short date format is read with dd/MM/yyyy as the fallback and rewritten if it
            ' differs; any registry error is swallowed.
            RegVal = My.Computer.Registry.GetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
            If RegVal <> "dd/MM/yyyy" Then My.Computer.Registry.SetValue("HKEY_CURRENT_USER\Control Panel\International", "sShortDate", "dd/MM/yyyy")
        Catch ex As Exception
        End Try
    End Sub

    Private Sub CmbCompany_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles CmbCompany.SelectedIndexChanged
        If CmbCompany.Text = "" Then Exit Sub
        CmbYear.Items.Clear()
        If System.IO.Directory.Exists(DBFolderPath & "\" & CmbCompany.Text) Then
            ' Each file in the company folder is treated as one year database.
            For Each FileNm As String In System.IO.Directory.GetFiles((DBFolderPath & "\" & CmbCompany.Text).Replace("\", "/"))
                ' Right 13 then Left 7 keeps the seven characters before a six-character
                ' extension, so "ABCDEFG.accdb" yields "ABCDEFG".
                FileNm = Strings.Right(FileNm, 13)
                FileNm = Strings.Left(FileNm, 7)
                CmbYear.Items.Add(FileNm)
            Next
        End If
        ' The last file listed is preselected.
        If CmbYear.Items.Count > 0 Then CmbYear.SelectedIndex = CmbYear.Items.Count - 1
        If CmbCompany.Text = "DEMO" Then
            TxtUName.Text = "admin"
            TxtPwd.Text = "admin"
        End If
    End Sub

    Private Sub BtnLogin_Click(ByVal sender As Object, ByVal e As EventArgs) Handles BtnLogin.Click
        ' Login needs the database file for the chosen company and year to exist.
        DatabasePath = DBFolderPath & "\" & CmbCompany.Text & "\" & CmbYear.Text & ".accdb"
        If IO.File.Exists(DatabasePath) = False Then MsgBox("Database Not Found!", MsgBoxStyle.Critical, Text) : Exit Sub

        ' Doubling single quotes keeps typed quotes inside the string literals; a match needs
        ' name, password and company to agree in UserMaster.
        Dim SqlStr As String = "Select * from UserMaster where ShortName='" & TxtUName.Text.Replace("'", "''") & "' and User_Password='" & TxtPwd.Text.Replace("'", "''") & "' and CmpCode='" & CmbCompany.Text.Replace("'", "''") & "'"
        If RowStatusFromOtherDB(SqlStr, MainDBCnStr) = True Then
            ' These globals are set only on success, just before the form closes.
            CurrentYear = CmbYear.Text
            CmpName = CmbCompany.Text
            LoginUser = TxtUName.Text
            Me.Close()
        Else
            MsgBox("Invalid User Name or Password!", MsgBoxStyle.Critical, Text)
        End If
    End Sub

    Private Sub LnkCreateCmp_LinkClicked(ByVal sender As Object, ByVal e As LinkLabelLinkClickedEventArgs) Handles LnkCreateCmp.LinkClicked
        FrmRegistration.ShowDialog()
        ' The company list is not reloaded here; only the selection returns to the first entry.
        If CmbCompany.Items.Count > 0 Then CmbCompany.SelectedIndex = 0
    End Sub
End Class
