' Holds shared helpers for sending SMS and WhatsApp messages, issuing document series numbers,
' computing account and stock balances, and exporting grid or table data to Excel. SMS settings
' are loaded once by GetSMSInfo into module fields that SendSMS and SendSMSOnMob then read. Every
' message is sent by pointing a throwaway WebBrowser at a built URL, and DisposeBrowser frees it
' when loading finishes. Series numbers need GetNextSeriesNo followed by UpdateSeriesNo to advance
' the stored counter.
Imports System.IO
Imports System.Data.OleDb
Imports HPLib.DBHandel


Module FunModule
    ''' <summary>
    ''' Module field initializers run when the module is first used, so this text keeps the value
    ''' CmpFullName had at that moment and ignores later changes.
    ''' </summary>
    Public SaleSMS As String = "Thank You For Purchasing from " & CmpFullName
    Public SMSApi As String = "", SenderID As String = "", SMSUName As String = "", SMSPwd As String = ""
    ''' <summary>
    ''' These stay False until GetSMSInfo finds a settings row.
    ''' </summary>
    Public SMSAfterInvoice, SMSAfterReceipt, SMSForEWM, SMSForReminder, SMSForDayEnding As Boolean
    ''' <summary>
    ''' Loads the first row of SMSApiSetting into the module fields; call it before any SMS send, or
    ''' the URL is built from empty strings. With no row, the earlier values are kept.
    ''' </summary>
    Public Sub GetSMSInfo()
        Dim Dr As DataRow
        Dr = ViewRecord("Select * from SMSApiSetting")
        If Not IsNothing(Dr) Then
            SMSApi = Dr("SMSApi").ToString
            SenderID = Dr("Sender_ID").ToString
            SMSUName = Dr("User_ID").ToString
            SMSPwd = Dr("User_Pwd").ToString

            ' Only the exact text "YES" turns a flag on; "yes", blank or null all give False.
            If Dr("SMSAfterInvoice").ToString = "YES" Then SMSAfterInvoice = True Else SMSAfterInvoice = False
            If Dr("SMSAfterReceipt").ToString = "YES" Then SMSAfterReceipt = True Else SMSAfterReceipt = False
            If Dr("SMSForEWM").ToString = "YES" Then SMSForEWM = True Else SMSForEWM = False
            If Dr("SMSForReminder").ToString = "YES" Then SMSForReminder = True Else SMSForReminder = False
            If Dr("SMSForDayEnding").ToString = "YES" Then SMSForDayEnding = True Else SMSForDayEnding = False

        End If
    End Sub
    ''' <summary>
    ''' Looks up the account's mobile number and sends only when it is non-empty, so accounts
    ''' without a number are skipped silently.
    ''' </summary>
    Public Sub SendSMS(ByVal AcID As Integer, ByVal SMSMSg As String, ByVal SendDate As Date, Optional ByVal IsScheduleSMS As Boolean = False)
        Dim Url As String
        Dim mob As String = ViewSingleRecord("Select Mobile From AcMaster where Ac_ID=" & AcID)
        If mob <> "" Then
            ' SMSApi must already end with a query string, since parameters are appended with "&".
            ' Only the message text is URL-escaped; the mobile and sender go in as stored.
            Url = SMSApi & "&mobiles=" & mob & "&message=" & Uri.EscapeDataString(SMSMSg) & "&sender=" & SenderID & "&route=4"
            ' Scheduled sends add a schtime parameter, for example a SendDate of 5 March 2024,
            ' 2:30 PM gives "2024-03-05 14:30:00".
            If IsScheduleSMS = True Then Url = Url + "&schtime=" + Format(SendDate, "yyyy-MM-dd HH:mm:ss")
            ' The browser is never kept in a variable; the DocumentCompleted handler is what
            ' disposes it once the request page loads.
            With New WebBrowser
                AddHandler .DocumentCompleted, AddressOf DisposeBrowser
                .Navigate(Url)
            End With
        End If
    End Sub

    Public Sub SendWhatsapp(ByVal AcID As String, ByVal SMSMSg As String)
        Dim mob As String : Dim Url As String = "" : Dim TBal As Double = 0 : mob = ""
        mob = ViewSingleRecord("Select Mobile From AcMaster where Ac_ID=" & AcID)
        ' The account's TM value from the closing balance query fills the [TB] placeholder, so a
        ' template like "Balance: [TB]" becomes "Balance: 1500".
        TBal = ViewSingleRecord("Select TM From Ac_ClosingBalanceQuery where Ac_ID=" & AcID)
        SMSMSg = SMSMSg.Replace("[TB]", TBal)
        If mob <> "" Then
            Url = "whatsapp://send?phone=" + mob + "&text=" + Uri.EscapeDataString(SMSMSg) + ""
        End If
        ' The browser is created and navigated even when no mobile was found, in which case Url is
        ' still empty.
        With New WebBrowser
            AddHandler .DocumentCompleted, AddressOf DisposeBrowser
            .Navigate(Url)
        End With
    End Sub
    ''' <summary>
    ''' Same as SendWhatsapp but takes the number directly and does no placeholder substitution.
    ''' </summary>
    Public Sub SendWhatsappMob(ByVal Mob As String, ByVal SMSMSg As String)
        Dim Url As String = ""
        If Mob <> "" Then
            Url = "whatsapp://send?phone=" + Mob + "&text=" + Uri.EscapeDataString(SMSMSg) + ""
        End If
        With New WebBrowser
            AddHandler .DocumentCompleted, AddressOf DisposeBrowser
            .Navigate(Url)
        End With
    End Sub
    ''' <summary>
    ''' Same request as SendSMS, but for a number supplied by the caller instead of one looked up by
    ''' account.
    ''' </summary>
    Public Sub SendSMSOnMob(ByVal Mob As String, ByVal SMSMSg As String, ByVal SendDate As Date, Optional ByVal IsScheduleSMS As Boolean = False)
        Dim Url As String = ""
        If Mob <> "" Then
            Url = SMSApi & "&mobiles=" & Mob & "&message=" & Uri.EscapeDataString(SMSMSg) & "&sender=" & SenderID & "&route=4"
            If IsScheduleSMS = True Then Url = Url + "&schtime=" + Format(SendDate, "yyyy-MM-dd HH:mm:ss")
            With New WebBrowser
                AddHandler .DocumentCompleted, AddressOf DisposeBrowser
                .Navigate(Url)
            End With
        End If
    End Sub
    ''' <summary>
    ''' SeriesName is a column of SeriesMast; the result is the first row's stored value plus one,
    ''' or 1 when there is no row or the value is empty (Val gives 0). Nothing is written here;
    ''' UpdateSeriesNo must store the used number.
    ''' </summary>
    Public Function GetNextSeriesNo(ByVal SeriesName As String) As Integer
        Dim Cmd As OleDbCommand
        Dim Q As String
        Dim Cn As OleDbConnection
        Dim Dr As OleDbDataReader
        Dim Counter As Integer = 0
        Q = "Select " & SeriesName & " from SeriesMast"
        Cn = New OleDbConnection(Cnstr)
        Cn.Open()
        Cmd = New OleDbCommand(Q, Cn)
        Dr = Cmd.ExecuteReader
        If Dr.Read = True Then
            Counter = Val(Dr(0).ToString) + 1
        Else
            Counter = 1
        End If
        Dr.Close()
        Cn.Close()
        Cn = Nothing
        Dr = Nothing
        Return Counter
    End Function
    ''' <summary>
    ''' Has no WHERE clause, so the named column is set on every row of SeriesMast.
    ''' </summary>
    Public Sub UpdateSeriesNo(ByVal SeriesName As String, ByVal SeriesNo As Integer)
        Dim Cmd As OleDbCommand
        Dim Q As String
        Dim Cn As OleDbConnection
        Q = "Update SeriesMast Set " & SeriesName & "=" & SeriesNo
        Cn = New OleDbConnection(Cnstr)
        Cn.Open()
        Cmd = New OleDbCommand(Q, Cn)
        Cmd.ExecuteNonQuery()
        Cn.Close()
        Cn = Nothing
        Cmd = Nothing
    End Sub
    ''' <summary>
    ''' Returns the GroupName values for a report and side in ID order. When no rows match, ReDim
    ''' with an upper bound of -1 gives an empty array, not Nothing.
    ''' </summary>
    Public Function GetGroupNames(ByVal RptName As String, ByVal CRDR As String) As String()
        Dim Dt As DataTable
        Dim Cntr As Integer
        Dim ArrGrp() As String
        Dim SqlStr As String
        SqlStr = "Select * from AcRptSetting where RptName='" & Replace(RptName, "'", "''") & "' and CRDR='" & Replace(CRDR, "'", "''") & "' Order By ID"
        Dt = GridSet(SqlStr)
        ReDim ArrGrp(Dt.Rows.Count - 1)
        For Cntr = 0 To Dt.Rows.Count - 1
            ArrGrp(Cntr) = Dt.Rows(Cntr)("GroupName").ToString
        Next
        Return ArrGrp
    End Function

    ''' <summary>
    ''' Returns total DR minus total CR for entries dated strictly before ToDt with IsClere='YES',
    ''' plus the opening balance on the side named by CRDR. Example: opening 100 DR, debits 50,
    ''' credits 30 gives 100+50-30 = 120; a CR opening of 100 would give -80.
    ''' </summary>
    Public Function GetAcClBal(ByVal AcId As Integer, ByVal ToDt As Date) As Double
        Dim Q, CRDR As String
        Dim Row As DataRow
        Dim CR, DR, ClBal, Ob As Double
        ClBal = 0 : Ob = 0
        CRDR = ""
        Q = "Select Opening_Balance, CRDR from AcMaster where Ac_ID=" & AcId & ""
        Row = ViewRecord(Q)
        ' A missing account leaves Ob at 0 and CRDR empty, so the opening balance adds nothing.
        If Not IsNothing(Row) Then
            Ob = Val(Row("Opening_Balance").ToString)
            CRDR = Row("CRDR").ToString
        End If
        Row = Nothing
        Dim ToDate As Date
        ToDate = ToDt
        Q = "Select Sum(DR),Sum(CR) from Ledger where Ac_ID=" & AcId & " and EntryDate<#" & Format(ToDate, "dd-MMM-yyyy") & "# and IsClere='YES'"
        Row = ViewRecord(Q)
        ' Row(0) is Sum(DR) and Row(1) is Sum(CR); Val turns the null sums of an account with no
        ' entries into 0.
        CR = Val(Row(0).ToString)
        DR = Val(Row(1).ToString)
        If CRDR = "DR" Then
            CR = CR + Ob
        ElseIf CRDR = "CR" Then
            DR = DR + Ob
        End If
        ClBal = CR - DR
        Return ClBal
    End Function

    ''' <summary>
    ''' Same calculation as GetItemClBal, further narrowed to one batch when BatchNo is not empty.
    ''' </summary>
    Public Function GetItemClBal_Batch(ByVal ItemId As Integer, ByVal ToDt As Date, ByVal BatchNo As String, Optional ByVal GD As String = "") As Double
        Dim Q As String
        Dim Dr As DataRow
        Dim InQty, OutQty, CLQty, Stk As Double

        Q = "Select Sum(Inward),Sum(Outward) from ItemStock where Item_ID=" & ItemId & " and TrEntryType='ITEM_MASTER'"
        If GD <> "" Then Q = Q & " and Godown='" & Replace(GD, "'", "''") & "'"
        If BatchNo <> "" Then Q = Q & " and Batch_No='" & Replace(BatchNo, "'", "''") & "'"
        Dr = ViewRecord(Q)
        OutQty = Val(Dr(0).ToString)
        InQty = Val(Dr(1).ToString)
        CLQty = OutQty - InQty
        Dr = Nothing
        Q = "Select Sum(Inward),Sum(OutWard) from ItemStock where Item_ID=" & ItemId & " and TDate<#" & Format(ToDt, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
        If GD <> "" Then Q = Q & " and Godown='" & Replace(GD, "'", "''") & "'"
        If BatchNo <> "" Then Q = Q & " and Batch_No='" & Replace(BatchNo, "'", "''") & "'"
        Dr = ViewRecord(Q)
        Stk = 0
        Stk = CLQty + Val(Dr(0).ToString) - Val(Dr(1).ToString)
        Return Stk
    End Function

    ''' <summary>
    ''' Opening stock comes from the ITEM_MASTER rows, and then movements dated strictly before ToDt
    ''' are added. Example: master inward 10, outward 0, then inward 5 and outward 3 gives 10+5-3 =
    ''' 12. An empty GD covers every godown.
    ''' </summary>
    Public Function GetItemClBal(ByVal ItemId As Integer, ByVal ToDt As Date, Optional ByVal GD As String = "") As Double
        Dim Q As String
        Dim Dr As DataRow
        Dim InQty, OutQty, CLQty, Stk As Double
        Q = "Select Sum(Inward),Sum(Outward) from ItemStock where Item_ID=" & ItemId & " and TrEntryType='ITEM_MASTER'"
        If GD <> "" Then Q = Q & " and Godown='" & Replace(GD, "'", "''") & "'"
        Dr = ViewRecord(Q)
        ' OutQty holds Sum(Inward) and InQty holds Sum(Outward), so CLQty is inward minus outward.
        OutQty = Val(Dr(0).ToString)
        InQty = Val(Dr(1).ToString)
        CLQty = OutQty - InQty
        Dr = Nothing
        ' Strict "<" leaves out entries on ToDt itself, so the result is the balance at the start
        ' of that day.
        Q = "Select Sum(Inward),Sum(OutWard) from ItemStock where Item_ID=" & ItemId & " and TDate<#" & Format(ToDt, "dd-MMM-yyyy") & "# and TrEntryType<>'ITEM_MASTER'"
        If GD <> "" Then Q = Q & " and Godown='" & Replace(GD, "'", "''") & "'"
        Dr = ViewRecord(Q)
        Stk = 0
        Stk = CLQty + Val(Dr(0).ToString) - Val(Dr(1).ToString)
        Return Stk
    End Function

    ''' <summary>
    ''' Any error is skipped silently because of On Error Resume Next. The last column letter is
    ''' worked out from the grid's column count.
    ''' </summary>
    Public Sub ExcelToPrint(ByVal DGV As DataGridView, ByVal RptName As String, Optional ByVal PortLand As Integer = 1, Optional ByVal Heading1 As String = "", Optional ByVal Heading2 As String = "")
        ' Rows 1 to 4 hold the company name, the two headings and the report name, each merged
        ' across all columns. Row 5 holds the column headers and data starts at row 6.
        On Error Resume Next
        Dim ChrLastCol As String
        Dim Col, i, SrNo As Integer
        With DGV
            ChrLastCol = ExcelColName(.Columns.Count)
            Dim objExcel As Object
            objExcel = New Microsoft.Office.Interop.Excel.Application

            Dim objWorkBook As Object
            objWorkBook = objExcel.Workbooks.Add

            Dim objWorkSheet, ObjRng As Microsoft.Office.Interop.Excel.Range

            objWorkBook.ActiveSheet.Name = "Report"

            objExcel.Range("A1:" & ChrLastCol & 1).MergeCells = True
            objExcel.Cells(1, 1).Value = CmpFullName

            objExcel.Range("A2:" & ChrLastCol & 2).MergeCells = True
            objExcel.Cells(2, 1).Value = Heading1

            objExcel.Range("A3:" & ChrLastCol & 3).MergeCells = True
            objExcel.Cells(3, 1).Value = Heading2

            objExcel.Range("A1:" & ChrLastCol & 4).Select()
            objExcel.Selection.Font.Bold = True

            objExcel.Range("A4:" & ChrLastCol & 4).Select()
            objExcel.Selection.Interior.ColorIndex = 40

            objExcel.Range("A4:" & ChrLastCol & 4).MergeCells = True
            objExcel.Cells(4, 1).Value = RptName

            objExcel.Range("A5:" & ChrLastCol & 5).Select()
            objExcel.Selection.Font.Bold = True
            objExcel.Selection.Interior.ColorIndex = 35
            ObjRng = objExcel.Range("A1:" & ChrLastCol & 5)
            ObjRng.HorizontalAlignment = Microsoft.Office.Interop.Excel.XlHAlign.xlHAlignCenter

            For Col = 1 To .Columns.Count
                objExcel.Cells(5, Col).Value = .Columns(Col - 1).HeaderText
            Next

            i = 6
            For SrNo = 1 To .Rows.Count
                For Col = 1 To .Columns.Count
                    ' Date cells are written as dd-MMM-yyyy text so Excel shows one fixed format
                    ' whatever the regional setting.
                    If IsDate(.Rows(SrNo - 1).Cells(Col - 1).Value) Then
                        objExcel.Cells(i, Col).Value = Format(.Rows(SrNo - 1).Cells(Col - 1).Value, "dd-MMM-yyyy")
                    Else
                        objExcel.Cells(i, Col).Value = .Rows(SrNo - 1).Cells(Col - 1).Value
                    End If

                    ' Odd sheet rows (7, 9, ...) are shaded across the whole width; the shading is
                    ' reapplied once per column, which gives the same result.
                    If i Mod 2 <> 0 Then
                        objExcel.Range("A" & i & ":" & ChrLastCol & i).Select()
                        objExcel.Selection.Interior.ColorIndex = 19
                    End If
                Next
                i = i + 1
            Next

            ' i is now one past the last data row, so the bordered and autofitted range includes
            ' one blank row below the data.
            objWorkSheet = objExcel.Range("A1:" & ChrLastCol & i)

            objWorkSheet.Borders.Weight = Microsoft.Office.Interop.Excel.XlBorderWeight.xlThin

            objWorkSheet.EntireColumn.AutoFit()

            With objExcel.activesheet.PageSetup

                .PaperSize = Microsoft.Office.Interop.Excel.XlPaperSize.xlPaperA4
                .LeftMargin = objExcel.InchesToPoints(1)
                .RightMargin = objExcel.InchesToPoints(0.5)
                .TopMargin = objExcel.InchesToPoints(0.5)
                .BottomMargin = objExcel.InchesToPoints(0.5)
                If PortLand = 1 Then
                    .Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlPortrait
                Else
                    .Orientation = Microsoft.Office.Interop.Excel.XlPageOrientation.xlLandscape
                End If
                ' Rows 1 and 2 (company and first heading) repeat on each printed page.
                .PrintTitleRows = "$1:$2"
                ' Zoom must be False for FitToPagesWide and FitToPagesTall to apply: every column
                ' fits one page wide, and the large tall value lets rows flow across pages.
                .Zoom = False
                .FitToPagesWide = 1
                .HCenterOnPage = True
                .FitToPagesTall = 1000
                .CenterHorizontally = True
                .RightFooter = "Page &P Of &N"

            End With

            objExcel.Visible = False
            ' The old file is deleted first so SaveAs does not stop to ask about overwriting.
            If File.Exists(Application.StartupPath & "\Reports\Rpt.Xls") = True Then
                File.Delete(Application.StartupPath & "\Reports\Rpt.Xls")
            End If
            objWorkBook.Worksheets(1).PrintOut()
            objWorkBook.SaveAs(Application.StartupPath & "\Reports\Rpt.Xls")
            objWorkBook.Close()
            objExcel.Quit()
            objExcel.Close()
            objWorkBook.Dispose()
            objExcel.Dispose()
        End With
    End Sub

    ''' <summary>
    ''' Opens SalePurcTemplate.xlsx from the startup folder as a new workbook and writes the table
    ''' into its "Report" sheet. When visible, Excel is left open for the user; when hidden, the
    ''' file is saved and Excel quits. Dt is returned unchanged.
    ''' </summary>
    Public Function PopulateExcelWorkbook(ByVal strSaveFilename As String, ByVal blnIsVisible As Boolean, ByVal Dt As DataTable) As DataTable
        Dim objSheet As Microsoft.Office.Interop.Excel.Worksheet
        Dim objExcel As Microsoft.Office.Interop.Excel.Application
        Dim objWorkBook As Microsoft.Office.Interop.Excel.Workbook
        Dim VPath As String

        objExcel = StartExcel(blnIsVisible)

        Try
            VPath = Application.StartupPath + "\SalePurcTemplate.xlsx"
            objWorkBook = objExcel.Workbooks.Add(VPath)

            objSheet = CType(objWorkBook.Sheets("Report"), Microsoft.Office.Interop.Excel.Worksheet)
            DataTableToExcelSheet(Dt, objSheet, 2, 2)

            If blnIsVisible = False Then
                objWorkBook.SaveAs(strSaveFilename, Microsoft.Office.Interop.Excel.XlFileFormat.xlWorkbookNormal)
                objWorkBook.Close(False)
                objExcel.Quit()
            End If

        Catch ex As Exception
            ' Errors are only shown when Excel is visible; either way Excel is told to quit.
            If blnIsVisible = True Then MsgBox(ex.ToString, MsgBoxStyle.Exclamation + MsgBoxStyle.OkOnly, "Error populating workbook")
            ForceExcelToQuit(objExcel)
        End Try

        Return Dt
    End Function

    Public Function StartExcel(Optional ByVal IsVisible As Boolean = True) As Microsoft.Office.Interop.Excel.Application
        Dim objExcel As Microsoft.Office.Interop.Excel.Application
        objExcel = New Microsoft.Office.Interop.Excel.Application
        objExcel.Visible = IsVisible
        Return objExcel
    End Function

    ''' <summary>
    ''' Swallows any error from Quit so cleanup in a Catch block cannot throw again.
    ''' </summary>
    Public Sub ForceExcelToQuit(ByVal objExcel As Microsoft.Office.Interop.Excel.Application)
        Try
            objExcel.Quit()
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Writes table columns 1 and 2 of each row into sheet columns 2 and 3 (B and C), starting at
    ''' nStartRow.
    ''' </summary>
    Public Sub DataTableToExcelSheet(ByVal dt As DataTable, ByVal objSheet As Microsoft.Office.Interop.Excel.Worksheet, ByVal nStartRow As Integer, ByVal nStartCol As Integer)

        Dim i As Integer

        For i = 0 To dt.Rows.Count - 1
            objSheet.Cells(nStartRow + i, 2) = dt.Rows(i)(1)
            objSheet.Cells(nStartRow + i, 3) = dt.Rows(i)(2)
        Next

    End Sub

    ''' <summary>
    ''' sender is the WebBrowser created by one of the send routines; disposing it here releases it
    ''' after its page has loaded.
    ''' </summary>
    Private Sub DisposeBrowser(ByVal sender As Object, ByVal e As WebBrowserDocumentCompletedEventArgs)
        CType(sender, WebBrowser).Dispose()
    End Sub

    ''' <summary>
    ''' Converts a 1-based column number to Excel letters, for example 28 gives "B" from (27 Mod
    ''' 26)=1, then ColNo becomes 1 and adds "A", giving "AB". Zero or less returns an empty string.
    ''' </summary>
    Private Function ExcelColName(ByVal ColNo As Integer) As String
        Dim Name As String = ""
        Do While ColNo > 0
            Name = Chr(65 + (ColNo - 1) Mod 26) & Name
            ColNo = (ColNo - 1) \ 26
        Loop
        Return Name
    End Function

End Module
