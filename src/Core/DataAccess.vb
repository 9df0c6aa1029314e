Imports System.Configuration
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Runs parameterised SQL against the nursing-station database that web.config names.</summary>
    Friend Module DataAccess

        ''' <summary>
        ''' Opens a new connection on every call from the NursingStation connection string. The
        ''' caller owns it and must dispose it, as the Using blocks in GetTable, Execute and
        ''' InsertProcedureScheduling do.
        ''' </summary>
        Function OpenConnection() As NpgsqlConnection
            Dim connection As New NpgsqlConnection(ConfigurationManager.ConnectionStrings("NursingStation").ConnectionString)
            connection.Open()
            Return connection
        End Function

        ''' <summary>
        ''' Loads every row into the DataTable before the Using blocks close the connection, so
        ''' callers can read the table afterwards. Parameters are added as given, so their names
        ''' must match the @ names in the SQL.
        ''' </summary>
        Function GetTable(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As DataTable
            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Dim table As New DataTable
                Using reader As NpgsqlDataReader = command.ExecuteReader()
                    table.Load(reader)
                End Using
                Return table
            End Using
        End Function

        ''' <summary>
        ''' Returns the number of rows the statement changed; the schedule methods treat a count
        ''' above zero as success.
        ''' </summary>
        Function Execute(ByVal sql As String, ByVal ParamArray parameters() As NpgsqlParameter) As Integer
            Using connection As NpgsqlConnection = OpenConnection(), command As New NpgsqlCommand(sql, connection)
                command.Parameters.AddRange(parameters)
                Return command.ExecuteNonQuery()
            End Using
        End Function

    End Module

End Namespace
