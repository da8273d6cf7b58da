Imports System.Configuration
Imports MySqlConnector

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The one connection helper: opens connections from the "CAS" connection string in
    ''' web.config and runs parameterised SQL. Parameters are given as name, value pairs.
    ''' </summary>
    Friend Module Db
        ''' <summary>
        ''' The caller owns the open connection and must dispose it; each overload below that takes
        ''' no connection wraps it in Using.
        ''' </summary>
        Public Function Open() As MySqlConnection
            Dim connection As New MySqlConnection(ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Private Function Command(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal sql As String, ByVal parameters As Object()) As MySqlCommand
            Dim cmd As New MySqlCommand(sql, connection, transaction)
            For i As Integer = 0 To parameters.Length - 1 Step 2
                cmd.Parameters.AddWithValue(CStr(parameters(i)), If(parameters(i + 1), DBNull.Value))
            Next
            Return cmd
        End Function

        ''' <summary>
        ''' The table is filled completely before the Using block closes the connection, so the rows
        ''' stay readable afterwards.
        ''' </summary>
        Public Function Query(ByVal sql As String, ByVal ParamArray parameters As Object()) As DataTable
            Using connection As MySqlConnection = Open()
                Return Query(connection, Nothing, sql, parameters)
            End Using
        End Function

        ''' <summary>
        ''' Runs on the caller's connection and transaction, so it sees rows the same transaction
        ''' has written but not yet committed.
        ''' </summary>
        Public Function Query(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal sql As String, ByVal ParamArray parameters As Object()) As DataTable
            Dim table As New DataTable()
            Using adapter As New MySqlDataAdapter(Command(connection, transaction, sql, parameters))
                adapter.Fill(table)
            End Using
            Return table
        End Function

        ''' <summary>
        ''' Each call runs in its own connection without a transaction, so its effect stands as soon
        ''' as it returns.
        ''' </summary>
        Public Function Execute(ByVal sql As String, ByVal ParamArray parameters As Object()) As Integer
            Using connection As MySqlConnection = Open()
                Return Execute(connection, Nothing, sql, parameters)
            End Using
        End Function

        Public Function Execute(ByVal connection As MySqlConnection, ByVal transaction As MySqlTransaction, ByVal sql As String, ByVal ParamArray parameters As Object()) As Integer
            ' Returns the affected row count; committing is left to whoever owns the transaction.
            Return Command(connection, transaction, sql, parameters).ExecuteNonQuery()
        End Function

        ''' <summary>
        ''' ExecuteScalar gives the first column of the first row, Nothing when there is no row and
        ''' DBNull when that value is NULL.
        ''' </summary>
        Public Function Scalar(ByVal sql As String, ByVal ParamArray parameters As Object()) As Object
            Using connection As MySqlConnection = Open()
                Return Command(connection, Nothing, sql, parameters).ExecuteScalar()
            End Using
        End Function
    End Module
End Namespace
