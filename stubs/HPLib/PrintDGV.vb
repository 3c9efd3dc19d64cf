' Stand-in for the outside helper library HPLib (its PrintDGV module): prints a grid under three
' heading lines (company, report title, filter line) through a print preview.
Imports System.Drawing.Printing

Namespace Global.HPLib

    Public Module PrintDGV
        Private Grid As DataGridView
        Private Headings As String()
        Private NextRow As Integer

        Public Sub Print_DataGridView(ByVal Dgv As DataGridView, ByVal CmpName As String, ByVal Title As String, ByVal SubTitle As String)
            Grid = Dgv
            Headings = {CmpName, Title, SubTitle}
            Using Doc As New PrintDocument, Preview As New Global.GalnoTix.PrintPreviewDialog
                AddHandler Doc.BeginPrint, Sub() NextRow = 0
                AddHandler Doc.PrintPage, AddressOf PrintPage
                Preview.Document = Doc
                Preview.WindowState = FormWindowState.Maximized
                Preview.ShowDialog()
            End Using
        End Sub

        ' Every page repeats the headings and the column headers; visible columns are scaled to
        ' the page width.
        Private Sub PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs)
            Dim Cols = Grid.Columns.Cast(Of DataGridViewColumn).Where(Function(c) c.Visible).OrderBy(Function(c) c.DisplayIndex).ToList
            Dim Area As Rectangle = e.MarginBounds
            Dim Scale As Single = CSng(Area.Width / Math.Max(1, Cols.Sum(Function(c) c.Width)))
            Dim Y As Single = Area.Top
            Using HeadFont As New Font(Grid.Font.FontFamily, 12, FontStyle.Bold), BoldFont As New Font(Grid.Font, FontStyle.Bold)
                Dim Centre As New StringFormat With {.Alignment = StringAlignment.Center}
                For Each Line As String In Headings
                    If Line <> "" Then
                        e.Graphics.DrawString(Line, HeadFont, Brushes.Black, New RectangleF(Area.Left, Y, Area.Width, HeadFont.Height), Centre)
                        Y += HeadFont.Height
                    End If
                Next
                Y += 6
                ' In the page's hundredths of an inch: the Graphics' own unit is points when the stand-in prints.
                Dim RowHeight As Single = Grid.Font.GetHeight(100) + 4
                DrawLine(e.Graphics, Cols, Cols.Select(Function(c) c.HeaderText).ToList, BoldFont, Area.Left, Y, Scale, RowHeight)
                Y += RowHeight
                While NextRow < Grid.Rows.Count
                    Dim Row As DataGridViewRow = Grid.Rows(NextRow)
                    If Y + RowHeight > Area.Bottom Then
                        e.HasMorePages = True
                        Return
                    End If
                    If Not Row.IsNewRow AndAlso Row.Visible Then
                        DrawLine(e.Graphics, Cols, Cols.Select(Function(c) Convert.ToString(Row.Cells(c.Index).FormattedValue)).ToList, Grid.Font, Area.Left, Y, Scale, RowHeight)
                        Y += RowHeight
                    End If
                    NextRow += 1
                End While
            End Using
        End Sub

        Private Sub DrawLine(ByVal G As Graphics, ByVal Cols As List(Of DataGridViewColumn), ByVal Texts As List(Of String), ByVal Fnt As Font, ByVal X As Single, ByVal Y As Single, ByVal Scale As Single, ByVal Height As Single)
            For I As Integer = 0 To Cols.Count - 1
                Dim Cell As New RectangleF(X, Y, Cols(I).Width * Scale, Height)
                Dim Fmt As New StringFormat(StringFormatFlags.NoWrap) With {.LineAlignment = StringAlignment.Center, .Trimming = StringTrimming.EllipsisCharacter}
                If Cols(I).InheritedStyle.Alignment.ToString.EndsWith("Right") Then Fmt.Alignment = StringAlignment.Far
                G.DrawRectangle(Pens.Gray, Cell.X, Cell.Y, Cell.Width, Cell.Height)
                G.DrawString(Texts(I), Fnt, Brushes.Black, Cell, Fmt)
                X += Cell.Width
            Next
        End Sub

    End Module

End Namespace
