Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class NurseStationBLL

        ''' <summary>The outlets (OU_CODE, OUC_DESC); an empty code lists them all.</summary>
        Public Function GetAllOutLets(ByVal ouCode As String) As DataTable
            ' An empty ouCode makes @ouCode = '' true for every row, so every outlet comes back.
            ' Any other code returns only the rows with that code, sorted by name.
            Return GetTable("SELECT ou_code AS ""OU_CODE"", ouc_desc AS ""OUC_DESC"" FROM outlets " &
                            "WHERE @ouCode = '' OR ou_code = @ouCode ORDER BY ouc_desc",
                            New NpgsqlParameter("ouCode", ouCode))
        End Function

    End Class

End Namespace
