' Stand-in for the outside helper library HPLib (its DBHandel module): data helpers on the open
' company database (Cnstr), form helpers, grid totals, export and amount in words. Only the
' members the project calls, working through the OleDb classes.
Imports System.Data.OleDb

Namespace Global.HPLib

    Public Module DBHandel

        Public Enum Country
            India
        End Enum

        ' OleDb connection string of the open company-year database.
        Public Cnstr As String

        ' Runs a SELECT; the table keeps its columns even with no rows.
        Public Function GridSet(ByVal Sql As String) As DataTable
            Dim Ds As New DataSet
            Using Da As New OleDbDataAdapter(Sql, Cnstr)
                Da.Fill(Ds, "Tbl1")
            End Using
            Return Ds.Tables("Tbl1")
        End Function

        ' The first row, or Nothing when there is none. A statement that fails also gives Nothing,
        ' so that callers test IsNothing only (a print path hands it a broken statement and goes on).
        Public Function ViewRecord(ByVal Sql As String) As DataRow
            Try
                Dim Dt As DataTable = GridSet(Sql)
                If Dt.Rows.Count > 0 Then Return Dt.Rows(0)
            Catch ex As Exception
            End Try
            Return Nothing
        End Function

        ' The first column of the first row as text; "" for no row or NULL.
        Public Function ViewSingleRecord(ByVal Sql As String) As String
            Dim Dt As DataTable = GridSet(Sql)
            If Dt.Rows.Count = 0 OrElse IsDBNull(Dt.Rows(0)(0)) Then Return ""
            Return Dt.Rows(0)(0).ToString
        End Function

        ' Sql is "Select Max(col) from T [where ...]"; gives Max + 1, or 1 on an empty table.
        Public Function NextNo(ByVal Sql As String) As Integer
            Return CInt(Val(ViewSingleRecord(Sql))) + 1
        End Function

        Public Function RowStatus(ByVal Sql As String) As Boolean
            Return GridSet(Sql).Rows.Count > 0
        End Function

        Public Sub ExecuteCmd(ByVal Sql As String)
            Using Cn As New OleDbConnection(Cnstr)
                Cn.Open()
                Using Cmd As New OleDbCommand(Sql, Cn)
                    Cmd.ExecuteNonQuery()
                End Using
            End Using
        End Sub

        ' Fills the combo's items from column 0, after FirstItem when that is not empty. Nothing is
        ' selected.
        Public Sub AddCombo(ByVal Sql As String, ByVal Cmb As ComboBox, ByVal FirstItem As String)
            Dim Dt As DataTable = GridSet(Sql)
            Cmb.Items.Clear()
            If FirstItem <> "" Then Cmb.Items.Add(FirstItem)
            For Each Rw As DataRow In Dt.Rows
                Cmb.Items.Add(Rw(0).ToString)
            Next
        End Sub

        ' Writes one row of the table Sql selects: a new row (IsUpdate False) or the first row
        ' selected (IsUpdate True), filled by the form's Public Sub SaveTable<TableNo>(RW As DataRow).
        ' No connection is held while SaveTable runs, so it may read and write the database itself.
        Public Sub SaveRecord(ByVal Sql As String, ByVal IsUpdate As Boolean, ByVal TableNo As Integer, ByVal Frm As Form)
            Dim Ds As New DataSet
            Using Da As New OleDbDataAdapter(Sql, Cnstr)
                Dim Cb As New OleDbCommandBuilder(Da)
                Da.Fill(Ds, "Tbl1")
                Dim Tbl As DataTable = Ds.Tables("Tbl1")
                Dim Rw As DataRow = If(IsUpdate, Tbl.Rows(0), Tbl.NewRow)
                CallByName(Frm, "SaveTable" & TableNo, CallType.Method, Rw)
                If Not IsUpdate Then Tbl.Rows.Add(Rw)
                Da.Update(Ds, "Tbl1")
            End Using
        End Sub

        ' Blanks the text boxes and combo boxes directly inside Container; combo items are kept.
        Public Sub ClearForm(ByVal Container As Control)
            For Each C As Control In Container.Controls
                If TypeOf C Is TextBoxBase Then
                    C.Text = ""
                ElseIf TypeOf C Is ComboBox Then
                    CType(C, ComboBox).SelectedIndex = -1
                    C.Text = ""
                End If
            Next
        End Sub

        ' True when a text or combo box directly inside Container has a Tag (its caption) and no
        ' text; each such box gets an error on Ep.
        Public Function CheckError(ByVal Ep As ErrorProvider, ByVal Container As Control) As Boolean
            Dim Found As Boolean = False
            For Each C As Control In Container.Controls
                If (TypeOf C Is TextBoxBase OrElse TypeOf C Is ComboBox) AndAlso C.Tag IsNot Nothing AndAlso C.Tag.ToString <> "" Then
                    If C.Text.Trim <> "" Then
                        Ep.SetError(C, "")
                    Else
                        Ep.SetError(C, C.Tag.ToString & " can not be empty")
                        If Not Found Then C.Focus()
                        Found = True
                    End If
                End If
            Next
            Return Found
        End Function

        ' Writes the grid, under its title, to Reports\<Title>.xls beside the program and tells
        ' where. Mode (1 portrait, 2 landscape) has no meaning for the file written here.
        Public Sub DGVToExcel(ByVal Dgv As DataGridView, ByVal Title As String, ByVal Mode As Integer)
            Dim Xl As New Microsoft.Office.Interop.Excel.Application
            Dim Wb As Microsoft.Office.Interop.Excel.Workbook = Xl.Workbooks.Add
            Dim Ws As Microsoft.Office.Interop.Excel.Worksheet = Wb.Sheets(1)
            Ws.Cells(1, 1) = Title
            For C As Integer = 0 To Dgv.Columns.Count - 1
                Ws.Cells(2, C + 1) = Dgv.Columns(C).HeaderText
                For R As Integer = 0 To Dgv.Rows.Count - 1
                    If Not Dgv.Rows(R).IsNewRow Then Ws.Cells(R + 3, C + 1) = Dgv.Rows(R).Cells(C).Value
                Next
            Next
            Dim Folder As String = IO.Path.Combine(Application.StartupPath, "Reports")
            IO.Directory.CreateDirectory(Folder)
            Dim FileName As String = IO.Path.Combine(Folder, String.Join("_", Title.Split(IO.Path.GetInvalidFileNameChars())) & ".xls")
            Wb.SaveAs(FileName)
            Wb.Close()
            MsgBox("Saved to " & FileName, MsgBoxStyle.Information)
        End Sub

        Public Function GetColumnTotal(ByVal Dgv As DataGridView, ByVal ColIndex As Integer) As Double
            Dim Total As Double = 0
            For Each R As DataGridViewRow In Dgv.Rows
                If IsNumeric(R.Cells(ColIndex).Value) Then Total += CDbl(R.Cells(ColIndex).Value)
            Next
            Return Total
        End Function

        ' Shows the total of the selected cells.
        Public Sub GetSelectedTotal(ByVal Dgv As DataGridView)
            Dim Total As Double = 0
            For Each Cell As DataGridViewCell In Dgv.SelectedCells
                If IsNumeric(Cell.Value) Then Total += CDbl(Cell.Value)
            Next
            MsgBox("Total: " & Format(Total, "0.00"), MsgBoxStyle.Information)
        End Sub

        ' Indian style (crore, lakh): "Rupees ... and ... Paise Only", the currency word and "Only"
        ' as the two flags ask.
        Public Function AmountInWords(ByVal Amount As Double, ByVal Cntry As Country, ByVal Currency As Boolean, ByVal Only As Boolean) As String
            Dim AllPaise As Long = CLng(Math.Round(Math.Abs(Amount) * 100))
            Dim Words As String = NumberInWords(AllPaise \ 100)
            If Words = "" Then Words = "Zero"
            If AllPaise Mod 100 > 0 Then Words &= " and " & NumberInWords(AllPaise Mod 100) & " Paise"
            If Currency Then Words = "Rupees " & Words
            If Only Then Words &= " Only"
            Return Words
        End Function

        Private ReadOnly Units As String() = {"", "One", "Two", "Three", "Four", "Five", "Six", "Seven", "Eight", "Nine", "Ten",
            "Eleven", "Twelve", "Thirteen", "Fourteen", "Fifteen", "Sixteen", "Seventeen", "Eighteen", "Nineteen"}
        Private ReadOnly Tens As String() = {"", "", "Twenty", "Thirty", "Forty", "Fifty", "Sixty", "Seventy", "Eighty", "Ninety"}

        Private Function NumberInWords(ByVal N As Long) As String
            If N >= 10000000 Then Return (NumberInWords(N \ 10000000) & " Crore " & NumberInWords(N Mod 10000000)).Trim
            If N >= 100000 Then Return (NumberInWords(N \ 100000) & " Lakh " & NumberInWords(N Mod 100000)).Trim
            If N >= 1000 Then Return (NumberInWords(N \ 1000) & " Thousand " & NumberInWords(N Mod 1000)).Trim
            If N >= 100 Then Return (Units(CInt(N \ 100)) & " Hundred " & NumberInWords(N Mod 100)).Trim
            If N >= 20 Then Return (Tens(CInt(N \ 10)) & " " & Units(CInt(N Mod 10))).Trim
            Return Units(CInt(N))
        End Function

    End Module

End Namespace
