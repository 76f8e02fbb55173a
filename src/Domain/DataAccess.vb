Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain

    'The data layer's way to PostgreSQL, through the connection string "SurgeryConsent" of web.config.
    Friend Module DataAccess

        Friend Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("SurgeryConsent").ConnectionString)
            connection.Open()
            Return connection
        End Function

        'The values are the parameters @p0, @p1, ... of the SQL, in their order.
        Friend Function CreateCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            Return command
        End Function

        Friend Function GetDataTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = OpenConnection(), adapter As New NpgsqlDataAdapter(CreateCommand(connection, sql, values))
                adapter.Fill(table)
            End Using
            Return table
        End Function

    End Module

End Namespace
