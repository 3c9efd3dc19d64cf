''' <summary>
''' Lets the user print one transaction in several formats: full page, half page, two custom
''' layouts, or a narrow text receipt. The transaction number and type travel through the shared
''' ReturnValue and TransactionType values: Load copies them into two labels, and each print button
''' copies the labels back before opening the print form. For the receipt, recPrint calls
''' PrintReceiptBill to build a 54-column text file and load it into RT1, then runs page setup and
''' preview, and doc_Print draws RT1's lines on each page. Closing the form clears both shared
''' values and disposes the form, so every opening starts from the caller's values.
''' </summary>
Public Class FrmTRPrintTo
    Friend Sub BtnFullPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnFullPage.Click
        ' The button stays disabled while the modal print form is open and is enabled again when
        ' it closes. The labels are copied back because recPrint and FormClosing blank the shared
        ' values, so reading them directly could give an empty transaction.
        BtnFullPage.Enabled = False
        ReturnValue = LblTrNo.Text
        TransactionType = LblTransactionType.Text
        FrmPrint.ShowDialog()
        BtnFullPage.Enabled = True
    End Sub

    Friend Sub BtnHalfPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnHalfPage.Click
        ' Same sequence as the full-page button, but opens the half-page print form.
        BtnHalfPage.Enabled = False
        ReturnValue = LblTrNo.Text
        TransactionType = LblTransactionType.Text
        FrmPrintHalf.ShowDialog()
        BtnHalfPage.Enabled = True
    End Sub
    Private Sub FrmTRPrintTo_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Both shared values are blanked on every close, including Escape, so a later screen does
        ' not pick up this transaction by mistake.
        ReturnValue = ""
        TransactionType = ""
        Me.Dispose()
    End Sub

    Private Sub FrmTRPrintTo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Escape Then
            Me.Close()
        End If
    End Sub

    Private Sub FrmTRPrintTo_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The caller must set TransactionType and ReturnValue before showing the form; the labels
        ' keep them as the form's own copy of the transaction.
        LblTransactionType.Text = TransactionType
        LblTrNo.Text = ReturnValue
    End Sub
    Private Sub BtnRecPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnRecPrint.Click
        recPrint()
    End Sub

    Public Sub recPrint()
        ' ReturnValue is refreshed first because PrintReceiptBill looks up the transaction by it.
        ReturnValue = LblTrNo.Text
        ' Builds the receipt text into RT1 before any dialog opens; doc_Print later reads only
        ' RT1.Text.
        PrintReceiptBill()
        Dim PrintSetup As New PageSetupDialog
        Dim printDocument1 As New System.Drawing.Printing.PrintDocument
        AddHandler printDocument1.PrintPage, AddressOf doc_Print
        ' The job goes to this named receipt printer, so a printer with exactly this name must be
        ' installed; otherwise the default printer stays (Mono throws on a name not installed).
        If System.Drawing.Printing.PrinterSettings.InstalledPrinters.Cast(Of String).Contains("EPSON TM-T81 Receipt") Then printDocument1.PrinterSettings.PrinterName = "EPSON TM-T81 Receipt"
        PrintSetup.Document = printDocument1
        ' With all four margins at zero, the MarginBounds that doc_Print uses covers the whole
        ' page, so text starts at the page's top-left corner unless the user changes the margins
        ' in the dialog.
        PrintSetup.PageSettings.Margins.Left = 0
        PrintSetup.PageSettings.Margins.Right = 0
        PrintSetup.PageSettings.Margins.Top = 0
        PrintSetup.PageSettings.Margins.Bottom = 0
        ' The dialog's result is not checked, so whatever PageSettings holds afterwards is applied
        ' to the document.
        PrintSetup.ShowDialog()
        printDocument1.DefaultPageSettings = PrintSetup.PageSettings
        Dim printpreview As New PrintPreviewDialog
        ' A zoom of 1.0 shows the receipt at actual size.
        printpreview.PrintPreviewControl.Zoom = 1.0
        printpreview.Document = printDocument1
        ' If the preview is cancelled, the method exits and the shared values are not cleared;
        ' they are blanked only after a print is sent.
        If printpreview.ShowDialog() <> Windows.Forms.DialogResult.OK Then Exit Sub
        printDocument1.Print()
        ReturnValue = ""
        TransactionType = ""
    End Sub

    Private Sub PrintReceiptBill()
        ' The old file is deleted first. If the transaction is not found, no file exists
        ' afterwards and RT1 keeps its previous text instead of loading an older receipt.
        If System.IO.File.Exists(Application.StartupPath + "\recstybi.txt") = True Then
            System.IO.File.Delete(Application.StartupPath + "\recstybi.txt")
        End If
        ' Val turns a non-numeric or empty ReturnValue into 0.
        Dim sqlstr As String = "Select * from TransactionMast where UTNO=" & Val(ReturnValue) & ""
        Dim rs As DataRow = HPLib.DBHandel.ViewRecord(sqlstr)
        Dim datstr As String = StrDup(54, "-")
        If Not IsNothing(rs) Then
            Dim sw As New System.IO.StreamWriter(Application.StartupPath + "\recstybi.txt")
            ' Apostrophes in CmpName are doubled so that the value stays inside the quoted SQL
            ' literal.
            Dim drCInfo As DataRow = ViewRecordFromOtherDB("Select * from CompanyInfo where CmpCode='" & Replace(CmpName, "'", "''") & "'", MainDBCnStr)
            Dim tmpSTR As String = ""
            Dim putStr As String = ""
            tmpSTR = drCInfo("BillTopLine").ToString
            ' Every header line is cut to 54 characters, the receipt width that datstr also marks.
            If Len(tmpSTR) > 54 Then
                tmpSTR = Strings.Left(tmpSTR, 54)
            End If
            sw.WriteLine(tmpSTR)
            sw.WriteLine(" ")
            tmpSTR = drCInfo("CmpName").ToString
            If Len(tmpSTR) > 54 Then
                tmpSTR = Strings.Left(tmpSTR, 54)
            End If
            sw.WriteLine(tmpSTR)
            tmpSTR = drCInfo("Address1").ToString
            If Len(tmpSTR) > 54 Then
                tmpSTR = Strings.Left(tmpSTR, 54)
            End If
            sw.WriteLine(tmpSTR)
            tmpSTR = drCInfo("Address2").ToString
            If Len(tmpSTR) > 54 Then
                tmpSTR = Strings.Left(tmpSTR, 54)
            End If
            sw.WriteLine(tmpSTR)
            tmpSTR = drCInfo("Address3").ToString
            If Len(tmpSTR) > 54 Then
                tmpSTR = Strings.Left(tmpSTR, 54)
            End If
            sw.WriteLine(tmpSTR)
            sw.WriteLine(datstr)
            drCInfo = Nothing
            ' Only the first five characters of the bill number are printed, so that the date
            ' stays on the same line.
            tmpSTR = Strings.Left(rs("UTNO").ToString, 5)
            sw.WriteLine("Bill No : " & tmpSTR + "                          Date: " + Format(rs("TrDate"), "dd-MMM-yyyy"))
            sw.WriteLine(datstr)
            sw.WriteLine("Item Name               Qty     Rate      MRP   Amount")
            sw.WriteLine(datstr)
            Dim drTRD As DataTable
            drTRD = HPLib.DBHandel.GridSet("Select * from TransactionDetail where UTNO=" & rs("UTNO") & "")
            ' Each row has five fixed columns of 20, 7, 9, 9 and 9 characters, adding up to 54.
            ' For example, item "Sugar" is padded to 20 characters and quantity 2 becomes "2.00",
            ' then "   2.00".
            For i As Integer = 0 To drTRD.Rows.Count - 1
                Dim tmpItem As String = ""
                tmpItem = HPLib.DBHandel.ViewSingleRecord("Select Item_Name from ItemMast where ITEM_ID=" & drTRD.Rows(i)("Item_ID") & "")
                ' "0.00" gives two decimals, so 12.5 prints as 12.50.
                Dim tmpQty As String = Format(drTRD.Rows(i)("Qty"), "0.00")
                Dim tmpRate As String = Format(drTRD.Rows(i)("Rate"), "0.00")
                Dim tmpMRP As String = Format(drTRD.Rows(i)("MRP"), "0.00")
                Dim tmpAmount As String = Format(drTRD.Rows(i)("Amount"), "0.00")
                ' Names are padded on the right so that they read left-aligned; the numbers below
                ' are padded on the left so that they read right-aligned.
                If Len(tmpItem) < 20 Then
                    tmpItem = tmpItem.PadRight(20, " ")
                Else
                    tmpItem = Strings.Left(tmpItem, 20)
                End If
                If Len(tmpQty) < 7 Then
                    tmpQty = tmpQty.PadLeft(7, " ")
                Else
                    ' Strings.Left keeps the leftmost characters, so a value that is too long
                    ' loses its last digits. For example, a 9-character limit turns "1234567.89"
                    ' into "1234567.8".
                    tmpQty = Strings.Left(tmpQty, 7)
                End If
                If Len(tmpRate) < 9 Then
                    tmpRate = tmpRate.PadLeft(9, " ")
                Else
                    tmpRate = Strings.Left(tmpRate, 9)
                End If
                If Len(tmpMRP) < 9 Then
                    tmpMRP = tmpMRP.PadLeft(9, " ")
                Else
                    tmpMRP = Strings.Left(tmpMRP, 9)
                End If

                If Len(tmpAmount) < 9 Then
                    tmpAmount = tmpAmount.PadLeft(9, " ")
                Else
                    tmpAmount = Strings.Left(tmpAmount, 9)
                End If
                sw.WriteLine(tmpItem + tmpQty + tmpRate + tmpMRP + tmpAmount)
            Next
            sw.WriteLine(datstr)
            drTRD = Nothing

            Dim drT As DataTable
            ' Summary lines put a label right-aligned in 45 characters before a 9-character
            ' amount, again 54 in all. "Total Amount:" has 13 characters, so it gets 32 leading
            ' spaces.
            tmpSTR = Format(rs("TotalAmount"), "0.00")
            putStr = "Total Amount:"
            If Len(tmpSTR) < 9 Then
                tmpSTR = tmpSTR.PadLeft(9, " ")
            Else
                tmpSTR = Strings.Left(tmpSTR, 9)
            End If
            If Len(putStr) < 45 Then
                putStr = putStr.PadLeft(45, " ")
            Else
                putStr = Strings.Left(putStr, 45)
            End If
            sw.WriteLine(putStr + tmpSTR)

            ' The discount rows ('DIS') are printed between the total and the net amount.
            drT = HPLib.DBHandel.GridSet("Select * from TransactionTaxes where UTNO=" & rs("UTNO") & " and TaxDis='DIS'")
            For i As Integer = 0 To drT.Rows.Count - 1
                tmpSTR = drT.Rows(i)("Particular").ToString
                ' The percentage is added to the label only when it is above 0.01, so a flat
                ' discount with Per 0 shows just its name.
                If Val(drT.Rows(i)("Per").ToString) > 0.01 Then
                    tmpSTR = tmpSTR & "(" & drT.Rows(i)("Per").ToString & "%)"
                End If
                If Len(tmpSTR) < 45 Then
                    tmpSTR = tmpSTR.PadLeft(45, " ")
                Else
                    tmpSTR = Strings.Left(tmpSTR, 45)
                End If
                putStr = Format(drT.Rows(i)("Amount"), "0.00")
                If Len(putStr) < 9 Then
                    putStr = putStr.PadLeft(9, " ")
                Else
                    putStr = Strings.Left(putStr, 9)
                End If
                sw.WriteLine(tmpSTR + putStr)
            Next
            putStr = Format(rs("NetAmount"), "0.00")
            tmpSTR = "Net Amount:"
            If Len(tmpSTR) < 45 Then
                tmpSTR = tmpSTR.PadLeft(45, " ")
            Else
                tmpSTR = Strings.Left(tmpSTR, 45)
            End If
            If Len(putStr) < 9 Then
                putStr = putStr.PadLeft(9, " ")
            Else
                putStr = Strings.Left(putStr, 9)
            End If
            sw.WriteLine(tmpSTR + putStr)
            ' The tax rows ('TAX') come after the net amount. Unlike discounts, a colon follows
            ' the percentage when one is shown.
            drT = HPLib.DBHandel.GridSet("Select * from TransactionTaxes where UTNO=" & rs("UTNO") & " and TaxDis='TAX'")
            For i As Integer = 0 To drT.Rows.Count - 1
                tmpSTR = drT.Rows(i)("Particular").ToString
                If Val(drT.Rows(i)("Per").ToString) > 0.01 Then
                    tmpSTR = tmpSTR & "(" & drT.Rows(i)("Per").ToString & "%):"
                End If
                If Len(tmpSTR) < 45 Then
                    tmpSTR = tmpSTR.PadLeft(45, " ")
                Else
                    tmpSTR = Strings.Left(tmpSTR, 45)
                End If
                putStr = Format(drT.Rows(i)("Amount"), "0.00")
                If Len(putStr) < 9 Then
                    putStr = putStr.PadLeft(9, " ")
                Else
                    putStr = Strings.Left(putStr, 9)
                End If
                sw.WriteLine(tmpSTR + putStr)
            Next
            putStr = Format(rs("RoundOff"), "0.00")
            tmpSTR = "Round Off:"
            If Len(tmpSTR) < 45 Then
                tmpSTR = tmpSTR.PadLeft(45, " ")
            Else
                tmpSTR = Strings.Left(tmpSTR, 45)
            End If
            If Len(putStr) < 9 Then
                putStr = putStr.PadLeft(9, " ")
            Else
                putStr = Strings.Left(putStr, 9)
            End If
            sw.WriteLine(tmpSTR + putStr)
            putStr = Format(rs("GrossAmount"), "0.00")
            tmpSTR = "Gross Amount:"
            If Len(tmpSTR) < 45 Then
                tmpSTR = tmpSTR.PadLeft(45, " ")
            Else
                tmpSTR = Strings.Left(tmpSTR, 45)
            End If
            If Len(putStr) < 9 Then
                putStr = putStr.PadLeft(9, " ")
            Else
                putStr = Strings.Left(putStr, 9)
            End If
            sw.WriteLine(tmpSTR + putStr)
            putStr = Format(rs("Cash"), "0.00")
            tmpSTR = "Received Amount:"
            If Len(tmpSTR) < 45 Then
                tmpSTR = tmpSTR.PadLeft(45, " ")
            Else
                tmpSTR = Strings.Left(tmpSTR, 45)
            End If
            If Len(putStr) < 9 Then
                putStr = putStr.PadLeft(9, " ")
            Else
                putStr = Strings.Left(putStr, 9)
            End If
            sw.WriteLine(tmpSTR + putStr)

            sw.WriteLine(datstr)
            sw.WriteLine("Thank you, Visit Again....!")
            sw.WriteLine("")
            ' The file must be closed before it is reloaded below, or its contents may not be
            ' fully written.
            sw.Close()
        End If
        rs = Nothing
        If System.IO.File.Exists(Application.StartupPath + "\recstybi.txt") = True Then
            ' The file is loaded as plain text, so RT1.Text holds exactly the lines written above.
            ' The spaced columns line up only if RT1's font has fixed-width characters.
            RT1.LoadFile(Application.StartupPath + "\recstybi.Txt", RichTextBoxStreamType.PlainText)
        End If
    End Sub

    Private Sub doc_Print(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs)
        ' A new reader over RT1.Text is created on each PrintPage call.
        Dim streamToPrint As New System.IO.StringReader(RT1.Text)
        Dim linesPerPage As Double = 0
        Dim position As Double = 0
        Dim count As Integer = 0
        Dim leftMargin As Integer = e.MarginBounds.Left
        Dim topMargin As Integer = e.MarginBounds.Top
        Dim line As String = ""
        ' RT1's font is used for printing, so the printed receipt matches the text shown in the
        ' box.
        Dim fnt As Font = RT1.Font
        Dim pb As New SolidBrush(Color.Black)
        ' Calculate the number of lines per page. Line heights are taken in the page's hundredths of an
        ' inch (100 dpi), the unit of the margins, whatever unit the printer's Graphics measures in.
        linesPerPage = e.MarginBounds.Height / fnt.GetHeight(100)
        ' linesPerPage is not rounded, so a partial line still counts. For example, a margin
        ' height of 1100 and a line height of 20 give 55 lines, and count runs 0 to 54.
        While count < linesPerPage
            line = streamToPrint.ReadLine()
            ' ReadLine returns Nothing at the end of the text, which stops drawing. An empty line,
            ' such as a blank address, is drawn as a blank line.
            If line Is Nothing Then
                Exit While
            End If
            Dim yPos As Double = 0
            yPos = topMargin + (count * _
               fnt.GetHeight(100))
            e.Graphics.DrawString(line, fnt, pb, leftMargin, yPos, New StringFormat())
            count += 1 ' increment the number of new lines
        End While
        ' More pages are requested only when the loop stopped because the page was full before the
        ' end of the text.
        If line IsNot Nothing Then
            e.HasMorePages = True
        Else
            e.HasMorePages = False

        End If
        ' The brush is created on every page and disposed here at the end of each call.
        pb.Dispose()

    End Sub

    Private Sub btnPrintCustom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCustomHalf.Click
        BtnFullPage.Enabled = False
        ' CustomA4Print is set before the form opens, so it chooses the custom layout for this
        ' print.
        FrmPrint.CustomA4Print = 2 '1 is A4 custom, 2 is half A4 custom
        ReturnValue = LblTrNo.Text
        TransactionType = LblTransactionType.Text
        FrmPrint.ShowDialog()
        BtnFullPage.Enabled = True
    End Sub


    Private Sub btnPrintCustomA4_Click(sender As Object, e As EventArgs) Handles btnPrintCustomA4.Click
        ' Same as the half-custom button, with CustomA4Print set to 1. BtnFullPage is the button
        ' disabled here, as in the handler above.
        BtnFullPage.Enabled = False
        FrmPrint.CustomA4Print = 1 '1 is A4 custom, 2 is half A4 custom
        ReturnValue = LblTrNo.Text
        TransactionType = LblTransactionType.Text
        FrmPrint.ShowDialog()
        BtnFullPage.Enabled = True
    End Sub
End Class
