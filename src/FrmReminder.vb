''' <summary>
''' Keeps reminders in the Reminder table, lists them in a grid, and can schedule an SMS for each
''' saved reminder. On load it styles the controls and fills the mobile number and role of the
''' logged-in user from UserMaster in the main database. It then proposes the next ID and fills the
''' grid: an ADMIN sees every row and column, and other users see only their own rows. Pressing F2
''' on a grid row loads that record and sets UPD, so the next save updates it instead of inserting.
''' Pressing Delete removes the row, and SaveTable1 maps the form fields onto the columns of a
''' Reminder row.
''' </summary>
Public Class FrmReminder
    ''' <summary>
    ''' True only while the form holds a record loaded with F2. Save and delete reset it to False.
    ''' </summary>
    Dim UPD As Boolean = False
    ''' <summary>
    ''' Only the exact, case-sensitive value "ADMIN" unlocks the full grid. If no UserMaster row is
    ''' found, it stays Nothing and the restricted view is used.
    ''' </summary>
    Dim UserType As String
    Private Sub FrmReminder_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmReminder_Load(sender As Object, e As System.EventArgs) Handles Me.Load
        SetFocusColor(Me)
        For Each ctrl As Control In Me.Controls
            ' Input controls get the Enter-key handler and the system font.
            If TypeOf (ctrl) Is TextBox Or TypeOf (ctrl) Is ComboBox Or TypeOf (ctrl) Is MaskedTextBox Or TypeOf (ctrl) Is DateTimePicker Then
                AddHandler ctrl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctrl.Font = SysFnt
            End If
            ' Labels with a non-empty Tag keep the font set in the designer.
            If TypeOf (ctrl) Is Label Then
                If ctrl.Tag = "" Then
                    ctrl.Font = SysFnt
                End If
            End If
        Next

        Dim RW1 As DataRow
        ' Quotes are doubled so names containing apostrophes still match. If no row is found, the
        ' mobile box stays empty.
        RW1 = ViewRecordFromOtherDB("Select MobileNo from UserMaster where ShortName='" & Replace(LoginUser, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        If IsNothing(RW1) = False Then
            TxtMobileNo.Text = RW1.Item("MobileNo").ToString
        End If
        RW1 = Nothing

        ' This ID is only a proposal. BtnSave_Click recomputes it for new records.
        TxtID.Text = HPLib.DBHandel.NextNo("Select MAx(ID) from Reminder")
        DTPDate.Value = Now.Date
        DTPReminderDate.Value = Now
        DTPReminderSMS.Value = Now

        RW1 = ViewRecordFromOtherDB("Select User_Role from UserMaster where ShortName='" & Replace(LoginUser, "'", "''") & "' and CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        If IsNothing(RW1) = False Then
            UserType = RW1.Item(0).ToString
        End If
        RW1 = Nothing

        If UserType = "ADMIN" Then
            DGV1.DataSource = HPLib.DBHandel.GridSet("Select * from Reminder Order By ID")
        Else
            DGV1.DataSource = HPLib.DBHandel.GridSet("Select ID, EntryDate, Description, ReminderDate, ReminderMobile from Reminder where ShortName='" & Replace(LoginUser, "'", "''") & "' Order By ID")
        End If

    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        If TxtDesc.Text = "" Then
            MsgBox("Enter Reminder Description", MsgBoxStyle.Critical, Me.Text) : TxtDesc.Focus() : Exit Sub
        End If

        If UPD = False Then
            ' Taking the next number at save time avoids reusing an ID added since the form was
            ' loaded.
            TxtID.Text = HPLib.DBHandel.NextNo("Select MAx(ID) from Reminder")
        End If
        ' The UPD flag passed here decides whether the row is inserted or updated.
        HPLib.DBHandel.SaveRecord("Select * from Reminder where ID=" & TxtID.Text, UPD, 1, Me)
        UpdateLog("UPDATE", "Reminder", CInt(TxtID.Text))
        UPD = False

        MsgBox("Record Sucessfully Updated", MsgBoxStyle.Information, Me.Text)

        Dim msde As String
        If SMSForReminder = True Then
            If Trim(TxtMobileNo.Text) <> "" Then
                ' A 200-character description is cut to its first 130 characters, then " -Dated "
                ' and the reminder date text are appended.
                msde = Microsoft.VisualBasic.Left(TxtDesc.Text, 130) & " -Dated " & DTPReminderDate.Text
                ' The SMS is sent only when the feature is enabled and a mobile number is present.
                ' It is scheduled for the time in DTPReminderSMS.
                SendSMSOnMob(TxtMobileNo.Text, msde, DTPReminderSMS.Value, True)
            End If
        End If
        HPLib.DBHandel.ClearForm(Me)
        If UserType = "ADMIN" Then
            DGV1.DataSource = HPLib.DBHandel.GridSet("Select * from Reminder Order By ID")
        Else
            DGV1.DataSource = HPLib.DBHandel.GridSet("Select ID, EntryDate, Description, ReminderDate, ReminderMobile from Reminder where ShortName='" & Replace(LoginUser, "'", "''") & "' Order By ID")
        End If
        ' After ClearForm the ID box is filled again, so the form is ready for a new entry.
        TxtID.Text = HPLib.DBHandel.NextNo("Select MAx(ID) from Reminder")
        TxtDesc.Focus()
    End Sub

    Sub SaveTable1(ByVal RW As DataRow)
        RW("ID") = TxtID.Text
        RW("EntryDate") = DTPDate.Value
        ' ShortName is written only on insert, so an edited reminder keeps its original owner.
        If UPD = False Then
            RW("ShortName") = LoginUser
        End If
        RW("Description") = TxtDesc.Text
        RW("ReminderDate") = DTPReminderDate.Value
        RW("ReminderMobile") = TxtMobileNo.Text
        RW("SMSDate") = DTPReminderSMS.Value
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.RowCount < 1 Then Exit Sub
        If e.KeyCode = Windows.Forms.Keys.F2 Then
            Dim RW1 As DataRow
            ' Assumes the first grid column holds the ID.
            RW1 = HPLib.DBHandel.ViewRecord("Select * from Reminder where ID=" & DGV1.CurrentRow.Cells(0).Value.ToString)
            If IsNothing(RW1) = False Then
                UPD = True
                TxtID.Text = RW1.Item("ID")
                DTPDate.Value = RW1.Item("EntryDate")
                TxtDesc.Text = RW1.Item("Description").ToString
                DTPReminderDate.Value = RW1.Item("ReminderDate")
                TxtMobileNo.Text = RW1.Item("ReminderMobile").ToString
                DTPReminderSMS.Value = RW1.Item("SMSDate")
            End If
        End If

        If e.KeyCode = Windows.Forms.Keys.Delete Then
            Dim Ans As Integer = MsgBox("Are you sure to delete this Record?", MsgBoxStyle.YesNo)
            If Ans = MsgBoxResult.Yes Then
                Dim stSql As String = "Delete from Reminder where ID=" & DGV1.CurrentRow.Cells(0).Value.ToString
                HPLib.DBHandel.ExecuteCmd(stSql)
                ' The log uses the current row's ID, read again before the grid is reloaded.
                UpdateLog("DELETE", "Reminder", CInt(DGV1.CurrentRow.Cells(0).Value.ToString))
                MsgBox("Record Sucessfully Deleted!", MsgBoxStyle.Information, Me.Text)
                If UserType = "ADMIN" Then
                    DGV1.DataSource = HPLib.DBHandel.GridSet("Select * from Reminder Order By ID")
                Else
                    DGV1.DataSource = HPLib.DBHandel.GridSet("Select ID, EntryDate, Description, ReminderDate, ReminderMobile from Reminder where ShortName='" & Replace(LoginUser, "'", "''") & "' Order By ID")
                End If
                ' Resets UPD so that a record loaded with F2 and then deleted is not saved as an
                ' update.
                UPD = False
                TxtID.Text = HPLib.DBHandel.NextNo("Select MAx(ID) from Reminder")
                TxtDesc.Focus()
            End If
        End If

    End Sub

End Class
