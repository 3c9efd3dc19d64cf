Imports System.Data.OleDb

''' <summary>
''' GridSet, ExecuteCmd and SaveRecord on the open company database (Cnstr) for SQL that takes its
''' values as positional ? parameters, filled from Values in order.
''' </summary>
Module ParamDBModule

    Private Function Adapter(ByVal Sql As String, ByVal Values() As Object) As OleDbDataAdapter
        Dim Da As New OleDbDataAdapter(Sql, Cnstr)
        For I As Integer = 0 To Values.Length - 1
            Da.SelectCommand.Parameters.AddWithValue("@P" & I, Values(I))
        Next
        Return Da
    End Function

    Public Function GridSetParam(ByVal Sql As String, ByVal ParamArray Values() As Object) As DataTable
        Dim Ds As New DataSet
        Using Da As OleDbDataAdapter = Adapter(Sql, Values)
            Da.Fill(Ds, "Tbl1")
        End Using
        Return Ds.Tables("Tbl1")
    End Function

    Public Sub ExecuteCmdParam(ByVal Sql As String, ByVal ParamArray Values() As Object)
        Using Cn As New OleDbConnection(Cnstr)
            Cn.Open()
            Using Cmd As New OleDbCommand(Sql, Cn)
                For I As Integer = 0 To Values.Length - 1
                    Cmd.Parameters.AddWithValue("@P" & I, Values(I))
                Next
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>As SaveRecord: a new row, or the first row selected, filled by the form's SaveTable(TableNo).</summary>
    Public Sub SaveRecordParam(ByVal Sql As String, ByVal IsUpdate As Boolean, ByVal TableNo As Integer, ByVal Frm As Form, ByVal ParamArray Values() As Object)
        Dim Ds As New DataSet
        Using Da As OleDbDataAdapter = Adapter(Sql, Values)
            Dim Cb As New OleDbCommandBuilder(Da)
            Da.Fill(Ds, "Tbl1")
            Dim Tbl As DataTable = Ds.Tables("Tbl1")
            Dim Rw As DataRow = If(IsUpdate, Tbl.Rows(0), Tbl.NewRow)
            CallByName(Frm, "SaveTable" & TableNo, CallType.Method, Rw)
            If Not IsUpdate Then Tbl.Rows.Add(Rw)
            Da.Update(Ds, "Tbl1")
        End Using
    End Sub

End Module
