Imports HPLib.DBHandel
Public Class FrmEWM
    ''' <summary>
    ''' Set True only when Load finds an existing record to edit. SaveRecord receives it to choose
    ''' between updating and adding, and it is reset to False after each save.
    ''' </summary>
    Dim UPD As Boolean = False
    Private Sub FrmEWM_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Me.Dispose()
    End Sub

    Private Sub FrmEWM_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    'For Screen Color,Font And Tag Setting
    Private Sub FrmEWM_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        ' Input controls get the system font and the Enter-key handler. Labels get the font only
        ' when their Tag is empty, so a tagged label keeps its designer font.
        Call SetFocusColor(Me)
        For Each ctl As Control In Me.Controls
            If TypeOf ctl Is TextBox Or TypeOf ctl Is ComboBox Or TypeOf ctl Is MaskedTextBox Or TypeOf ctl Is DateTimePicker Then
                AddHandler ctl.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                ctl.Font = SysFnt
            End If
            If TypeOf ctl Is Label Then
                If ctl.Tag = "" Then
                    ctl.Font = SysFnt
                End If
            End If
        Next ctl

        ' Pre-fills the ID for a new entry. If Load then finds a record to edit, this ID is
        ' replaced.
        TxtID.Text = NextNo("Select MAx(ID) from EWM")
        DTPDate.Value = Now.Date
        DTPAppointmentDate.Value = Now
        DTPReminderSMS.Value = Now
        ' A non-empty shared ReturnValue is taken as the ID of the EWM record to open. That puts
        ' the form in edit mode.
        If ReturnValue <> "" Then
            Dim sql As String = "Select * from EWM where ID=" & ReturnValue & ""
            Dim RW As DataRow = ViewRecord(sql)
            If Not IsNothing(RW) Then
                UPD = True
                TxtID.Text = RW.Item("ID").ToString
                DTPDate.Value = RW.Item("EntryDate")
                TxtAcCode2.Text = RW.Item("Ac_Id")
                TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode2.Text)
                ' The account's mobile number is read here but replaced on the next line by the
                ' MobileNo stored with the record, so the stored number is what shows.
                TxtMobileNo.Text = ViewSingleRecord("Select Mobile from AcMaster where Ac_ID=" & TxtAcCode2.Text)
                TxtMobileNo.Text = RW.Item("MobileNo").ToString
                TxtCustName.Text = RW.Item("CustomerName").ToString
                TxtCustMobNo.Text = RW.Item("CustMobileNo").ToString
                TxtAddress.Text = RW.Item("CustAddress").ToString
                TxtWorkDesc.Text = RW.Item("WorkDescription").ToString
                DTPAppointmentDate.Value = RW.Item("AppointmentDate")
                CmbStatus.Text = RW.Item("Status").ToString
                DTPReminderSMS.Value = RW.Item("SMSDate")
            End If

        End If
    End Sub

    Private Sub BtnSave_Click(sender As System.Object, e As System.EventArgs) Handles BtnSave.Click
        Dim Msg As String
        If TxtAcCode2.Text = "" Then
            MsgBox("Select Employee", MsgBoxStyle.Critical, Me.Text)
            BtnAcCode2.Focus()
            Exit Sub
        ElseIf CmbStatus.Text = "" Then
            MsgBox("Select Status", MsgBoxStyle.Critical, Me.Text)
            CmbStatus.Focus()
            Exit Sub
        ElseIf TxtWorkDesc.Text = "" Then
            MsgBox("Enter Work Description", MsgBoxStyle.Critical, Me.Text)
            TxtWorkDesc.Focus()
            Exit Sub
        End If
        ' For a new entry the ID is fetched again at save time, so an ID taken by another save
        ' since Load is not reused.
        If UPD = False Then
            TxtID.Text = NextNo("Select MAx(ID) from EWM")
        End If
        SaveRecord("Select * from EWM where ID=" & TxtID.Text & "", UPD, 1, Me)
        UPD = False
        UpdateLog("UPDATE", "Employee Work Management", TxtID.Text)
        MsgBox("Record Sucessfully Updated", MsgBoxStyle.Information, Me.Text)
        ' The SMS goes out only when SMSForEWM is on and a mobile number is present. It is
        ' scheduled for the reminder date and time rather than the appointment.
        If SMSForEWM = True Then
            If Trim(TxtMobileNo.Text) <> "" Then
                Msg = "Appoinment With " & TxtCustName.Text & " on Dated " & DTPAppointmentDate.Text & ""
                Call FunModule.SendSMSOnMob(TxtMobileNo.Text, Msg, DTPReminderSMS.Value, True)
            End If
        End If
        ' After clearing, a fresh ID is loaded so the form is ready for the next new entry.
        ClearForm(Me)
        TxtID.Text = NextNo("Select MAx(ID) from EWM")
        DTPDate.Focus()
    End Sub
    ''' <summary>
    ''' Copies each EWM column from its control into the given row. These are the same columns Load
    ''' reads back when editing.
    ''' </summary>
    Public Sub SaveTable1(ByVal RW As DataRow)
        RW.Item("ID") = TxtID.Text
        RW("EntryDate") = DTPDate.Value
        RW.Item("Ac_Id") = TxtAcCode2.Text
        RW.Item("MobileNo") = TxtMobileNo.Text
        RW.Item("CustomerName") = TxtCustName.Text
        RW.Item("CustMobileNo") = TxtCustMobNo.Text
        RW.Item("CustAddress") = TxtAddress.Text
        RW.Item("WorkDescription") = TxtWorkDesc.Text
        RW.Item("AppointmentDate") = DTPAppointmentDate.Value
        RW.Item("SMSDate") = DTPReminderSMS.Value
        RW("Status") = CmbStatus.Text
    End Sub

    Private Sub BtnAcCode2_Click(sender As System.Object, e As System.EventArgs) Handles BtnAcCode2.Click
        ' The search dialog reports the chosen account through the shared ReturnValue. An empty
        ' value means nothing was picked and the fields stay unchanged.
        FrmAcSearch.ShowDialog()
        If ReturnValue <> "" Then
            TxtAcCode2.Text = ReturnValue
            TxtAcName2.Text = ViewSingleRecord("Select Account_Name from AcMaster where Ac_ID=" & TxtAcCode2.Text)
            TxtMobileNo.Text = ViewSingleRecord("Select Mobile from AcMaster where Ac_ID=" & TxtAcCode2.Text)
        End If
        ' Clearing ReturnValue stops a later Load from reading this account code as a record ID to
        ' edit.
        ReturnValue = ""
    End Sub
End Class
