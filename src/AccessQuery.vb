Imports System.Data.OleDb

''' <summary>
''' Each shared helper opens its own OleDb connection from AppGlobal.connectionString for a single
''' query, and any exception is rethrown unchanged to the caller after the Finally cleanup runs.
''' </summary>
Class AccessQuery

    ''' <summary>
    ''' The connection is still open when the reader is returned. CommandBehavior.CloseConnection
    ''' ties it to the reader, so the caller must close the reader to release the connection.
    ''' </summary>
    Public Shared Function ExecuteQuery(ByVal query As String) As OleDbDataReader
        'This function returns an OleDbDataReader

        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)

        Dim sqlCommand As New OleDbCommand(query, sqlConnection)
        Dim sqlReader As OleDbDataReader

        Try
            sqlConnection.Open()
            sqlReader = sqlCommand.ExecuteReader(CommandBehavior.CloseConnection)

            Return sqlReader

        Catch ex As Exception
            sqlConnection.Close()
            Throw

        Finally
            ' Only the command is disposed here, which leaves the connection's lifetime to the
            ' returned reader.
            sqlCommand.Dispose()
            sqlCommand = Nothing

        End Try

    End Function
    ''' <summary>
    ''' The connection is opened, used once and closed in Finally, whether the statement succeeds or
    ''' throws.
    ''' </summary>
    Public Shared Sub ExecuteNonQuery(ByVal query As String)
        'This function used for UPDATE, DELETE & INSERT statements

        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)
        Dim sqlCommand As New OleDbCommand(query, sqlConnection)

        Try
            sqlConnection.Open()
            sqlCommand.ExecuteNonQuery()

        Catch ex As Exception
            Throw

        Finally
            sqlCommand.Dispose()
            sqlCommand = Nothing

            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlConnection = Nothing

        End Try

    End Sub
    ''' <summary>
    ''' The result is an Object: Nothing when the query returns no rows, and DBNull.Value when the
    ''' first column of the first row is null.
    ''' </summary>
    Public Shared Function ExecuteScalar(ByVal query As String)
        'returns only the first column of the first row in the result set.
        'usefule for getting prefery settings and getting aggregate totals

        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)
        Dim sqlCommand As New OleDbCommand(query, sqlConnection)

        Try
            sqlConnection.Open()

            ' The returned value is read before Finally runs, so closing the connection afterwards
            ' does not affect it.
            Return sqlCommand.ExecuteScalar()

        Catch ex As Exception
            Throw

        Finally
            sqlCommand.Dispose()
            sqlCommand = Nothing

            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlConnection = Nothing

        End Try

    End Function


    ''' <summary>
    ''' Fill leaves an already open connection open, so the connection is opened before Fill and
    ''' closed in Finally.
    ''' </summary>
    Public Shared Function ExecuteDataTable(ByVal query As String) As DataTable
        'returns the whole result set as a DataTable

        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)
        Dim SqlDataAdapter As New OleDbDataAdapter(query, sqlConnection)
        Dim DataTable As New DataTable

        Try
            sqlConnection.Open()
            SqlDataAdapter.Fill(DataTable)

            Return DataTable

        Catch ex As Exception
            Throw

        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlConnection = Nothing

        End Try

    End Function

    ''' <summary>
    ''' Fill adds one table to the DataSet for each result set the query returns.
    ''' </summary>
    Public Shared Function ExecuteDataSet(ByVal query As String) As DataSet
        'returns the whole result set as a DataSet

        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)
        Dim SqlDataAdapter As New OleDbDataAdapter(query, sqlConnection)
        Dim DataSet As New DataSet

        Try
            sqlConnection.Open()
            SqlDataAdapter.Fill(DataSet)

            Return DataSet

        Catch ex As Exception
            Throw

        Finally
            sqlConnection.Close()
            sqlConnection.Dispose()
            sqlConnection = Nothing

        End Try


    End Function

    ''' <summary>
    ''' The connection is opened and left open on the adapter's SelectCommand, so whoever uses the
    ''' adapter owns closing that connection.
    ''' </summary>
    Public Shared Function ExecuteDataAdapter(ByVal query As String) As OleDbDataAdapter
        'Returns a DataAdpater
        Dim sqlConnection As New OleDbConnection(AppGlobal.connectionString)
        Dim sqlCommand As New OleDbCommand(query, sqlConnection)
        Dim SqlDataAdapter As New OleDbDataAdapter()
        Try
            sqlConnection.Open()
            SqlDataAdapter.SelectCommand = sqlCommand
            Return SqlDataAdapter
        Catch ex As Exception
            Throw
        End Try

    End Function

End Class
