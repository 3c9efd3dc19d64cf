' Prints barcode labels in a grid, one label per row of a DataGridView. PrintBarcode stores the
' label size, company name and grid in shared fields, shows a page setup dialog and then a
' preview, and prints only if the preview returns OK. BeginPrint resets the row position and page
' counters before each rendering, whether for the preview or for the real print. PrintPage fills
' each page left to right, top to bottom, and resumes from RowPos on the next page.
Imports System.Drawing.Printing

Public Class BarCodePrint
    Public Shared CmpName, PName, PCode, Rate As String
    Public Shared BoxHeight, BoxWidth As Integer

    Private Shared WithEvents PrintDoc As New Printing.PrintDocument

    Private Shared StrFormat As StringFormat
    Private Shared NewPage As Boolean
    Private Shared PageNo As Short
    Private Shared DGV As DataGridView
    Private Shared NoOfPRint As Integer
    Private Shared RowPos As Integer = 0

    Public Shared Sub PrintBarcode(ByVal Label_Height As Double, ByVal Label_Width As Double, ByVal CompanyName As String, ByVal Data_Grid_View As DataGridView)

        ' Label sizes are scaled by 38 and rounded, so a width of 1.5 gives a BoxWidth of 57.
        BoxWidth = CInt(Label_Width * 38)
        BoxHeight = CInt(Label_Height * 38)
        CmpName = CompanyName
        DGV = Data_Grid_View

        Dim PageSetupDlg As New PageSetupDialog
        PageSetupDlg.Document = PrintDoc
        PageSetupDlg.PageSettings.Margins.Left = 10
        PageSetupDlg.PageSettings.Margins.Right = 0
        PageSetupDlg.PageSettings.Margins.Top = 30
        PageSetupDlg.PageSettings.Margins.Bottom = 0
        PageSetupDlg.ShowDialog()

        PrintDoc.DefaultPageSettings = PageSetupDlg.PageSettings

        Dim PrintPreviewDlg As New PrintPreviewDialog
        PrintPreviewDlg.PrintPreviewControl.Zoom = 1
        PrintPreviewDlg.WindowState = FormWindowState.Maximized
        PrintPreviewDlg.Document = PrintDoc

        ' Print raises BeginPrint again, so the real print restarts at row 0 after the preview has
        ' run through the rows.
        If PrintPreviewDlg.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Return
        End If
        PrintDoc.Print()
    End Sub

    Private Shared Sub PrintDoc_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDoc.BeginPrint

        StrFormat = New StringFormat
        StrFormat.Alignment = StringAlignment.Near
        StrFormat.LineAlignment = StringAlignment.Center
        StrFormat.Trimming = StringTrimming.EllipsisCharacter
        PageNo = 1
        NewPage = True
        RowPos = 0
    End Sub

    Private Shared Sub PrintDoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDoc.PrintPage

        ' x holds the vertical position and y the horizontal one.
        Dim x As Short = e.MarginBounds.Top
        Dim y As Short = e.MarginBounds.Left
        Dim i As Integer = 0
        ' The loop starts at RowPos, so a page that ran out of room continues with the row that
        ' did not fit.
        For i = RowPos To DGV.Rows.Count - 1

            ' A label whose bottom, less 30 units, reaches the bottom margin moves to the next
            ' page, and that row is saved in RowPos.
            If x + BoxHeight - 30 >= e.MarginBounds.Height + e.MarginBounds.Top Then
                NewPage = True
                PageNo += 1
                e.HasMorePages = True
                RowPos = i
                Return
            End If

            If CmpName <> "" Then
                Using CmpFont As New Font("Arial", 6, FontStyle.Bold)
                    e.Graphics.DrawString(CmpName, CmpFont, Brushes.Black, New Rectangle(y + 10, x + 7, BoxWidth - 10, 13))
                End Using
            End If

            ' The code, name and rate come from cells 2, 3 and 5 of each row.
            PCode = DGV.Rows.Item(i).Cells(2).Value
            PName = DGV.Rows.Item(i).Cells(3).Value
            Rate = DGV.Rows.Item(i).Cells(5).Value

            Using NameFont As New Font("Arial", 6, FontStyle.Regular)
                e.Graphics.DrawString(PName, NameFont, Brushes.Black, New Rectangle(y + 10, x + 15, BoxWidth - 10, 13))
            End Using

            If True Then
                Using RateFont As New Font("Arial", 6, FontStyle.Regular)
                    e.Graphics.DrawString("Rate: Rs." + Rate, RateFont, Brushes.Black, New Rectangle(y + 10, x + 23, BoxWidth - 10, 13))
                End Using
            End If

            Dim Barcode As New BarcodeLib.Barcode
            Barcode.Alignment = BarcodeLib.AlignmentPositions.CENTER
            Dim BarType As BarcodeLib.TYPE = BarcodeLib.TYPE.CODE39
            Barcode.LabelPosition = BarcodeLib.LabelPositions.TOPCENTER
            Barcode.IncludeLabel = False
            Barcode.RotateFlipType = RotateFlipType.RotateNoneFlipNone
            Dim _Width As Integer = 300
            Dim _Height As Integer = 150
            ' A Code 39 image is made at 300 by 150 and scaled into the area below the three text
            ' lines. The library's own label is turned off because the name and rate are drawn
            ' separately.
            Dim Image = Barcode.Encode(BarType, PCode, Color.Black, Color.White, _Width, _Height)
            e.Graphics.DrawImage(Image, New Rectangle(y + 10, x + 32, BoxWidth - 10, BoxHeight - 5 - 35))
            Image.Dispose()

            ' The code wraps to a new line when one more label would pass the right margin. With a
            ' left margin of 10, a margin width of 800 and a BoxWidth of 190, y steps 10, 200,
            ' 390, 580. At 580 the test gives 960 > 810, so four labels fit per line.
            If y + BoxWidth + BoxWidth > e.MarginBounds.Width + e.MarginBounds.Left Then
                x = x + BoxHeight
                y = e.MarginBounds.Left
            Else
                y += BoxWidth
            End If

        Next
    End Sub

End Class
