' Stand-in for the Access database engine (ACE) with its OleDb provider (System.Data.OleDb,
' Microsoft.ACE.OLEDB.12.0). Here an .accdb file is an SQLite database file, reached through
' Mono.Data.Sqlite. Only the types and members the project calls.
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Public Class OleDbConnection
        Implements IDisposable
        Friend ReadOnly Inner As SqliteConnection

        Public Sub New(ByVal connectionString As String)
            Inner = New SqliteConnection(AccessSql.SqliteConnectionString(connectionString))
        End Sub

        Public ReadOnly Property State As ConnectionState
            Get
                Return Inner.State
            End Get
        End Property

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub

        Public Shared Sub ReleaseObjectPool()
            SqliteConnection.ClearAllPools()
        End Sub
    End Class

    Public Class OleDbCommand
        Implements IDisposable
        Friend ReadOnly Inner As SqliteCommand
        Private ReadOnly Cn As OleDbConnection
        Private ReadOnly Params As OleDbParameterCollection

        Public Sub New(ByVal cmdText As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(AccessSql.ToSqlite(cmdText), connection.Inner)
            Cn = connection
            Params = New OleDbParameterCollection(Inner.Parameters)
        End Sub

        Public ReadOnly Property Connection As OleDbConnection
            Get
                Return Cn
            End Get
        End Property

        Public ReadOnly Property Parameters As OleDbParameterCollection
            Get
                Return Params
            End Get
        End Property

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteReader() As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader())
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
        End Sub
    End Class

    ' Positional "?" placeholders are bound in the order the parameters are added; the names are
    ' not matched, as with OleDb.
    Public Class OleDbParameterCollection
        Private ReadOnly Inner As SqliteParameterCollection

        Friend Sub New(ByVal inner As SqliteParameterCollection)
            Me.Inner = inner
        End Sub

        Public Function Add(ByVal name As String, ByVal type As OleDbType) As SqliteParameter
            Return Inner.Add(name, CType(CInt(type), DbType))
        End Function

        Public Function AddWithValue(ByVal name As String, ByVal value As Object) As SqliteParameter
            Return Inner.AddWithValue(name, value)
        End Function
    End Class

    ' The values are those of the matching DbType.
    Public Enum OleDbType
        VarWChar = DbType.String
        [Date] = DbType.DateTime
        [Integer] = DbType.Int32
    End Enum

    Public Class OleDbDataReader
        Private ReadOnly Inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            Me.Inner = inner
        End Sub

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return Inner(ordinal)
            End Get
        End Property

        Public Function Read() As Boolean
            Return Inner.Read()
        End Function

        Public Sub Close()
            Inner.Close()
        End Sub
    End Class

    Public Class OleDbDataAdapter
        Implements IDisposable
        Friend ReadOnly Inner As SqliteDataAdapter
        Private ReadOnly SelectCmd As OleDbCommand

        Public Sub New(ByVal selectCommandText As String, ByVal selectConnectionString As String)
            SelectCmd = New OleDbCommand(selectCommandText, New OleDbConnection(selectConnectionString))
            Inner = New SqliteDataAdapter(SelectCmd.Inner)
        End Sub

        Public ReadOnly Property SelectCommand As OleDbCommand
            Get
                Return SelectCmd
            End Get
        End Property

        ' Mono.Data.Sqlite types a computed column (no declared type) from its first row, so a
        ' column whose first value is 0 turns 60.75 into 61. Such a column is Double when any of
        ' its values is not whole: the table is made again with that type and filled again.
        Public Function Fill(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Fill = Inner.Fill(dataSet, srcTable)
            Dim T As DataTable = dataSet.Tables(srcTable)
            If Not T.Columns.Cast(Of DataColumn).Any(Function(C) C.DataType Is GetType(Long)) Then Return Fill
            Dim Cols As New List(Of Integer)
            SelectCmd.Connection.Open()
            Using R As SqliteDataReader = SelectCmd.Inner.ExecuteReader()
                While R.Read()
                    For I As Integer = 0 To R.FieldCount - 1
                        If T.Columns(I).DataType Is GetType(Long) AndAlso TypeOf R(I) Is Double AndAlso R(I) <> Math.Floor(R(I)) AndAlso Not Cols.Contains(I) Then Cols.Add(I)
                    Next
                End While
            End Using
            SelectCmd.Connection.Close()
            If Cols.Count = 0 Then Return Fill
            dataSet.Tables.Remove(T)
            T = T.Clone()
            For Each I As Integer In Cols
                T.Columns(I).DataType = GetType(Double)
            Next
            dataSet.Tables.Add(T)
            Return Inner.Fill(dataSet, srcTable)
        End Function

        Public Function Update(ByVal dataSet As DataSet, ByVal srcTable As String) As Integer
            Return Inner.Update(dataSet, srcTable)
        End Function

        Public Sub Dispose() Implements IDisposable.Dispose
            Inner.Dispose()
            SelectCmd.Connection.Dispose()
        End Sub
    End Class

    Public Class OleDbCommandBuilder
        Private ReadOnly Inner As SqliteCommandBuilder

        Public Sub New(ByVal adapter As OleDbDataAdapter)
            Inner = New SqliteCommandBuilder(adapter.Inner)
            ' Rows are found again by their key alone (dates and REAL values are not compared back).
            Inner.ConflictOption = ConflictOption.OverwriteChanges
        End Sub
    End Class

End Namespace
