Imports System.IO
Imports Npgsql
Imports Xunit

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>The tests' own access to the site's database: a fresh schema and seed, and plain queries.</summary>
Public Module Database
    ''' <summary>
    ''' Read once when the module is first used, under the same connection-string name that
    ''' DataAccess uses.
    ''' </summary>
    Private ReadOnly ConnectionString As String = Configuration.ConfigurationManager.ConnectionStrings("NursingStation").ConnectionString

    ''' <summary>
    ''' PageJobTests calls this from its constructor, so each test starts from the same rows. The
    ''' assembly attribute above stops tests from running in parallel and reseeding under one
    ''' another.
    ''' </summary>
    Public Sub Reseed()
        Dim folder As New DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        ' Climbs up from the output folder until it finds db/schema.sql. If none exists, Parent
        ' runs out and the loop throws.
        Do Until File.Exists(Path.Combine(folder.FullName, "db", "schema.sql"))
            folder = folder.Parent
        Loop
        Using connection As New NpgsqlConnection(ConnectionString)
            connection.Open()
            For Each script As String In {"schema.sql", "seed.sql"}
                ' Each script runs as one command, schema first so that seed finds its tables. The
                ' prefix hides notices below warning level.
                Using command As New NpgsqlCommand("SET client_min_messages = warning;" & File.ReadAllText(Path.Combine(folder.FullName, "db", script)), connection)
                    command.ExecuteNonQuery()
                End Using
            Next
        End Using
    End Sub

    ''' <summary>
    ''' Opens its own connection for each call. Returns the first column of the first row, or
    ''' Nothing when there are no rows.
    ''' </summary>
    Public Function Scalar(ByVal sql As String) As Object
        Using connection As New NpgsqlConnection(ConnectionString), command As New NpgsqlCommand(sql, connection)
            connection.Open()
            Return command.ExecuteScalar()
        End Using
    End Function
End Module
