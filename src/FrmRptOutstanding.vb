' Shows a grid of outstanding balances, either customer debtors with computed interest or supplier
' creditors. From that grid the user can open a ledger, print it, export it, post an interest
' journal, or send SMS and WhatsApp reminders. Load fills the company and WhatsApp settings fields
' and sets the report type, and changing the report type reloads the grid. The interest, posting
' and messaging handlers read grid cells by position, so they depend on the column order of the
' customer query.
Imports HPLib.DBHandel
Imports System.Threading
Public Class FrmRptOutstanding
    ''' <summary>
    ''' Company details that fill the [CompanyName], [Mobile] and [Address1..3] placeholders in
    ''' WhatsApp messages; they stay empty if no CompanyInfo row matches.
    ''' </summary>
    Dim ValidCompName As String = ""
    Dim ValidMobNo As String = ""
    Dim ValidAdd1 As String = ""
    Dim ValidAdd2 As String = ""
    Dim ValidAdd3 As String = ""
    ''' <summary>
    ''' Loaded from SMS_WH_SETTING, and left Nothing when no row is found, in which case WhatsApp
    ''' sending does nothing.
    ''' </summary>
    Dim WHType As String
    Dim WHMessage As String
    Dim WHReq As String
    Private Sub FrmRptOutstanding_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Escape first closes the interest panel if it is open, so a second Escape is needed to
        ' close the form.
        If e.KeyCode = Keys.Escape Then
            If PanelAddIntrest.Visible = True Then
                PanelAddIntrest.Visible = False
            Else
                Me.Close()
            End If
        End If
        If e.Control And e.KeyCode = Keys.X Then DGVToExcel(DGV1, "Outstanding Report of " & CmbRptBy.Text, 1)
        If e.Control And e.KeyCode = Keys.P Then PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Outstanding Report", "For : " & CmbRptBy.Text)
      
    End Sub
    Private Sub GetMessageSetting()
        Dim Str As String = "Select * from SMS_WH_SETTING where ObjName = 'OutStandingReport' and MsgType = 'WH'"
        Dim dr As DataRow = ViewRecord(Str)
        If Not IsNothing(dr) Then
            WHType = dr("MsgType")
            WHMessage = dr("Message")
            WHReq = dr("IsReq")
        End If
        ' CmpName has its quotes doubled so a name containing an apostrophe still forms valid SQL
        ' against the main database.
        dr = ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
        If Not IsNothing(dr) Then
            ValidCompName = dr("CmpName")
            ValidMobNo = dr("MobileNo")
            ValidAdd1 = dr("Address1")
            ValidAdd2 = dr("Address2")
            ValidAdd3 = dr("Address3")
        End If
        dr = Nothing
    End Sub
    Private Sub FrmRptOutstanding_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        ' Selecting index 0 raises SelectedIndexChanged, which loads the grid for the first time.
        CmbRptBy.SelectedIndex = 0

        ' For Focus On Enter 
        For Each C As Control In Me.Controls
            If TypeOf C Is TextBox Or TypeOf C Is ComboBox Or TypeOf C Is MaskedTextBox Then
                AddHandler C.KeyDown, AddressOf SetLeaveOnEnter_KeyDown
                C.Font = SysFnt
            End If

            If TypeOf C Is Label Then
                ' Only labels with an empty Tag get the system font, so tagged labels keep their
                ' designed font.
                If C.Tag = "" Then
                    C.Font = SysFnt
                End If
            End If
        Next
        GetMessageSetting()
    End Sub

    Private Sub CmbRptBy_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmbRptBy.SelectedIndexChanged
        Dim Str As String
        If CmbRptBy.Text = "Customer" Then
            ' Interest is charged only for days past the credit limit, as Balance times rate over
            ' 100 times the overdue days. For example, Balance 10000, rate 2, Days 45 and limit 30
            ' gives 200 times 15, which is 3000.
            Str = "Select Ac_ID,Account_Name,Mobile,Balance,LastDate,Days,Credit_Limit_Days,IIF(Days>Credit_Limit_Days,((Balance*" & Val(TxtRate.Text) & ")/100)*(Days-Credit_Limit_Days),0)as Intrest from OutStandingQuery where Under='Sundry Debtors'"
            GBIntrest.Visible = True
            LnkSendSMS.Visible = True
            LblInterestTip.Visible = True
        Else
            ' Creditor balances are negated for display, and this query has no Mobile or Intrest
            ' column, so the interest and messaging controls are hidden.
            Str = "Select Ac_ID,Account_Name,(balance*-1)As Balance,LastDate,Days from OutStandingQuery where Under='Sundry Creditors'"
            GBIntrest.Visible = False
            LnkSendSMS.Visible = False
            LblInterestTip.Visible = False
        End If
        ' The DataSource is cleared first so the grid rebuilds its columns when switching between
        ' the two different column sets.
        DGV1.DataSource = Nothing
        DGV1.DataSource = GridSet(Str)
    End Sub

    Private Sub DGV1_KeyDown(sender As Object, e As KeyEventArgs) Handles DGV1.KeyDown
        If DGV1.RowCount > 0 Then
            If e.KeyCode = Keys.Enter Then
                ' Marking the key handled stops the grid moving to the next row before the ledger
                ' opens for the selected Ac_ID.
                e.Handled = True
                ReturnValue = DGV1.CurrentRow.Cells(0).Value
                FrmRptLedger.ShowDialog()
            End If
            If CmbRptBy.Text = "Customer" Then
                If e.Control And e.KeyCode = Keys.I Then
                    PanelAddIntrest.Visible = True
                    TxtAcID.Text = DGV1.CurrentRow.Cells(0).Value.ToString
                    TxtAcName.Text = DGV1.CurrentRow.Cells(1).Value.ToString
                    ' Column 7 is Intrest in the customer query, which is the only case in which
                    ' this panel can be opened.
                    TxtInterestAmount.Text = DGV1.CurrentRow.Cells(7).Value.ToString
                    PanelAddIntrest.Visible = True
                End If
                If e.KeyCode = Keys.Delete Then
                    ' This removes the row only from the grid and nothing writes the deletion
                    ' back, so its effect is to leave that customer out of printing, export and
                    ' the message loops.
                    DGV1.Rows.RemoveAt(DGV1.CurrentRow.Index)
                End If
            End If
        End If
    End Sub

    Private Sub BtnPrint_Click(sender As System.Object, e As System.EventArgs) Handles BtnPrint.Click
        PrintDGV.Print_DataGridView(DGV1, CmpFullName, "Outstanding Report", "For : " & CmbRptBy.Text)
    End Sub

    Private Sub LnkCalculate_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkCalculate.LinkClicked
        ' This recomputes the interest column with the current rate. The column set is unchanged,
        ' so the DataSource is not cleared first.
        Dim Str As String = "Select Ac_ID,Account_Name,Mobile,Balance,LastDate,Days,Credit_Limit_Days,IIF(Days>Credit_Limit_Days,((Balance*" & Val(TxtRate.Text) & ")/100)*(Days-Credit_Limit_Days),0)as Intrest from OutStandingQuery where Under='Sundry Debtors'"
        DGV1.DataSource = GridSet(Str)
    End Sub

    Private Sub BtnAdd_Click(sender As System.Object, e As System.EventArgs) Handles BtnAdd.Click
        ' Amounts below one, such as 0.5 or blank text (Val gives 0), are rejected before anything
        ' is written.
        If Val(TxtInterestAmount.Text) < 1 Then
            MsgBox("Intrest Amount is Less than One", MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If
        Dim Str As String
   
        ' Both journal rows share this EntryNo and RefNo, and SrNo tells them apart.
        Dim EntryNo As Integer = NextNo("Select Max(EntryNo) from Ledger")
        Str = "Select * from Ledger"
        Dim da As OleDb.OleDbDataAdapter
        Dim cb As OleDb.OleDbCommandBuilder
        Dim ds As DataSet
        Dim dr As DataRow
        da = New OleDb.OleDbDataAdapter(Str, Cnstr)
        ' The command builder derives the INSERT command from the Select, which lets da.Update
        ' write the added rows.
        cb = New OleDb.OleDbCommandBuilder(da)
        ds = New DataSet
        da.Fill(ds, "Tbl1")
        '---------------------------------
        dr = ds.Tables("Tbl1").NewRow

        dr("EntryNo") = EntryNo
        dr("SrNo") = 1
        dr("EntryType") = "JOURNAL"
        dr("EntryDate") = Now.Date
        dr("RefNo") = EntryNo
        dr("Ac_ID") = TxtAcID.Text
        ' The customer is debited and InterestAc is credited with the same amount, so the two-line
        ' journal balances.
        dr("DR") = Val(TxtInterestAmount.Text)
        dr("CR") = 0
        dr("Narration") = "Interest Added"
        dr("IsClere") = "YES"
        ds.Tables("Tbl1").Rows.Add(dr)
        '---------------------------------
        dr = ds.Tables("Tbl1").NewRow
        dr("EntryNo") = EntryNo
        dr("SrNo") = 2
        dr("EntryType") = "JOURNAL"
        dr("EntryDate") = Now.Date
        dr("RefNo") = EntryNo
        dr("Ac_ID") = InterestAc
        dr("DR") = 0
        dr("CR") = Val(TxtInterestAmount.Text)
        dr("Narration") = "Interest Added"
        dr("IsClere") = "YES"
        ds.Tables("Tbl1").Rows.Add(dr)
        '---------------------------------
        da.Update(ds, "Tbl1")
       
        UpdateLog("UPDATE", "Ledger", EntryNo)
        MsgBox("Record Sucessfully Submited!", MsgBoxStyle.Information, Me.Text)
        PanelAddIntrest.Visible = False
    End Sub

    Private Sub LnkSendSMS_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LnkSendSMS.LinkClicked
        If CmbRptBy.Text = "Customer" Then
            Dim Ans As Integer = MsgBox("Are you sure to Send SMS", MsgBoxStyle.YesNo, Me.Text)
            If Ans = vbYes Then
                PB1.Minimum = 0
                ' The bar counts every row, including skipped ones, because the value is
                ' incremented outside the mobile-number check.
                PB1.Maximum = DGV1.Rows.Count
                PB1.Value = 0
                PB1.Visible = True
                Dim MobNo As String
                For i As Integer = 0 To DGV1.RowCount - 1
                    MobNo = DGV1.Rows(i).Cells(2).Value.ToString
                    ' Numbers shorter than 10 characters are skipped. Cell 2 is Mobile and cell 3
                    ' is Balance in the customer column order.
                    If Len(MobNo) > 9 Then
                        Dim Amount As Double = Val(DGV1.Rows(i).Cells(3).Value.ToString)
                        Dim strMessage As String = ""
                        strMessage = CmpFullName & " - Dear Sir, Your Outstanding Amount is:" & Amount & " So, Paid it as early as Possible."
                        SendSMSOnMob(MobNo, strMessage, Now, False)
                        ' DoEvents keeps the form and progress bar repainting during the loop, and
                        ' the one-second sleep spaces out the sends.
                        Application.DoEvents()
                        Application.DoEvents()
                        Application.DoEvents()
                        Thread.Sleep(1000)
                    End If
                    PB1.Value += 1
                Next
                PB1.Visible = False
            End If
        End If
    End Sub

    Private Sub lblWhSend_LinkClicked(sender As System.Object, e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblWhSend.LinkClicked
        ' WHReq comes from the settings row; any value other than "1", including Nothing when no
        ' row exists, disables sending.
        If WHReq = "1" Then
            If CmbRptBy.Text = "Customer" Then
                Dim Ans As Integer = MsgBox("Are you sure to Send Whatsapp Message", MsgBoxStyle.YesNo, Me.Text)
                If Ans = vbYes Then
                    PB1.Minimum = 0
                    PB1.Maximum = DGV1.Rows.Count
                    PB1.Value = 0
                    PB1.Visible = True
                    Dim MobNo As String, strCustName As String
                    Dim Str As String = ""
                    For i As Integer = 0 To DGV1.RowCount - 1
                        MobNo = ""
                        strCustName = ""
                        MobNo = DGV1.Rows(i).Cells(2).Value.ToString
                        ' The customer name is read by column name while the mobile number and
                        ' balance are read by position.
                        strCustName = DGV1.Rows(i).Cells("Account_Name").Value.ToString
                        If Len(MobNo) > 9 Then
                            Dim Tm As Double = Val(DGV1.Rows(i).Cells(3).Value.ToString)
                            Str = ""
                            ' Each placeholder is replaced in turn. The balance is converted to
                            ' text for [TM], so 1500.5 appears as "1500.5".
                            Str = WHMessage.Replace("[CompanyName]", ValidCompName).Replace("[Address1]", ValidAdd1).Replace("[Address2]", ValidAdd2).Replace("[Address3]", ValidAdd3).Replace("[customer]", strCustName).Replace("[TM]", Tm).Replace("[Mobile]", ValidMobNo)
                            SendWhatsappMob(MobNo, Str)
                            Application.DoEvents()
                            Application.DoEvents()
                            Application.DoEvents()
                            Thread.Sleep(1000)
                        End If
                        PB1.Value += 1
                    Next
                    PB1.Visible = False
                End If
            End If
        End If
    End Sub
End Class
