Imports Cylaza.Mediware.CAS.Core
Imports Cylaza.Mediware.CAS.Domain
Imports Xunit

''' <summary>The scheduling rules that the page's jobs rest on, against the database.</summary>
Public Class ScheduleRuleTests

    ''' <summary>
    ''' xUnit creates a new instance for each test, so every test starts from the reseeded rows that
    ''' the counts below rely on.
    ''' </summary>
    Public Sub New()
        Reseed()
    End Sub

    <Fact>
    Public Sub AListIsSavedWholeOrNotAtAll()
        Dim good As ProcedureScheduleDto = Schedule("PD004", "OU01")
        Dim unknownOutlet As ProcedureScheduleDto = Schedule("PD005", "OU99")

        ' The second entry names outlet OU99, so the insert fails and the call for the whole list
        ' returns False.
        Assert.False(New ProcedureScheduleBLL().InsertProcedureScheduling(New List(Of ProcedureScheduleDto) From {good, unknownOutlet}))

        ' Three rows are the seeded schedules, so the good entry was not kept either.
        Assert.Equal(3L, Scalar("SELECT count(*) FROM procedure_schedules"))
    End Sub

    <Fact>
    Public Sub AScheduleWithAMarkedDoseIsNotDeleted()
        Dim bll As New ProcedureScheduleBLL()

        Assert.False(bll.DeleteProcedures("IP0001", "PD003", "2", Date.Now.ToString("dd/MM/yyyy"), "1"))

        Assert.Equal(1L, Scalar("SELECT count(*) FROM procedure_schedules WHERE pnc_slno = 2"))
        ' The same call succeeds for serial 1, so the refusal above comes from that schedule.
        Assert.True(bll.DeleteProcedures("IP0001", "PD001", "1", Date.Now.ToString("dd/MM/yyyy"), "1"))
    End Sub

    ''' <summary>
    ''' Only the procedure and the LBOU_CODE outlet vary; both dates are today at 10:00.
    ''' </summary>
    Private Shared Function Schedule(ByVal pdCode As String, ByVal outlet As String) As ProcedureScheduleDto
        Return New ProcedureScheduleDto With {.IP_NO = "IP0001", .PatientNo = "PT0001", .DO_CODE = "DR001", .UserCode = "N001", .OU_CODE = "OU01",
            .LBOU_CODE = outlet, .MultiHospitalCode = "H01", .PD_CODE = pdCode, .FM_CODE = "F01", .ItemSlno = 1, .PNN_DAYS = 1,
            .PND_DATE = Date.Today.AddHours(10), .ScheduleDate = Date.Today.AddHours(10)}
    End Function

End Class
