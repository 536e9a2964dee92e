' Stand-in for the OLE DB provider and the Access database engine, which cannot be had off Windows.
' It is compiled in only there, in place of System.Data.OleDb, and hands the work on to SQLite
' through Mono.Data.Sqlite, with only the members that src/ calls.
Imports System.Data.Common
Imports System.Globalization
Imports System.Text.RegularExpressions
Imports Mono.Data.Sqlite

Namespace Global.System.Data.OleDb

    Friend Class OleDbConnection
        Friend ReadOnly Inner As SqliteConnection

        ''' <summary>
        ''' Opens the file that Data Source names, with its backslashes read as this machine's
        ''' separators; the connection string's other keys have nothing to do here.
        ''' </summary>
        Public Sub New(ByVal connectionString As String)
            Dim keys As New DbConnectionStringBuilder With {.ConnectionString = connectionString}
            Dim path As String = CStr(keys("Data Source")).Replace("\"c, IO.Path.DirectorySeparatorChar)
            Inner = New SqliteConnection("Data Source=" & path & ";FailIfMissing=True")
        End Sub

        Public Sub Open()
            Inner.Open()
        End Sub

        Public Sub Close()
            Inner.Close()
        End Sub

        Public Sub Dispose()
            Inner.Dispose()
        End Sub

        ''' <summary>
        ''' Access returns AutoNumber and Long Integer columns as Integer, SQLite as Long.
        ''' </summary>
        Friend Shared Function AccessValue(ByVal value As Object) As Object
            If TypeOf value Is Long Then Return CInt(value)
            Return value
        End Function

        Friend Shared Function AccessType(ByVal type As Type) As Type
            If type Is GetType(Long) Then Return GetType(Integer)
            Return type
        End Function
    End Class

    Friend Class OleDbCommand
        Friend ReadOnly Inner As SqliteCommand

        Public Sub New(ByVal query As String, ByVal connection As OleDbConnection)
            Inner = New SqliteCommand(WithIsoDates(query), connection.Inner)
        End Sub

        ''' <summary>
        ''' The forms write dates between quotes as Visual Basic's Date-to-String text in the current
        ''' culture, with or without a time. Such text is stored as ISO text, which SQLite returns as
        ''' a Date from a DATETIME column and sorts as a date.
        ''' </summary>
        Private Shared Function WithIsoDates(ByVal query As String) As String
            Return Regex.Replace(query, "'((?:[^']|'')*)'",
                Function(literal As Match)
                    Dim value As Date
                    If Date.TryParseExact(literal.Groups(1).Value, New String() {"G", "d"}, CultureInfo.CurrentCulture, DateTimeStyles.None, value) Then
                        Return "'" & value.ToString("yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) & "'"
                    End If
                    Return literal.Value
                End Function)
        End Function

        Public Function ExecuteReader(ByVal behavior As CommandBehavior) As OleDbDataReader
            Return New OleDbDataReader(Inner.ExecuteReader(behavior))
        End Function

        Public Function ExecuteNonQuery() As Integer
            Return Inner.ExecuteNonQuery()
        End Function

        Public Function ExecuteScalar() As Object
            Return OleDbConnection.AccessValue(Inner.ExecuteScalar())
        End Function

        Public Sub Dispose()
            Inner.Dispose()
        End Sub
    End Class

    Friend Class OleDbDataReader
        Private ReadOnly _inner As SqliteDataReader

        Friend Sub New(ByVal inner As SqliteDataReader)
            _inner = inner
        End Sub

        Public Function Read() As Boolean
            Return _inner.Read()
        End Function

        Default Public ReadOnly Property Item(ByVal name As String) As Object
            Get
                Return OleDbConnection.AccessValue(_inner(name))
            End Get
        End Property

        Default Public ReadOnly Property Item(ByVal ordinal As Integer) As Object
            Get
                Return OleDbConnection.AccessValue(_inner(ordinal))
            End Get
        End Property

        Public Sub Close()
            _inner.Close()
        End Sub
    End Class

    Friend Class OleDbDataAdapter
        Public Property SelectCommand As OleDbCommand

        Public Sub New()
        End Sub

        Public Sub New(ByVal query As String, ByVal connection As OleDbConnection)
            SelectCommand = New OleDbCommand(query, connection)
        End Sub

        Public Function Fill(ByVal table As DataTable) As Integer
            Dim results As New DataTable
            Using adapter As New SqliteDataAdapter(SelectCommand.Inner)
                adapter.Fill(results)
            End Using
            ' SQLite keeps the connection's file open while the command holds its statement, where
            ' Close alone releases an OLE DB connection.
            SelectCommand.Dispose()
            For Each column As DataColumn In results.Columns
                table.Columns.Add(column.ColumnName, OleDbConnection.AccessType(column.DataType))
            Next
            For Each row As DataRow In results.Rows
                table.Rows.Add(row.ItemArray)
            Next
            Return results.Rows.Count
        End Function

        Public Function Fill(ByVal dataSet As DataSet) As Integer
            Dim table As New DataTable("Table")
            dataSet.Tables.Add(table)
            Return Fill(table)
        End Function
    End Class

End Namespace
