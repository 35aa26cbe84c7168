Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Runs SQL on the lab database (connection string LabDb); values go in as @p0, @p1, ...</summary>
    Friend Module Database

        ''' <summary>
        ''' The caller owns the opened connection and must dispose it; the connection string is read
        ''' from configuration again on each call.
        ''' </summary>
        Public Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("LabDb").ConnectionString)
            connection.Open()
            Return connection
        End Function

        Public Function NewCommand(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim command As New NpgsqlCommand(sql, connection)
            For index As Integer = 0 To values.Length - 1
                ' Each value is named by its array position, so values(i) fills @pi in the SQL; a
                ' Nothing value goes as DBNull and so becomes SQL NULL. For example, {"B1",
                ' Nothing} binds @p0 = 'B1' and @p1 = NULL.
                command.Parameters.AddWithValue("p" & index, If(values(index), DBNull.Value))
            Next
            Return command
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' Load copies every row before the reader and then the connection are disposed, so the
            ' returned table no longer needs the database.
            Using connection As NpgsqlConnection = OpenConnection(), reader As NpgsqlDataReader = NewCommand(connection, sql, values).ExecuteReader()
                table.Load(reader)
            End Using
            Return table
        End Function

    End Module

End Namespace
