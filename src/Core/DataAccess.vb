Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>
    ''' The BLL classes' way to the database named by the site's connection string "Mediware".
    ''' </summary>
    Friend Class DataAccess
        Friend Shared Function Open() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("Mediware").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Runs the query with the values as parameters @p0, @p1 and so on.
        ''' </summary>
        Friend Shared Function Command(ByVal connection As NpgsqlConnection, ByVal sql As String, ByVal ParamArray values() As Object) As NpgsqlCommand
            Dim cmd As New NpgsqlCommand(sql, connection)
            For index As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & index, If(values(index), DBNull.Value))
            Next
            Return cmd
        End Function

        Friend Shared Function GetTable(ByVal sql As String, ByVal ParamArray values() As Object) As DataTable
            Dim table As New DataTable
            Using connection As NpgsqlConnection = Open()
                Using adapter As New NpgsqlDataAdapter(Command(connection, sql, values))
                    adapter.Fill(table)
                End Using
            End Using
            Return table
        End Function
    End Class
End Namespace
