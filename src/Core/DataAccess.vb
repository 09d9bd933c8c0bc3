Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    ''' <summary>Runs the BLLs' queries on the database of the connection string InsuranceDb.</summary>
    Friend Module DataAccess
        Friend Function GetDataTable(ByVal command As NpgsqlCommand) As DataTable
            ' Each call opens its own connection, which the Using disposes; the command is
            ' attached to it here, so callers build commands without a connection.
            Using connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("InsuranceDb").ConnectionString)
                command.Connection = connection
                Dim dt As New DataTable
                Using adapter As New NpgsqlDataAdapter(command)
                    ' Fill opens the closed connection for the query and closes it again, so no
                    ' explicit Open is needed.
                    adapter.Fill(dt)
                End Using
                Return dt
            End Using
        End Function
    End Module
End Namespace
