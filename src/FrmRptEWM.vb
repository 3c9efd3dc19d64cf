' Lists EWM records joined to their account names in a grid, optionally filtered by one account
' and an appointment date range, and lets the user add, edit, delete and print them. A shared
' ReturnValue passes values between this form and its dialogs: the account search dialog fills it,
' and it carries the selected row's ID into FrmEWM. After each dialog closes or a delete runs,
' DisplayRecords rebuilds the query so the grid shows the change.
Imports HPLib.DBHandel

Public Class FrmRptEWM

    Private Sub BtnAcCode2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnAcCode2.Click
        FrmAcSearch.ShowDialog()
        ' An empty ReturnValue means no account was picked. It is cleared afterwards so the code
        ' cannot carry over into the next dialog.
        If ReturnValue <> "" Then
            TxtAcCode2.Text = ReturnValue
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode2.Text)
        End If
        ReturnValue = ""
    End Sub

    Private Sub BtnShow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnShow.Click
        DisplayRecords()
    End Sub
    Private Sub DisplayRecords()
        Dim strSql As String
        strSql = "Select A.ID, B.Account_Name, A.MobileNo, A.CustomerName, A.CustMobileNo, A.CustAddress, A.WorkDescription, A.AppointmentDate, A.Status from EWM A, AcMaster B"
        strSql = strSql & " where A.Ac_ID=B.Ac_ID"
        ' Val keeps the leading number, so "12a" filters on Ac_ID=12.
        If TxtAcCode2.Text <> "" Then
            strSql = strSql & " and A.Ac_ID=" & Val(TxtAcCode2.Text)
        End If
        If ChkDate.Checked = True Then
            ' Both bounds are inclusive and keep the pickers' time of day, so rows earlier in the
            ' day than DTPDate1's time are left out. The escaped slashes keep the month/day/year
            ' separators inside the #-delimited literal.
            strSql = strSql & " and A.AppointmentDate>=#" & Format(DTPDate1.Value, "MM\/dd\/yyyy HH:mm:ss") & "# and A.AppointmentDate<=#" & Format(DTPDate2.Value, "MM\/dd\/yyyy HH:mm:ss") & "#"
        End If

        DGV1.DataSource = GridSet(strSql)
    End Sub

    Private Sub LnkAddNewEntry_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkAddNewEntry.LinkClicked
        ' Cleared so that FrmEWM gets no leftover ID. Enter on a row passes the row's ID this way
        ' instead.
        ReturnValue = ""
        FrmEWM.ShowDialog()
        DisplayRecords()
    End Sub

    Private Sub DGV1_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.CurrentRow Is Nothing Then Exit Sub

        If e.KeyCode = Keys.Enter Then
            ' Cell 0 is A.ID, the first column of the query.
            ReturnValue = DGV1.CurrentRow.Cells(0).Value.ToString
            e.Handled = True
            FrmEWM.ShowDialog()
            ReturnValue = ""
            DisplayRecords()
        End If

        If e.KeyCode = Keys.Delete Then
            Dim iAnswer As Integer
            Dim strSql As String
            iAnswer = MsgBox("Are you Sure to delete this record?", vbYesNo, Me.Text)
            If iAnswer = vbYes Then
                strSql = "Delete from EWM where ID=" & DGV1.CurrentRow.Cells(0).Value.ToString
                ExecuteCmd(strSql)
                ' The ID is read again from the current row, which is still present because the
                ' grid is reloaded only afterwards.
                UpdateLog("DELETE", "Employee Work Mgt", CInt(DGV1.CurrentRow.Cells(0).Value.ToString))
                MsgBox("Record Sucessfully Deleted!", vbInformation, Me.Text)
                DisplayRecords()
            End If
        End If
    End Sub

    Private Sub FrmRptEWM_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmRptEWM_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        For Each ctrl As Control In Me.Controls
            ' Only direct children of the form are visited, so controls inside containers keep
            ' their handlers and fonts unchanged.
            If TypeOf ctrl Is TextBox Or TypeOf ctrl Is ComboBox Or TypeOf ctrl Is MaskedTextBox Or TypeOf ctrl Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            If TypeOf ctrl Is Label Then
                ' Labels with any Tag keep their own font.
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next
    End Sub

    Private Sub BtnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPrint.Click
        ' The date range goes into the subtitle only when the date filter is on.
        If ChkDate.Checked = True Then
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Employee Work Management Report", "Employee Name: " & TxtAcName2.Text & " - Date Between: " & Format(DTPDate1.Value, "dd-MMM-yyyy") & " and " & Format(DTPDate2.Value, "dd-MMM-yyyy"))
        Else
            PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Employee Work Management Report", "Employee Name: " & TxtAcName2.Text)
        End If
    End Sub
End Class
