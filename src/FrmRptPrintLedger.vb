' Prints one ledger voucher in a Crystal Reports viewer. On load, the form picks a report file by
' GlobalData.LedgerType and reads the Ledger rows for the entry number in GlobalData.ReturnValue.
' It copies those rows into an in-memory table with the account name, company logo and a To/By
' label, and totals the amount. It then sets company parameters and hides or moves the amount
' columns for the voucher type. The loaded document lives in crdoc until the form closes.
' exitingformat follows a similar path against the report instance ob, using
' ConvertCrystalTextObject for its text objects.
Imports CrystalDecisions.CrystalReports.Engine
Imports HPLib

Public Class FrmRptPrintLedger

    ''' <summary>
    ''' Report instance created with the form; only exitingformat and ConvertCrystalTextObject use
    ''' it, while the load path uses crdoc.
    ''' </summary>
    Dim ob As RptLedger = New RptLedger()
    ''' <summary>
    ''' Holds the document loaded by fnCustomPrint so FormClosed can detach and dispose it.
    ''' </summary>
    Private crdoc As CrystalDecisions.CrystalReports.Engine.ReportDocument

    Private Sub FrmRptPrintLedger_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmRptPrintLedger_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The report is built during Load, so GlobalData.LedgerType and GlobalData.ReturnValue
        ' must be set before the form is shown.
        fnCustomPrint()
    End Sub

    Private Sub FrmRptPrintLedger_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' crdoc is Nothing if fnCustomPrint failed before creating it. The viewer is detached
        ' first so it no longer points at a closed document.
        If crdoc IsNot Nothing Then
            CRV1.ReportSource = Nothing
            crdoc.Close()
            crdoc.Dispose()
            crdoc = Nothing
        End If
    End Sub
    Private Sub fnCustomPrint()
        Try
            ' Stays unassigned when LedgerType is none of the six exact strings below, and
            ' crdoc.Load then receives no file name.
            Dim RptFileName As String
            If GlobalData.LedgerType = "PAYMENT" Then
                ' Application.StartupPath is the program folder, so the Reports folder is looked
                ' up beside the executable whatever the working directory is at the time of the
                ' call.
                RptFileName = Application.StartupPath + "\Reports\Voucher\PaymentVoucher.rpt"
            ElseIf GlobalData.LedgerType = "RECEIPT" Then
                RptFileName = Application.StartupPath + "\Reports\Voucher\ReceiptVoucher.rpt"
            ElseIf GlobalData.LedgerType = "DebitNote" Then
                RptFileName = Application.StartupPath + "\Reports\Voucher\DebitNote.rpt"
            ElseIf GlobalData.LedgerType = "CreditNote" Then
                RptFileName = Application.StartupPath + "\Reports\Voucher\CreditNote.rpt"
            ElseIf GlobalData.LedgerType = "BankEntry" Then
                RptFileName = Application.StartupPath + "\Reports\Voucher\BankEntry.rpt"
            ElseIf GlobalData.LedgerType = "JOURNAL" Then
                RptFileName = Application.StartupPath + "\Reports\Voucher\JournalEntry.rpt"
            End If
            ' Created before Load, so even if loading throws, FormClosed still finds and disposes
            ' it.
            crdoc = New CrystalDecisions.CrystalReports.Engine.ReportDocument
            ' The table handed to SetDataSource, so these column names and types are what the
            ' report fields bind to.
            Dim dtbl1 As DataTable = New DataTable
            With dtbl1
                .Columns.Add("EntryNo", GetType(Integer))
                .Columns.Add("ManualNo")
                .Columns.Add("SrNo", GetType(Integer))
                .Columns.Add("EntryType")
                .Columns.Add("EntryDate", GetType(Date))
                .Columns.Add("AC_ID", GetType(Integer))
                .Columns.Add("Account_Name")
                .Columns.Add("DR", GetType(Double))
                .Columns.Add("CR", GetType(Double))
                .Columns.Add("Narration")
                ' Typed as a byte array so the company logo bytes can be copied into every row
                ' unchanged.
                .Columns.Add("Logo", GetType(Byte()))
                .Columns.Add("ToBy")
            End With


            ' Company details come from the main database by CmpCode; doubling single quotes keeps
            ' the literal intact, so A'B becomes 'A''B'.
            Dim drCompInfo As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)

            Dim sql As String
            If GlobalData.LedgerType = "PAYMENT" Then
                ' Payment vouchers keep only debit lines. Val reads the leading number of
                ' ReturnValue, so "12" and "12x" give 12 and "x" gives 0.
                sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and EntryType = '" & GlobalData.LedgerType & "' and DR>0  Order by DR"
            ElseIf GlobalData.LedgerType = "RECEIPT" Then
                ' Receipt vouchers keep only credit lines.
                sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and EntryType = '" & GlobalData.LedgerType & "' and CR>0  Order by CR"
            ElseIf GlobalData.LedgerType = "DebitNote" Or GlobalData.LedgerType = "CreditNote" Or GlobalData.LedgerType = "BankEntry" Then
                ' Notes and bank entries, numbered per type, keep only the rows whose EntryType
                ' equals the ledger type string itself.
                sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and EntryType = '" & GlobalData.LedgerType & "' Order by DR"
            Else
                ' JOURNAL and any other type keep both sides of the entry.
                sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and EntryType = '" & GlobalData.LedgerType & "' Order by DR"
            End If

            crdoc.Load(RptFileName)
            Dim dtbl As DataTable
            ' GridSet takes no connection string here, unlike the company lookup above.
            dtbl = HPLib.DBHandel.GridSet(sql)
            Dim Amount As Double = 0
            ' An empty result leaves dtbl1 empty and Amount at 0, so the voucher prints with no
            ' lines and a zero total.
            For cnt As Integer = 0 To dtbl.Rows.Count - 1
                Dim dtr As DataRow = dtbl1.NewRow
                dtr.Item("EntryNo") = dtbl.Rows(cnt).Item("EntryNo")
                dtr.Item("ManualNo") = dtbl.Rows(cnt).Item("ManualNo")
                dtr.Item("SrNo") = dtbl.Rows(cnt).Item("SrNo")
                dtr.Item("EntryType") = dtbl.Rows(cnt).Item("EntryType")
                dtr.Item("EntryDate") = dtbl.Rows(cnt).Item("EntryDate")
                dtr.Item("AC_ID") = dtbl.Rows(cnt).Item("AC_ID")
                ' One extra query per line to fetch the account name by AC_ID.
                Dim AccountName As String = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where AC_ID=" & dtbl.Rows(cnt).Item("AC_ID"))
                dtr.Item("Account_Name") = AccountName
                dtr.Item("DR") = dtbl.Rows(cnt).Item("DR")
                dtr.Item("CR") = dtbl.Rows(cnt).Item("CR")
                dtr.Item("Narration") = dtbl.Rows(cnt).Item("Narration")
                dtr.Item("Logo") = drCompInfo.Item("Logo")
                ' Val of the text form turns a null or empty DR into 0. A line with DR 500 prints
                ' "To", and one with DR 0 and CR 500 prints "By".
                If Val(dtbl.Rows(cnt).Item("DR").ToString) > 0 Then
                    dtr.Item("ToBy") = "To"
                Else
                    dtr.Item("ToBy") = "By"
                End If
                dtbl1.Rows.Add(dtr)
                ' PAYMENT totals debits and every other type totals credits. Payment lines with DR
                ' 300 and DR 200 give Amount 500.
                If GlobalData.LedgerType = "PAYMENT" Then
                    Amount = Amount + Val(dtbl.Rows(cnt).Item("DR").ToString)
                Else
                    Amount = Amount + Val(dtbl.Rows(cnt).Item("CR").ToString)
                End If

            Next

            ' Data is bound before the parameters and layout changes are applied to the same
            ' document.
            crdoc.SetDataSource(dtbl1)
            crdoc.SetParameterValue("TxtFirmName", drCompInfo.Item("CmpName").ToString)
            crdoc.SetParameterValue("TxtAdd1", drCompInfo.Item("Address1").ToString)
            crdoc.SetParameterValue("TxtAdd2", drCompInfo.Item("Address2").ToString)
            crdoc.SetParameterValue("TxtAdd3", drCompInfo.Item("Address3").ToString)
            crdoc.SetParameterValue("TxtForSign", drCompInfo.Item("ForSign").ToString)
            ' The total is also passed as words, using the library's India number format.
            crdoc.SetParameterValue("TxtAmtInText", HPLib.DBHandel.AmountInWords(Amount, HPLib.DBHandel.Country.India, True, True))
            crdoc.SetParameterValue("TxtLedgerAmount", Amount)
            If GlobalData.LedgerType = "PAYMENT" Then
                ' A payment shows only the debit column, relabels its header as "Amount", and
                ' moves header and field to Left 9210 (Crystal positions are in twips).
                crdoc.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = True
                crdoc.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = True
                crdoc.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = False
                CType(crdoc.ReportDefinition.ReportObjects("TxtDR"), TextObject).Text = "Amount"
                crdoc.ReportDefinition.ReportObjects("TxtDR").Left = 9210
                crdoc.ReportDefinition.ReportObjects("DR1").Left = 9210
            End If
            If GlobalData.LedgerType = "RECEIPT" Then
                ' A receipt shows only the credit column and relabels it, leaving its position as
                ' designed.
                crdoc.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = True
                crdoc.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = True
                CType(crdoc.ReportDefinition.ReportObjects("TxtCR"), TextObject).Text = "Amount"
            End If
            If GlobalData.LedgerType = "RECEIPT" Or GlobalData.LedgerType = "PAYMENT" Then
                ' The separator line is hidden for the single-column payment and receipt layouts.
                crdoc.ReportDefinition.ReportObjects("LineDR").ObjectFormat.EnableSuppress = True
            End If
            If GlobalData.LedgerType = "JOURNAL" Then
                ' A journal shows both columns and the line, with the debit pair moved to 7650 so
                ' both fit. Debit notes, credit notes and bank entries keep the layout stored in
                ' their report file.
                crdoc.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("LineDR").ObjectFormat.EnableSuppress = False
                crdoc.ReportDefinition.ReportObjects("TxtDR").Left = 7650
                crdoc.ReportDefinition.ReportObjects("DR1").Left = 7650
            End If

            CRV1.ReportSource = crdoc
            ' The viewer's side panel is hidden so the page fills the form.
            CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
            CRV1.Show()

        Catch ex As Exception
            ' Any failure, including a missing report file or report object, is only shown as a
            ' message, and the viewer stays empty.
            MessageBox.Show(ex.Message)
        End Try
    End Sub


    ''' <summary>
    ''' Builds the voucher into ob rather than a loaded file. Its queries differ: PAYMENT and
    ''' RECEIPT don't filter on EntryType, and BankEntry and JOURNAL fall to the last branch with no
    ''' type filter.
    ''' </summary>
    Public Sub exitingformat()
        Dim dtbl1 As DataTable = New DataTable
        With dtbl1
            .Columns.Add("EntryNo", GetType(Integer))
            .Columns.Add("ManualNo")
            .Columns.Add("SrNo", GetType(Integer))
            .Columns.Add("EntryType")
            .Columns.Add("EntryDate", GetType(Date))
            .Columns.Add("AC_ID", GetType(Integer))
            .Columns.Add("Account_Name")
            .Columns.Add("DR", GetType(Double))
            .Columns.Add("CR", GetType(Double))
            .Columns.Add("Narration")
            .Columns.Add("Logo", GetType(Byte()))
            .Columns.Add("ToBy")
        End With


        ' Same company lookup as in fnCustomPrint, with quotes doubled.
        Dim drCompInfo As DataRow = OtherDBModule.ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(GlobalData.CmpName, "'", "''") & "'", GlobalData.MainDBCnStr)

        Dim sql As String
        If GlobalData.LedgerType = "PAYMENT" Then
            sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and DR>0  Order by DR"
        ElseIf GlobalData.LedgerType = "RECEIPT" Then
            sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and CR>0  Order by CR"
        ElseIf GlobalData.LedgerType = "DebitNote" Or GlobalData.LedgerType = "CreditNote" Then
            sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " and EntryType = '" & GlobalData.LedgerType & "' Order by DR"
        Else
            ' Every type not handled above reads all lines of the entry number, whatever their
            ' EntryType.
            sql = "Select * from Ledger where EntryNo=" & Val(GlobalData.ReturnValue) & " Order by DR"
        End If

        Dim dtbl As DataTable
        dtbl = HPLib.DBHandel.GridSet(sql)
        Dim Amount As Double = 0
        For cnt As Integer = 0 To dtbl.Rows.Count - 1
            Dim dtr As DataRow = dtbl1.NewRow
            dtr.Item("EntryNo") = dtbl.Rows(cnt).Item("EntryNo")
            dtr.Item("ManualNo") = dtbl.Rows(cnt).Item("ManualNo")
            dtr.Item("SrNo") = dtbl.Rows(cnt).Item("SrNo")
            dtr.Item("EntryType") = dtbl.Rows(cnt).Item("EntryType")
            dtr.Item("EntryDate") = dtbl.Rows(cnt).Item("EntryDate")
            dtr.Item("AC_ID") = dtbl.Rows(cnt).Item("AC_ID")
            Dim AccountName As String = HPLib.DBHandel.ViewSingleRecord("Select Account_Name from AcMaster where AC_ID=" & dtbl.Rows(cnt).Item("AC_ID"))
            dtr.Item("Account_Name") = AccountName
            dtr.Item("DR") = dtbl.Rows(cnt).Item("DR")
            dtr.Item("CR") = dtbl.Rows(cnt).Item("CR")
            dtr.Item("Narration") = dtbl.Rows(cnt).Item("Narration")
            dtr.Item("Logo") = drCompInfo.Item("Logo")
            If Val(dtbl.Rows(cnt).Item("DR").ToString) > 0 Then
                dtr.Item("ToBy") = "To"
            Else
                dtr.Item("ToBy") = "By"
            End If
            dtbl1.Rows.Add(dtr)
            ' Same rule as above: debits for PAYMENT, credits for the rest.
            If GlobalData.LedgerType = "PAYMENT" Then
                Amount = Amount + Val(dtbl.Rows(cnt).Item("DR").ToString)
            Else
                Amount = Amount + Val(dtbl.Rows(cnt).Item("CR").ToString)
            End If

        Next

        ob.SetDataSource(dtbl1)
        ob.SetParameterValue("TxtFirmName", drCompInfo.Item("CmpName").ToString)
        ob.SetParameterValue("TxtAdd1", drCompInfo.Item("Address1").ToString)
        ob.SetParameterValue("TxtAdd2", drCompInfo.Item("Address2").ToString)
        ob.SetParameterValue("TxtAdd3", drCompInfo.Item("Address3").ToString)
        ob.SetParameterValue("TxtForSign", drCompInfo.Item("ForSign").ToString)

        ob.SetParameterValue("TxtAmtInText", HPLib.DBHandel.AmountInWords(Amount, HPLib.DBHandel.Country.India, True, True))
        ob.SetParameterValue("TxtLedgerAmount", Amount)
        If GlobalData.LedgerType = "PAYMENT" Then
            ob.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = True
            ob.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = True
            ob.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = False
            ' Goes through ConvertCrystalTextObject to reach the header as a text object on ob.
            ConvertCrystalTextObject("TxtDR").Text = "Amount"
            ob.ReportDefinition.ReportObjects("TxtDR").Left = 9210
            ob.ReportDefinition.ReportObjects("DR1").Left = 9210
        End If
        If GlobalData.LedgerType = "RECEIPT" Then
            ob.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = True
            ob.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = True
            ConvertCrystalTextObject("TxtCR").Text = "Amount"
        End If
        If GlobalData.LedgerType = "RECEIPT" Or GlobalData.LedgerType = "PAYMENT" Then
            ob.ReportDefinition.ReportObjects("LineDR").ObjectFormat.EnableSuppress = True
        End If
        If GlobalData.LedgerType = "JOURNAL" Then
            ob.ReportDefinition.ReportObjects("TxtDR").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("DR1").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("TxtCR").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("CR1").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("LineDR").ObjectFormat.EnableSuppress = False
            ob.ReportDefinition.ReportObjects("TxtDR").Left = 7650
            ob.ReportDefinition.ReportObjects("DR1").Left = 7650
        End If


        CRV1.ReportSource = ob
        CRV1.ToolPanelView = CrystalDecisions.Windows.Forms.ToolPanelViewType.None
        CRV1.Show()
        ' Cleared after showing, so a second call reads Val("") = 0 and queries entry number 0.
        GlobalData.ReturnValue = ""
        GlobalData.TransactionType = ""

    End Sub
    ''' <summary>
    ''' Looks up a report object on ob by name and returns it as a TextObject; the conversion throws
    ''' if the named object is another kind.
    ''' </summary>
    Private Function ConvertCrystalTextObject(ByVal sTextObjectName As String) As CrystalDecisions.CrystalReports.Engine.TextObject
        Dim tObj As CrystalDecisions.CrystalReports.Engine.TextObject
        tObj = ob.ReportDefinition.ReportObjects(sTextObjectName)
        Return (tObj)
    End Function
End Class
