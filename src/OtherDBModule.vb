Imports System.Data.OleDb

''' <summary>
''' The data helpers on a database other than the open company one (MainDB, or the new year's
''' file at year end): the caller hands the connection string.
''' </summary>
Module OtherDBModule

    ''' <summary>The table keeps its columns even with no rows.</summary>
    Public Function ViewTableFromOtherDB(ByVal Sql As String, ByVal CnStr As String) As DataTable
        Dim Ds As New DataSet
        Using Da As New OleDbDataAdapter(Sql, CnStr)
            Da.Fill(Ds, "Tbl1")
        End Using
        Return Ds.Tables("Tbl1")
    End Function

    ''' <summary>The first row, or Nothing when there is none.</summary>
    Public Function ViewRecordFromOtherDB(ByVal Sql As String, ByVal CnStr As String) As DataRow
        Dim Dt As DataTable = ViewTableFromOtherDB(Sql, CnStr)
        If Dt.Rows.Count = 0 Then Return Nothing
        Return Dt.Rows(0)
    End Function

    Public Function RowStatusFromOtherDB(ByVal Sql As String, ByVal CnStr As String) As Boolean
        Return ViewTableFromOtherDB(Sql, CnStr).Rows.Count > 0
    End Function

    Public Sub ExecuteCMDfromOtherDB(ByVal Sql As String, ByVal CnStr As String)
        Using Cn As New OleDbConnection(CnStr)
            Cn.Open()
            Using Cmd As New OleDbCommand(Sql, Cn)
                Cmd.ExecuteNonQuery()
            End Using
        End Using
    End Sub

    ''' <summary>Fills the combo's items from column 0, with no placeholder. Nothing is selected.</summary>
    Public Sub AddComboFromOtherDB(ByVal Sql As String, ByVal Cmb As ComboBox, ByVal CnStr As String)
        Dim Dt As DataTable = ViewTableFromOtherDB(Sql, CnStr)
        Cmb.Items.Clear()
        For Each Rw As DataRow In Dt.Rows
            Cmb.Items.Add(Rw(0).ToString)
        Next
    End Sub

End Module
