Imports HPLib

Public Class FrmSMS_WH
    ' True when the chosen ObjName and MsgType already have their row.
    Dim UPD As Boolean = False

    Private Sub FrmTermsMast_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then Me.Close()
    End Sub

    Private Sub FrmTermsMast_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call SetFocusColor(Me)


        ' Only top-level controls get SysFnt; labels with a non-empty Tag keep their designer
        ' font.
        For Each c As Control In Me.Controls
            With c
                If TypeOf c Is TextBox Or TypeOf c Is ComboBox Or TypeOf c Is MaskedTextBox Then
                    .Font = SysFnt
                End If
                If TypeOf c Is Label Then
                    If .Tag = "" Then .Font = SysFnt
                End If
            End With
        Next

        Dim RW As DataRow = DBHandel.ViewRecord("Select * from GenralSetting")

        If Not IsNothing(RW) Then
        End If
        CmbMsgType.SelectedIndex = 0
        CmbObjName.SelectedIndex = 0
    End Sub

    ''' <summary>
    ''' Shows the stored message of the chosen document or voucher type and message type (blank
    ''' when there is none), and the placeholders that its reader fills.
    ''' </summary>
    Private Sub CmbObjName_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbObjName.SelectedIndexChanged, CmbMsgType.SelectedIndexChanged
        Dim Tbl As DataTable = GridSetParam("Select * from SMS_WH_SETTING where ObjName=? and MsgType=?", CmbObjName.Text, CmbMsgType.Text)
        UPD = Tbl.Rows.Count > 0
        TxtMessage.Text = If(UPD, Tbl.Rows(0)("Message").ToString, "")
        ChkIsReq.Checked = UPD AndAlso Val(Tbl.Rows(0)("IsReq").ToString) = 1
        Select Case CmbObjName.Text
            Case "PAYMENT", "RECEIPT" : LblFields.Text = "Fills: [CompanyName] [customer] [ReceiptNo] [Date] [Narratation] [amount] [TM1] [TB] [Mobile]"
            Case "OutStandingReport" : LblFields.Text = "Fills: [CompanyName] [Address1] [Address2] [Address3] [customer] [TM] [Mobile]"
            Case Else : LblFields.Text = "Fills: [CompanyName] [customer] [TB] (bill no.) [TM] (bill amount)"
        End Select
    End Sub

    Private Sub BtnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSave.Click
        ' Saves the one row of the chosen ObjName and MsgType: over the stored one, else a new one.
        Call SaveRecordParam("Select * from SMS_WH_SETTING where ObjName=? and MsgType=?", UPD, 1, Me, CmbObjName.Text, CmbMsgType.Text)
        UPD = True

        Call UpdateLog("UPDATE", "Terms and Condition", 0)

        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
    End Sub
    Sub SaveTable1(ByVal RW As DataRow)
        RW("ObjName") = CmbObjName.Text
        RW("MsgType") = CmbMsgType.Text
        RW("Message") = TxtMessage.Text
        RW("IsReq") = IIf(ChkIsReq.Checked, 1, 0)

    End Sub

End Class
