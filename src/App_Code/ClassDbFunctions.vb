Imports Npgsql

''' <summary>
''' Runs SQL on the PostgreSQL database named by the connection string "CAS" in web.config.
''' Values go in as parameters @p0, @p1, ... in the order given.
''' </summary>
Public Class ClassDbFunctions

    Public Function OpenConnection() As NpgsqlConnection
        ' Each call opens a new connection that the caller owns and must dispose. If "CAS" is
        ' missing from the configuration, ConnectionStrings returns Nothing and reading
        ' ConnectionString throws.
        Dim con As New NpgsqlConnection(Configuration.ConfigurationManager.ConnectionStrings("CAS").ConnectionString)
        con.Open()
        Return con
    End Function

    Public Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        ' The connection is disposed when the Using block ends, even on an exception; the
        ' DataTable is already filled by then, so it stays usable.
        Using con As NpgsqlConnection = OpenConnection()
            Return GetDataTable(con, Nothing, sql, values)
        End Using
    End Function

    Public Function GetDataTable(ByVal con As NpgsqlConnection, ByVal tran As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
        Dim dt As New DataTable
        Using cmd As NpgsqlCommand = CreateCommand(con, tran, sql, values), da As New NpgsqlDataAdapter(cmd)
            da.Fill(dt)
        End Using
        Return dt
    End Function

    Public Function GetScalar(ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using con As NpgsqlConnection = OpenConnection()
            Return GetScalar(con, Nothing, sql, values)
        End Using
    End Function

    Public Function GetScalar(ByVal con As NpgsqlConnection, ByVal tran As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As Object
        Using cmd As NpgsqlCommand = CreateCommand(con, tran, sql, values)
            ' Returns the first column of the first row, Nothing when the query returns no rows,
            ' and DBNull.Value when that value is SQL NULL.
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' There is no overload that opens its own connection, so writes run on a caller's connection
    ''' and can share one transaction across several statements.
    ''' </summary>
    Public Function Execute(ByVal con As NpgsqlConnection, ByVal tran As NpgsqlTransaction, ByVal sql As String, ByVal ParamArray values() As Object) As Integer
        Using cmd As NpgsqlCommand = CreateCommand(con, tran, sql, values)
            Return cmd.ExecuteNonQuery()
        End Using
    End Function

    Private Function CreateCommand(ByVal con As NpgsqlConnection, ByVal tran As NpgsqlTransaction, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
        Dim cmd As New NpgsqlCommand(sql, con, tran)
        For i As Integer = 0 To values.Length - 1
            ' Names follow position, so values(0) binds to @p0 and values(1) to @p1. A Nothing
            ' value is sent as DBNull, which the database receives as SQL NULL.
            cmd.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
        Next
        Return cmd
    End Function

End Class
