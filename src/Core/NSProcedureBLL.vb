Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    Public Class NSProcedureBLL

        ''' <summary>The doses of a frequency: FMC_DESC and today's FMNTime of each, in order.</summary>
        Public Function GetPrescFreqSubDetails(ByVal fmCode As String) As DataTable
            Return GetTable("SELECT fmc_desc AS ""FMC_DESC"", current_date + fmn_time AS ""FMNTime"" " &
                            "FROM frequency_times WHERE fm_code = @fmCode ORDER BY fmn_slno",
                            New NpgsqlParameter("fmCode", fmCode))
        End Function

        ''' <summary>The hospital's procedures whose name holds the typed text: PD_CODE, PDC_DESC.</summary>
        Public Function GetProcedureList(ByVal hoCode As String, ByVal searchText As String) As DataTable
            Return GetTable("SELECT pd_code AS ""PD_CODE"", pdc_desc AS ""PDC_DESC"" FROM procedures " &
                            "WHERE mh_code = @hoCode AND pdc_desc ILIKE '%' || @searchText || '%' ORDER BY pdc_desc",
                            New NpgsqlParameter("hoCode", hoCode), New NpgsqlParameter("searchText", searchText))
        End Function

        ''' <summary>The frequencies whose name holds the typed text: FM_CODE, FMC_DESC.</summary>
        Public Function GetFrequencyList(ByVal searchText As String) As DataTable
            Return GetTable("SELECT fm_code AS ""FM_CODE"", fmc_desc AS ""FMC_DESC"" FROM frequencies " &
                            "WHERE fmc_desc ILIKE '%' || @searchText || '%' ORDER BY fm_code",
                            New NpgsqlParameter("searchText", searchText))
        End Function

    End Class

End Namespace
