Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>An inpatient's procedure schedules: listing, saving, stopping and deleting them.</summary>
    Public Class ProcedureScheduleBLL

        ''' <summary>
        ''' Shared head of both schedule lists. It ends with "AND " so each caller appends its own
        ''' date test and ORDER BY. Both date columns are day/month/year text in 12-hour form. The
        ''' end date adds PNN_DAYS whole days to the start: a start at 08:00 AM on day 1 with 3 days
        ''' ends at 08:00 AM on day 4. The inner joins leave out a schedule whose procedure, for
        ''' that hospital, or whose frequency has no row.
        ''' </summary>
        Private Const ScheduleListSql As String =
            "SELECT s.pnc_slno AS ""PNC_SLNO"", s.pr_slno AS ""PR_SLNO"", s.pd_code AS ""PD_CODE"", p.pdc_desc AS ""PDC_DESC"", " &
            "to_char(s.pnd_date_time, 'DD/MM/YYYY HH12:MI AM') AS ""PND_DATE_TIME"", s.pnn_days AS ""PNN_DAYS"", " &
            "s.pnc_completed AS ""PNC_COMPLETED"", s.pnn_givedays AS ""PNN_GIVEDAYS"", f.fmc_desc AS ""FMC_DESC"", s.billed AS ""Billed"", " &
            "to_char(s.pnd_date_time, 'DD/MM/YYYY HH12:MI:SS AM') AS ""ScheduleStartDate"", " &
            "to_char(s.pnd_date_time + s.pnn_days * interval '1 day', 'DD/MM/YYYY HH12:MI:SS AM') AS ""ScheduleEndDate"" " &
            "FROM procedure_schedules s " &
            "JOIN procedures p ON p.pd_code = s.pd_code AND p.mh_code = s.mh_code " &
            "JOIN frequencies f ON f.fm_code = s.fm_code " &
            "WHERE s.ip_no = @ipNo AND "

        ''' <summary>The inpatient's schedules that begin today.</summary>
        Public Function GetProcedureScheduledToday(ByVal ipNo As String) As DataTable
            ' Only the calendar date of the start is compared with the database's current_date, so
            ' today follows the database server's clock. Ordering by start and then by serial
            ' keeps rows with equal starts in a fixed order.
            Return GetTable(ScheduleListSql & "s.pnd_date_time::date = current_date ORDER BY s.pnd_date_time, s.pnc_slno",
                            New NpgsqlParameter("ipNo", ipNo))
        End Function

        ''' <summary>The inpatient's schedules that began before today.</summary>
        Public Function GetPreviousDayProcedureList(ByVal ipNo As String) As DataTable
            ' The test is strictly earlier than today, so this list and today's never share a row;
            ' a schedule that starts after today appears in neither.
            Return GetTable(ScheduleListSql & "s.pnd_date_time::date < current_date ORDER BY s.pnd_date_time, s.pnc_slno",
                            New NpgsqlParameter("ipNo", ipNo))
        End Function

        ''' <summary>Saves every listed procedure's schedule with its dose times: the nurse's own (FreqTime) when set,
        ''' else the frequency's. All or none; false when the database refuses them.</summary>
        Public Function InsertProcedureScheduling(ByVal scheduleList As List(Of ProcedureScheduleDto)) As Boolean
            ' One connection and one transaction cover the whole list. Every schedule and its dose
            ' times are written inside it, and nothing is kept unless Commit is reached.
            Using connection As NpgsqlConnection = OpenConnection(), transaction As NpgsqlTransaction = connection.BeginTransaction()
                Try
                    For Each schedule As ProcedureScheduleDto In scheduleList
                        Dim insert As New NpgsqlCommand(
                            "INSERT INTO procedure_schedules (pr_slno, ip_no, pt_no, do_code, pd_code, mh_code, fm_code, ou_code, lbou_code, " &
                            "user_code, pnd_date_time, pnn_days, pnn_givedays) VALUES (@prSlno, @ipNo, @ptNo, @doCode, @pdCode, @mhCode, " &
                            "@fmCode, @ouCode, @lbouCode, @userCode, @pndDate, @days, @giveDays) RETURNING pnc_slno", connection, transaction)
                        insert.Parameters.AddWithValue("prSlno", schedule.ItemSlno)
                        insert.Parameters.AddWithValue("ipNo", schedule.IP_NO)
                        insert.Parameters.AddWithValue("ptNo", schedule.PatientNo)
                        insert.Parameters.AddWithValue("doCode", schedule.DO_CODE)
                        insert.Parameters.AddWithValue("pdCode", schedule.PD_CODE)
                        insert.Parameters.AddWithValue("mhCode", schedule.MultiHospitalCode)
                        insert.Parameters.AddWithValue("fmCode", schedule.FM_CODE)
                        insert.Parameters.AddWithValue("ouCode", schedule.OU_CODE)
                        insert.Parameters.AddWithValue("lbouCode", schedule.LBOU_CODE)
                        insert.Parameters.AddWithValue("userCode", schedule.UserCode)
                        insert.Parameters.AddWithValue("pndDate", schedule.PND_DATE)
                        insert.Parameters.AddWithValue("days", schedule.PNN_DAYS)
                        insert.Parameters.AddWithValue("giveDays", schedule.PNN_GIVEDAYS)
                        ' RETURNING hands back the new schedule's serial, which the dose-time rows
                        ' below carry as pnc_slno.
                        Dim pncSlno As Integer = CInt(insert.ExecuteScalar())

                        ' The command starts with empty SQL, and the branch below supplies it;
                        ' pncSlno is bound for both forms.
                        Dim times As New NpgsqlCommand("", connection, transaction)
                        times.Parameters.AddWithValue("pncSlno", pncSlno)
                        ' An empty FreqTime list counts the same as none, so the frequency's
                        ' stored times are used.
                        If schedule.FreqTime IsNot Nothing AndAlso schedule.FreqTime.Count > 0 Then
                            ' unnest turns the array into rows, and WITH ORDINALITY numbers them
                            ' from 1 in list order. For example, 07:30 and 21:15 become slots 1
                            ' and 2.
                            times.CommandText = "INSERT INTO procedure_schedule_times (pnc_slno, pst_slno, pst_time) " &
                                                "SELECT @pncSlno, ordinality, dose FROM unnest(@times) WITH ORDINALITY AS t(dose, ordinality)"
                            ' Only the time of day of each DateTime goes into the array; the date
                            ' part is dropped.
                            times.Parameters.AddWithValue("times", schedule.FreqTime.Select(Function(t) t.TimeOfDay).ToArray())
                        Else
                            ' Copies the frequency's slot numbers and times unchanged. A frequency
                            ' with no time rows inserts nothing and raises no error.
                            times.CommandText = "INSERT INTO procedure_schedule_times (pnc_slno, pst_slno, pst_time) " &
                                                "SELECT @pncSlno, fmn_slno, fmn_time FROM frequency_times WHERE fm_code = @fmCode"
                            times.Parameters.AddWithValue("fmCode", schedule.FM_CODE)
                        End If
                        times.ExecuteNonQuery()
                    Next
                    ' Reached only after both inserts of every schedule have succeeded.
                    transaction.Commit()
                    Return True
                Catch ex As PostgresException
                    Return False
                End Try
            End Using
        End Function

        ''' <summary>Marks the schedule stopped.</summary>
        Public Function StopProcedures(ByVal ipNo As String, ByVal pdCode As String, ByVal pncSlno As String, ByVal scheduleDate As String) As Boolean
            ' CInt throws on a non-numeric serial before any SQL runs. The serial must also match
            ' ip_no and pd_code, otherwise nothing changes and the method returns False. 'Y' in
            ' pnc_completed is what the lists return as PNC_COMPLETED.
            Return Execute("UPDATE procedure_schedules SET pnc_completed = 'Y' WHERE pnc_slno = @pncSlno AND ip_no = @ipNo AND pd_code = @pdCode",
                           New NpgsqlParameter("pncSlno", CInt(pncSlno)), New NpgsqlParameter("ipNo", ipNo),
                           New NpgsqlParameter("pdCode", pdCode)) > 0
        End Function

        ''' <summary>Removes a schedule none of whose doses is marked.</summary>
        Public Function DeleteProcedures(ByVal ipNo As String, ByVal pdCode As String, ByVal pncSlno As String, ByVal today As String, ByVal prSlno As String) As Boolean
            ' The NOT EXISTS guard leaves the row in place, and the method returns False, once any
            ' procedure_marking row points at the schedule. All four keys must match as well, and
            ' both serials go through CInt.
            Return Execute("DELETE FROM procedure_schedules s WHERE pnc_slno = @pncSlno AND ip_no = @ipNo AND pd_code = @pdCode " &
                           "AND pr_slno = @prSlno AND NOT EXISTS (SELECT 1 FROM procedure_marking m WHERE m.pnc_slno = s.pnc_slno)",
                           New NpgsqlParameter("pncSlno", CInt(pncSlno)), New NpgsqlParameter("ipNo", ipNo),
                           New NpgsqlParameter("pdCode", pdCode), New NpgsqlParameter("prSlno", CInt(prSlno))) > 0
        End Function

        ''' <summary>True while no dose of the schedule has been marked.</summary>
        Public Function GetIfNotProMarked(ByVal ipNo As String, ByVal pdCode As String, ByVal pncSlno As String) As Boolean
            ' The outer SELECT has no FROM, so it yields exactly one row. A serial that does not
            ' exist, or that belongs to another patient or procedure, therefore reads as not
            ' marked (True).
            Return CBool(GetTable("SELECT NOT EXISTS (SELECT 1 FROM procedure_marking m JOIN procedure_schedules s ON s.pnc_slno = m.pnc_slno " &
                                  "WHERE s.pnc_slno = @pncSlno AND s.ip_no = @ipNo AND s.pd_code = @pdCode)",
                                  New NpgsqlParameter("pncSlno", CInt(pncSlno)), New NpgsqlParameter("ipNo", ipNo),
                                  New NpgsqlParameter("pdCode", pdCode)).Rows(0)(0))
        End Function

        ''' <summary>The procedure as each hospital has it: PD_CODE, PDC_DESC, MH_CODE and its OU_CODE.</summary>
        Public Function GetNurseProceduresbyCode(ByVal pdCode As String) As DataTable
            ' Not filtered by hospital; an unknown code gives an empty table.
            Return GetTable("SELECT pd_code AS ""PD_CODE"", pdc_desc AS ""PDC_DESC"", mh_code AS ""MH_CODE"", ou_code AS ""OU_CODE"" " &
                            "FROM procedures WHERE pd_code = @pdCode", New NpgsqlParameter("pdCode", pdCode))
        End Function

    End Class

End Namespace
