Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' Runs SQL on the database of the "Mediware" connection string. The values are passed as the
    ''' parameters @p0, @p1, ... in their order; Nothing is passed as NULL.
    ''' </summary>
    Friend Module DataAccess
        Private Function CreateCommand(ByVal sql As String, ByVal values() As Object) As NpgsqlCommand
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Mediware").ConnectionString)
            Dim command As New NpgsqlCommand(sql, connection)
            For i As Integer = 0 To values.Length - 1
                ' Nothing is replaced by DBNull.Value, which the provider sends as SQL NULL.
                command.Parameters.AddWithValue("p" & i, If(values(i), DBNull.Value))
            Next
            connection.Open()
            Return command
        End Function

        Public Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            ' The connection is disposed here as well as the command, because disposing a command
            ' does not close its connection.
            Using command As NpgsqlCommand = CreateCommand(sql, values), connection As NpgsqlConnection = command.Connection
                Using adapter As New NpgsqlDataAdapter(command)
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function

        Public Function GetValue(ByVal sql As String, ByVal ParamArray values() As Object) As Object
            Using command As NpgsqlCommand = CreateCommand(sql, values), connection As NpgsqlConnection = command.Connection
                ' ExecuteScalar gives the first column of the first row. For INSERT ... RETURNING,
                ' that is the returned pt_no, and for count(*) it is a bigint, which arrives as
                ' Long.
                Return command.ExecuteScalar()
            End Using
        End Function
    End Module
End Namespace
