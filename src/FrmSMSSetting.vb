' Edits the SMS gateway settings stored in SMSApiSetting. On load, the row from ViewRecord fills
' the credential boxes and five notification check boxes, and a flag counts as on only when its
' text is exactly "YES". Saving checks the sender ID, passes the form to SaveRecord, logs the
' update and calls GetSMSInfo. SaveTable1 writes the same columns back, with each flag as "YES" or
' "NO".
Imports System.Data
Imports HPLib.DBHandel

Public Class FrmSMSSetting
    Dim UPD As Boolean = False

    Private Sub FrmSMSSetting_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmSMSSetting_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        SetFocusColor(Me)
        Dim RW As DataRow = HPLib.DBHandel.ViewRecord("Select * from SMSApiSetting")
        ' With no row, the controls keep their designer defaults.
        If Not IsNothing(RW) Then
            TxtAPI.Text = RW.Item("SMSApi").ToString
            TxtSenderID.Text = RW.Item("Sender_ID").ToString
            TxtUserID.Text = RW.Item("User_ID").ToString
            TxtPWD.Text = RW.Item("User_Pwd").ToString
            TxtSecurityKey.Text = RW.Item("SecurityKey").ToString

            If RW.Item("SMSAfterInvoice").ToString = "YES" Then ChkInvoiceSMs.Checked = True Else ChkInvoiceSMs.Checked = False
            If RW.Item("SMSAfterReceipt").ToString = "YES" Then ChkReceiptEntry.Checked = True Else ChkReceiptEntry.Checked = False
            If RW.Item("SMSForEWM").ToString = "YES" Then ChkEWMSms.Checked = True Else ChkEWMSms.Checked = False
            If RW.Item("SMSForReminder").ToString = "YES" Then ChkReminderSMS.Checked = True Else ChkReminderSMS.Checked = False
            If RW.Item("SMSForDayEnding").ToString = "YES" Then ChkDayEndPosting.Checked = True Else ChkDayEndPosting.Checked = False
        End If

        For Each ctlr As Control In Me.Controls
            ' The statements joined by a colon all belong to the single-line If, so only text,
            ' combo and masked boxes get the font. Controls nested inside containers are not
            ' visited.
            If TypeOf ctlr Is TextBox Or TypeOf ctlr Is ComboBox Or TypeOf ctlr Is MaskedTextBox Then AddHandler ctlr.KeyDown, AddressOf SetLeaveOnEnter_KeyDown : ctlr.Font = SysFnt
            ' Labels with a non-empty Tag keep their own font.
            If TypeOf ctlr Is Label Then If ctlr.Tag = "" Then ctlr.Font = SysFnt
        Next

    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Only a minimum length is enforced. "ABC12" (5 characters) is rejected and focus returns
        ' to the box, while 6 or more characters pass.
        If Len(TxtSenderID.Text) < 6 Then MsgBox("Enter 6 Charecter Sender ID", MsgBoxStyle.Critical, Me.Text) : TxtSenderID.Focus() : Exit Sub

        HPLib.DBHandel.SaveRecord("Select * from SMSApiSetting", True, 1, Me)
        UpdateLog("UPDATE", "SMS Setting", 0)
        MsgBox("Record Sucessfully Updated", MsgBoxStyle.Information, Me.Text)
        GetSMSInfo()

    End Sub


    Public Sub SaveTable1(ByVal RW As DataRow)
        RW.Item("SMSApi") = TxtAPI.Text
        RW.Item("Sender_ID") = TxtSenderID.Text
        RW.Item("User_ID") = TxtUserID.Text
        RW.Item("User_Pwd") = TxtPWD.Text
        RW.Item("SecurityKey") = TxtSecurityKey.Text

        ' An unchecked box stores "NO", and Load reads any value other than "YES" as unchecked.
        If ChkInvoiceSMs.Checked = True Then RW.Item("SMSAfterInvoice") = "YES" Else RW.Item("SMSAfterInvoice") = "NO"
        If ChkReceiptEntry.Checked = True Then RW.Item("SMSAfterReceipt") = "YES" Else RW.Item("SMSAfterReceipt") = "NO"
        If ChkEWMSms.Checked = True Then RW.Item("SMSForEWM") = "YES" Else RW.Item("SMSForEWM") = "NO"
        If ChkReminderSMS.Checked = True Then RW.Item("SMSForReminder") = "YES" Else RW.Item("SMSForReminder") = "NO"
        If ChkDayEndPosting.Checked = True Then RW.Item("SMSForDayEnding") = "YES" Else RW.Item("SMSForDayEnding") = "NO"
    End Sub


End Class
