' Stands in for Microsoft Excel's COM interop (Microsoft.Office.Interop.Excel): no Excel here.
' Workbooks and their cells are kept in memory; Workbook.SaveAs writes the active sheet's cells
' as CSV text. Formatting (alignment, borders, column widths) is kept but not written.
Imports System.IO
Imports System.Text

Namespace Global.Microsoft.Office.Interop.Excel

    Public Enum XlHAlign
        xlHAlignCenter = -4108
    End Enum

    Public Enum XlBorderWeight
        xlThin = 2
    End Enum

    Public Enum XlPaperSize
        xlPaperA4 = 9
    End Enum

    Public Enum XlPageOrientation
        xlPortrait = 1
        xlLandscape = 2
    End Enum

    Public Enum XlFileFormat
        xlWorkbookNormal = -4143
    End Enum

    Public Class Application
        Public Property Visible As Boolean
        Public ReadOnly Workbooks As New Workbooks

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return Workbooks.List(Workbooks.List.Count - 1).ActiveSheet
            End Get
        End Property

        Public ReadOnly Property Cells As Range
            Get
                Return ActiveSheet.Cells
            End Get
        End Property

        Public Function Range(ByVal address As String) As Range
            Return ActiveSheet.Range(address)
        End Function

        Public Sub Quit()
            Workbooks.List.Clear()
        End Sub
    End Class

    Public Class Workbooks
        Public ReadOnly List As New List(Of Workbook)

        ' A template is not read: the new workbook has one empty sheet, "Sheet1".
        Public Function Add(Optional ByVal Template As Object = Nothing) As Workbook
            Dim wb As New Workbook With {.Owner = Me}
            wb.List.Add(New Worksheet With {.Name = "Sheet1"})
            List.Add(wb)
            Return wb
        End Function
    End Class

    Public Class Workbook
        Friend Owner As Workbooks
        Friend ReadOnly List As New List(Of Worksheet)

        Public ReadOnly Property ActiveSheet As Worksheet
            Get
                Return List(0)
            End Get
        End Property

        ' Index is a sheet number from 1 or a sheet name.
        Public ReadOnly Property Sheets(ByVal Index As Object) As Worksheet
            Get
                If TypeOf Index Is String Then Return List.First(Function(s) String.Equals(s.Name, CStr(Index), StringComparison.OrdinalIgnoreCase))
                Return List(CInt(Index) - 1)
            End Get
        End Property

        ''' <summary>
        ''' FileFormat is ignored, so CSV text is written whatever the format or extension, where
        ''' Excel writes the format asked for.
        ''' </summary>
        Public Sub SaveAs(ByVal Filename As String, Optional ByVal FileFormat As Object = Nothing)
            Dim sheet = ActiveSheet
            Dim lastRow = If(sheet.Values.Count = 0, 0, sheet.Values.Keys.Max(Function(p) p.Y))
            Dim lastCol = If(sheet.Values.Count = 0, 0, sheet.Values.Keys.Max(Function(p) p.X))
            Dim sb As New StringBuilder
            For r = 1 To lastRow
                Dim cells As New List(Of String)
                For c = 1 To lastCol
                    Dim v As Object = Nothing
                    sheet.Values.TryGetValue(New Point(c, r), v)
                    Dim s = Convert.ToString(v)
                    If s.IndexOfAny(New Char() {","c, """"c, ControlChars.Cr, ControlChars.Lf}) >= 0 Then s = """" & s.Replace("""", """""") & """"
                    cells.Add(s)
                Next
                sb.AppendLine(String.Join(",", cells))
            Next
            File.WriteAllText(Filename, sb.ToString())
        End Sub

        ''' <summary>
        ''' SaveChanges is ignored and nothing is saved, where Excel saves the workbook first when
        ''' it is True.
        ''' </summary>
        Public Sub Close(Optional ByVal SaveChanges As Object = Nothing)
            Owner.List.Remove(Me)
        End Sub
    End Class

    Public Class Worksheet
        Public Property Name As String
        ' Cell values by (column, row), both from 1.
        Friend ReadOnly Values As New Dictionary(Of Point, Object)

        ''' <summary>
        ''' Spans A1 only, so indexing from it reaches any cell as Excel's Cells does, but setting
        ''' its Value fills A1 alone, not every cell as in Excel.
        ''' </summary>
        Public ReadOnly Property Cells As Range
            Get
                Return New Range(Me, 1, 1, 1, 1)
            End Get
        End Property

        ' An A1-style address, a cell ("B3") or an area ("A1:C5").
        Public Function Range(ByVal address As String) As Range
            Dim parts = address.Replace("$", "").ToUpper().Split(":"c)
            Dim a = CellOf(parts(0)), b = CellOf(parts(parts.Length - 1))
            Return New Range(Me, a.Y, a.X, b.Y, b.X)
        End Function

        Private Shared Function CellOf(ByVal s As String) As Point
            Dim col = 0, i = 0
            While i < s.Length AndAlso Char.IsLetter(s(i))
                col = col * 26 + Asc(s(i)) - 64
                i += 1
            End While
            Return New Point(col, CInt(s.Substring(i)))
        End Function
    End Class

    Public Class Range
        Private ReadOnly Sheet As Worksheet
        Private ReadOnly Row1, Col1, Row2, Col2 As Integer
        Public Property HorizontalAlignment As Object
        Public ReadOnly Borders As New Borders

        Friend Sub New(ByVal sheet As Worksheet, ByVal row1 As Integer, ByVal col1 As Integer, ByVal row2 As Integer, ByVal col2 As Integer)
            Me.Sheet = sheet : Me.Row1 = row1 : Me.Col1 = col1 : Me.Row2 = row2 : Me.Col2 = col2
        End Sub

        ' The cell at RowIndex, ColumnIndex counted from this range's top-left cell; setting it
        ' sets that cell's value.
        Default Public Property Item(ByVal RowIndex As Object, ByVal ColumnIndex As Object) As Object
            Get
                Return New Range(Sheet, Row1 + CInt(RowIndex) - 1, Col1 + CInt(ColumnIndex) - 1, Row1 + CInt(RowIndex) - 1, Col1 + CInt(ColumnIndex) - 1)
            End Get
            Set(ByVal value As Object)
                Sheet.Values(New Point(Col1 + CInt(ColumnIndex) - 1, Row1 + CInt(RowIndex) - 1)) = value
            End Set
        End Property

        ''' <summary>
        ''' On an area this gives only the top-left value; Excel gives a two-dimensional array of
        ''' all its cells.
        ''' </summary>
        Public Property Value As Object
            Get
                Dim v As Object = Nothing
                Sheet.Values.TryGetValue(New Point(Col1, Row1), v)
                Return v
            End Get
            Set(ByVal value As Object)
                For r = Row1 To Row2
                    For c = Col1 To Col2
                        Sheet.Values(New Point(c, r)) = value
                    Next
                Next
            End Set
        End Property

        Public ReadOnly Property EntireColumn As Range
            Get
                Return New Range(Sheet, 1, Col1, Integer.MaxValue, Col2)
            End Get
        End Property

        ' CSV text has no column widths.
        Public Sub AutoFit()
        End Sub
    End Class

    Public Class Borders
        Public Property Weight As Object
    End Class

End Namespace
