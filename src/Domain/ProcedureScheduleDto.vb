Namespace Cylaza.Mediware.CAS.Domain

    ''' <summary>One procedure of the nurse's list, as it is scheduled for an inpatient.</summary>
    Public Class ProcedureScheduleDto
        ''' <summary>
        ''' The code of the procedure being scheduled; InsertProcedureScheduling writes it, like the
        ''' other properties, into its own procedure_schedules column.
        ''' </summary>
        Public Property DO_CODE As String
        Public Property IP_NO As String
        Public Property PatientNo As String
        Public Property UserCode As String
        Public Property OU_CODE As String
        Public Property LBOU_CODE As String
        Public Property MultiHospitalCode As String
        Public Property ScheduleDate As DateTime
        ''' <summary>
        ''' Stored as pnd_date_time, the start that decides whether the schedule shows in today's
        ''' list or the earlier one.
        ''' </summary>
        Public Property PND_DATE As DateTime
        Public Property PNN_GIVEDAYS As Integer
        Public Property PD_CODE As String
        ''' <summary>
        ''' Stored as pr_slno.
        ''' </summary>
        Public Property ItemSlno As Integer
        Public Property FM_CODE As String
        Public Property PNN_DAYS As Integer
        ''' <summary>
        ''' Dose times the nurse set. Only their time of day is saved, in list order. Nothing or an
        ''' empty list means the frequency's own times are used.
        ''' </summary>
        Public Property FreqTime As List(Of DateTime)
    End Class

End Namespace
