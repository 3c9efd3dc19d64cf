' Loads today's purchase and sale totals, the day's debits to account 3 and that account's current
' balance into labels when the form opens. The SMS button then texts those figures to the
' company's mobile number, so it depends on the load having filled the labels first.
Option Explicit On
Imports System.Data
Imports System.Data.OleDb
Imports HPLib

Public Class FrmDayEnd
    Private Sub FrmDayEnd_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub FrmDayEnd_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim SQLStr As String
        ' Both bounds are today's date, so only rows dated today count; Val turns a non-numeric
        ' result into 0, shown as 0.00.
        SQLStr = "Select Sum(GrossAmount) from TransactionMast where Tr_Type in ('Credit Purchase', 'Cash Purchase') and TrDate>=#" & Format(Now, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(Now, "dd-MMM-yyyy") & "#"
        LblPurc.Text = Format(Val(DBHandel.ViewSingleRecord(SQLStr)), "0.00")
        SQLStr = "Select Sum(GrossAmount) from TransactionMast where Tr_Type in ('Credit Sale', 'Cash Sale') and TrDate>=#" & Format(Now, "dd-MMM-yyyy") & "# and TrDate<=#" & Format(Now, "dd-MMM-yyyy") & "#"
        LblSale.Text = Format(Val(DBHandel.ViewSingleRecord(SQLStr)), "0.00")
        SQLStr = "Select Sum(DR) from Ledger where AC_ID=3 and EntryDate>=#" & Format(Now, "dd-MMM-yyyy") & "# and EntryDate<=#" & Format(Now, "dd-MMM-yyyy") & "#"
        LblCash.Text = Format(Val(DBHandel.ViewSingleRecord(SQLStr)), "0.00")
        ' This reads the balance of the same account 3 whose debits fill LblCash.
        LblCashInHand.Text = Format(Val(DBHandel.ViewSingleRecord("Select Balance from AcClBalQuery where Ac_ID=3")), "0.00")
    End Sub

    Private Sub BtnSendSMS_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnSendSMS.Click
        Dim MobNo As String = "", Msg As String
        ' Doubling single quotes keeps the SQL literal intact.
        Dim dtrCompInfo As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select MobileNo from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        If Not IsNothing(dtrCompInfo) Then MobNo = dtrCompInfo.Item(0).ToString
        dtrCompInfo = Nothing
        ' No message is sent if the number is blank or the day-end SMS setting is off.
        If Trim(MobNo) <> "" Then
            If SMSForDayEnding = True Then
                Msg = "Day End Posting- Total Sale:" & LblSale.Text & ", Total Purchase:" & LblPurc.Text & ", Cash Received:" & LblCash.Text & ", Cash In Hand:" & LblCashInHand.Text
                SendSMSOnMob(MobNo, Msg, Now, False)
            End If
        End If
    End Sub
End Class
