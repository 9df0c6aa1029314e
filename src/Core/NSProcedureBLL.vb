Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class NSProcedureBLL

        ''' <summary>The doses of a frequency: FMC_DESC and today's FMNTime of each, in order.</summary>
        Public Function GetPrescFreqSubDetails(ByVal fmCode As String) As DataTable
            Return GetTable("SELECT fmc_desc AS ""FMC_DESC"", current_date + fmn_time AS ""FMNTime"" " &
                            "FROM frequency_times WHERE fm_code = @fmCode ORDER BY fmn_slno",
                            New NpgsqlParameter("fmCode", fmCode))
        End Function

    End Class

End Namespace
