Imports System.Globalization
Imports Xunit

''' <summary>The nurse's jobs on the running page, each through full postbacks as a browser sends them.</summary>
Public Class PageJobTests

    ''' <summary>
    ''' xUnit builds a new instance for every test, so the database is reseeded before each one.
    ''' </summary>
    Public Sub New()
        Reseed()
    End Sub

    <Fact>
    Public Sub OpeningThePageShowsOutletsAndBothSchedulesWithTheirButtons()
        ' The sign-in post redirects back to the page, so Html and Fields already hold it.
        Dim page As New PageSession()

        Assert.Contains("<option value=""OU04"">Wound Care Unit</option>", page.Html)
        ' Row finds the row by its hidden description field and returns the markup up to the row's
        ' end.
        Dim today As String = page.Row("rptr_TableScheduledToday", "Nebulization")
        Assert.Contains("ExtrFoodBtnEdit", today)
        Assert.Contains("ExtrFoodBtnCancel", today)
        Assert.Contains("imgDelete", today)
        ' Wound Dressing began before today and has no marked dose, so it offers Continue and can
        ' still be deleted.
        Dim running As String = page.Row("rptr_History", "Wound Dressing")
        Assert.Contains("title='Continue'", running)
        Assert.Contains("imgDelete", running)
        ' A marked dose removes the delete button, which matches the NOT EXISTS guard in
        ' DeleteProcedures.
        Dim marked As String = page.Row("rptr_History", "Chest Physiotherapy")
        Assert.Contains("imgBtnMark", marked)
        Assert.DoesNotContain("imgDelete", marked)
        ' ParseExact with only a time gives today's date. The range allows the footer time to be
        ' up to two minutes behind now or one minute ahead.
        Dim footerTime As Date = Date.ParseExact(page("$txt_FooterTime"), "hh:mm tt", CultureInfo.InvariantCulture)
        Assert.InRange((Date.Now - footerTime).TotalMinutes, -1, 2)
    End Sub

    <Fact>
    Public Sub WithoutASignedInUserThePageSendsTheBrowserToSignIn()
        ' Without signing in, the session has no UserCode, so the request follows CheckSession's
        ' redirect.
        Dim response As Net.Http.HttpResponseMessage = New PageSession(signIn:=False).Open()

        Assert.Equal("/SignIn.aspx", response.RequestMessage.RequestUri.AbsolutePath)
        ' ReturnUrl is URL-encoded, so the slashes arrive as %2f. Only the start is checked
        ' because the page's own query string follows.
        Assert.Contains("ReturnUrl=%2fNS%2fProcedureScheduling.aspx", response.RequestMessage.RequestUri.Query)
    End Sub

    <Fact>
    Public Sub TheClockButtonListsTheFrequencysDoseTimesAndTheQuantity()
        Dim page As New PageSession()
        ' The hidden code is the frequency the server looks up; the text is what the box shows.
        page("$hdn_FooterDosageCode") = "F03"
        page("$txt_FooterDosage") = "Three times a day"
        page("$TxtDays") = "2"

        ' One time box appears per dose of F03.
        page.Click(page.Name("$ImageButton2"))

        ' Times appear in slot order as hh:mm AM/PM.
        Assert.Equal({"08:00 AM", "02:00 PM", "08:00 PM"}, page.Fields.Where(Function(f) f.Key.EndsWith("$txtFreqTime")).Select(Function(f) f.Value))
        Assert.Contains("Afternoon", page.Html)
        ' The quantity is days times doses: 2 × 3 = 6.
        Assert.Equal("6", page("$TxtQty"))
        Assert.Contains("FrequenctSetDiv()", page.Html)

        ' A JSON list in the hidden field overrides times by position. The single time given
        ' replaces the first dose, and the later doses keep the frequency's times.
        page("$hdn_FooterDoseTime") = "[""07:30 AM""]"
        page.Click(page.Name("$ImageButton2"))
        Assert.Equal({"07:30 AM", "02:00 PM", "08:00 PM"}, page.Fields.Where(Function(f) f.Key.EndsWith("$txtFreqTime")).Select(Function(f) f.Value))
    End Sub

    <Fact>
    Public Sub WithoutAFrequencyTheClockButtonWarns()
        Dim page As New PageSession()

        ' A fresh page has no frequency code in the footer, so there are no times to list.
        page.Click(page.Name("$ImageButton2"))

        Assert.Contains("ShowError('Warning', 'Frequency Time cannot be blank')", page.Html)
    End Sub

    <Fact>
    Public Sub TheNursesOwnDoseTimesAreTheOnesSaved()
        Dim page As New PageSession()
        ' Chosen early because saving refuses an empty outlet.
        page("Ddloutlets") = "OU01"
        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "3")
        page.Click(page.Name("$ImageButton2"))
        ' The time boxes in page order; F02 gives two.
        Dim times As String() = page.Fields.Keys.Where(Function(n) n.EndsWith("$txtFreqTime")).ToArray()
        page.Fields(times(0)) = "07:30 AM"
        page.Fields(times(1)) = "09:15 PM"

        ' This add button copies the edited boxes into the hidden field as a JSON list.
        page.Click(page.Name("Rptr_TimeTable$ctl03$ImagebtnAdd"))
        Assert.Equal("[""07:30 AM"",""09:15 PM""]", page("$hdn_FooterDoseTime"))
        page.Click(page.Name("$imgAdd"))
        ' btSave is posted as __EVENTTARGET, the way a script-driven postback sends it, not as an
        ' image click.
        page.Post("__EVENTTARGET", "btSave")

        ' The nurse's times are saved, with 09:15 PM stored as 21:15, instead of F02's own.
        Assert.Equal("07:30:00,21:15:00", SavedDoseTimes("PD004"))
    End Sub

    <Fact>
    Public Sub AddingAProcedurePutsItInTheNewList()
        Dim page As New PageSession()
        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "3")
        ' A partial list of times does not block adding.
        page("$hdn_FooterDoseTime") = "[""07:30 AM""]"

        page.Click(page.Name("$imgAdd"))

        ' The first added row takes the ctl01 slot, with a total of 3 days × 2 doses = 6. The
        ' footer moves to ctl02 and is emptied.
        Assert.Equal("PD004", page("RptProcedScheduling$ctl01$hdnProcCode"))
        Assert.Equal("6", page("RptProcedScheduling$ctl01$hdnTotal"))
        Assert.Equal("", page("RptProcedScheduling$ctl02$hidFootprocedureCode"))
    End Sub

    <Fact>
    Public Sub AddingChecksEachFooterFieldAndRefusesTheSameProcedureTwice()
        Dim page As New PageSession()
        ' The checks run in order: procedure, then days, then frequency, each with its own
        ' warning.
        page.Click(page.Name("$imgAdd"))
        Assert.Contains("ShowError('Warning','Procedure Name cannot be blank ')", page.Html)

        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "0")
        page.Click(page.Name("$imgAdd"))
        ' Zero days gets a different warning from blank days.
        Assert.Contains("ShowError('Warning','Days must be greater than Zero')", page.Html)

        page("$TxtDays") = ""
        page.Click(page.Name("$imgAdd"))
        Assert.Contains("ShowError('Warning','Days cannot be blank')", page.Html)

        page("$TxtDays") = "2"
        page("$hdn_FooterDosageCode") = ""
        page.Click(page.Name("$imgAdd"))
        Assert.Contains("ShowError('Warning','Frequency cannot be blank')", page.Html)

        page("$hdn_FooterDosageCode") = "F02"
        page.Click(page.Name("$imgAdd"))
        ' The same procedure with another frequency is still refused, so the duplicate check goes
        ' by procedure.
        FillFooter(page, "PD004", "Catheter Care", "F01", "Once a day", "1")
        page.Click(page.Name("$imgAdd"))
        Assert.Contains("ShowError('Warning','Entry already added')", page.Html)
        ' The refusal also makes the page ask its script to reset the lists.
        Assert.Contains("ResetRepeaters()", page.Html)
    End Sub

    <Fact>
    Public Sub ARowCanBeEditedRemovedAndTheFooterCleared()
        Dim page As New PageSession()
        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "3")
        page.Click(page.Name("$imgAdd"))
        FillFooter(page, "PD005", "Blood Glucose Monitoring", "F03", "Three times a day", "1")
        page.Click(page.Name("$imgAdd"))

        ' Edit loads row one into the footer, which sits at ctl03 once two rows exist.
        page.Click("RptProcedScheduling$ctl01$imgEdit")
        Assert.Equal("PD004", page("RptProcedScheduling$ctl03$hidFootprocedureCode"))
        page("RptProcedScheduling$ctl03$TxtDays") = "5"
        ' Adding while editing updates row one in place: 5 days × 2 doses = 10.
        page.Click(page.Name("$imgAdd"))
        Assert.Equal("5", page("RptProcedScheduling$ctl01$hdnDay"))
        Assert.Equal("10", page("RptProcedScheduling$ctl01$hdnTotal"))

        ' Giving row two the code PD004, which row one already holds, is refused with a different
        ' message from the plain add.
        page.Click("RptProcedScheduling$ctl02$imgEdit")
        page("RptProcedScheduling$ctl03$hidFootprocedureCode") = "PD004"
        page.Click(page.Name("$imgAdd"))
        Assert.Contains("ShowError('Warning','Procedure Already added')", page.Html)

        page.Click(page.Name("$imgclear"))
        Assert.Equal("", page("RptProcedScheduling$ctl03$hidFootprocedureCode"))
        Assert.Equal("", page("RptProcedScheduling$ctl03$TxtDays"))

        ' Only the remaining PD005 row should reach the database on save.
        page.Click("RptProcedScheduling$ctl01$imgDelete")
        Assert.DoesNotContain("RptProcedScheduling$ctl01$imgEdit", page.Html)
        Assert.Contains("RptProcedScheduling$ctl02$imgEdit", page.Html)
        page("Ddloutlets") = "OU01"
        page.Post("__EVENTTARGET", "btSave")
        ' PD002 is left out of the count, so only the schedules this test saved for today are
        ' compared.
        Assert.Equal("PD005", Scalar("SELECT string_agg(pd_code, ',') FROM procedure_schedules WHERE pnd_date_time::date = current_date AND pd_code <> 'PD002'"))
    End Sub

    <Fact>
    Public Sub TheQuantityPageMethodMultipliesDaysByTheFrequencysDoses()
        ' F03 has three doses, so 4 days give 12. The answer comes back as a string inside the d
        ' property of the JSON reply.
        Assert.Equal("{""d"":""12""}", New PageSession().PageMethod("GetTotalAmount", "{""paramData"":{""FMCODE"":""F03"",""Days"":""4""}}"))
    End Sub

    <Fact>
    Public Sub TheProcedureListHoldsTheSignedInHospitalsProceduresMatchingTheText()
        Dim page As New PageSession()

        ' The search ignores case: "dress" finds Wound Dressing.
        Assert.Equal("{""d"":""[{\""Code\"":\""PD001\"",\""Desc\"":\""Wound Dressing\""}]""}",
                     page.PageMethod("GetProcedureList", "{""paramData"":{""Text"":""dress""}}"))
        ' Empty text matches every name, and Tracheostomy still stays out, so the list is limited
        ' to the signed-in hospital.
        Assert.DoesNotContain("Tracheostomy", page.PageMethod("GetProcedureList", "{""paramData"":{""Text"":""""}}"))
    End Sub

    <Fact>
    Public Sub TheFrequencyListHoldsTheFrequencies()
        ' Empty text lists every frequency, ordered by code.
        Assert.Equal("{""d"":""[{\""Code\"":\""F01\"",\""Desc\"":\""Once a day\""},{\""Code\"":\""F02\"",\""Desc\"":\""Twice a day\""}," &
                     "{\""Code\"":\""F03\"",\""Desc\"":\""Three times a day\""}]""}",
                     New PageSession().PageMethod("GetFrequencyList", "{""paramData"":{""Text"":""""}}"))
    End Sub

    <Fact>
    Public Sub SavingNeedsAnOutletThenSchedulesTheListForToday()
        Dim page As New PageSession()
        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "3")
        page.Click(page.Name("$imgAdd"))

        ' No outlet has been picked yet, so the save is refused.
        page.Post("__EVENTTARGET", "btSave")
        Assert.Contains("ShowError('Warning','Please Select An Outlet')", page.Html)

        page("Ddloutlets") = "OU01"
        page.Post("__EVENTTARGET", "btSave")
        Assert.Contains("ShowError('Info','Procedure Scheduled')", page.Html)
        Assert.NotNull(page.Row("rptr_TableScheduledToday", "Catheter Care"))
        ' No times of its own were given, so F02's stored times are copied.
        Assert.Equal("08:00:00,20:00:00", SavedDoseTimes("PD004"))
    End Sub

    <Fact>
    Public Sub SavingInTheRescheduleStateAsksFirstThenSchedules()
        Dim page As New PageSession()
        FillFooter(page, "PD004", "Catheter Care", "F02", "Twice a day", "3")
        page.Click(page.Name("$imgAdd"))
        page("Ddloutlets") = "OU01"
        ' With the RESCHEDULE state, the save first asks for confirmation.
        page("hdnPageState") = "RESCHEDULE"

        page.Post("__EVENTTARGET", "btSave")
        Assert.Contains("UserMsgBox('Do you want to Reschedule the Procedure','Continue Schedule Procedure')", page.Html)
        ' Posting MsgButton answers the box, and the pending save then runs.
        page.Post("MsgButton", "")

        ' This message ends with a space, unlike the plain save's.
        Assert.Contains("ShowError('Info','Procedure Scheduled ')", page.Html)
        Assert.NotNull(page.Row("rptr_TableScheduledToday", "Catheter Care"))
    End Sub

    <Fact>
    Public Sub StoppingAsksFirstThenShowsTheScheduleStopped()
        Dim page As New PageSession()

        ' RowPrefix gives the row's name prefix, and the button name is added to it.
        page.Click(page.RowPrefix("rptr_History", "Wound Dressing") & "ExtrFoodBtnCancel")
        Assert.Contains("UserMsgBox('Would you like to Stop Wound Dressing','Stop Procedure')", page.Html)
        page.Post("MsgButton", "")

        Assert.Contains("ShowError('Info','Proceudre Stopped')", page.Html)
        Dim row As String = page.Row("rptr_History", "Wound Dressing")
        ' The row stays in the history list but now shows Stopped, and the stop button is gone.
        Assert.Contains("title='Stopped'", row)
        Assert.DoesNotContain("ExtrFoodBtnCancel", row)
    End Sub

    <Fact>
    Public Sub StoppingAMarkedScheduleAsksWithTheMarkedText()
        Dim page As New PageSession()

        ' A marked schedule gets a different prompt.
        page.Click(page.RowPrefix("rptr_History", "Chest Physiotherapy") & "ExtrFoodBtnCancel")
        Assert.Contains("UserMsgBox('Chest Physiotherapy has already been Marked, Would you like to Stop this Procedure','Stop Procedure')", page.Html)
        ' hdnActionState holds the pending stop until the answer is posted back.
        Assert.Equal("StopProc", page("hdnActionState"))
    End Sub

    <Fact>
    Public Sub DeletingAsksFirstThenRemovesTheSchedule()
        Dim page As New PageSession()

        ' Nebulization has no marked dose, so the delete goes through.
        page.Click(page.RowPrefix("rptr_TableScheduledToday", "Nebulization") & "imgDelete")
        Assert.Contains("UserMsgBox('Do you want to Delete Nebulization','Delete Procedure')", page.Html)
        page.Post("MsgButton", "")

        Assert.Contains("ShowError('Info','Schedule Deleted')", page.Html)
        Assert.Null(page.Row("rptr_TableScheduledToday", "Nebulization"))
    End Sub

    <Fact>
    Public Sub ReschedulingPutsTheProcedureInTheFooterToScheduleItAgain()
        Dim page As New PageSession()

        ' Edit on a history row puts the procedure in the footer with its name box disabled and
        ' its outlet selected.
        page.Click(page.RowPrefix("rptr_History", "Wound Dressing") & "ExtrFoodBtnEdit")
        Assert.Equal("PD001", page("$hidFootprocedureCode"))
        ' Because the box is disabled, PageSession does not post it, just as a browser would not.
        Assert.Matches("name=""RptProcedScheduling\$ctl01\$TxtProcedurelist""[^>]*value=""Wound Dressing""[^>]*disabled", page.Html)
        Assert.Equal("OU04", page("Ddloutlets"))

        ' Only frequency and days are still needed; the procedure code came from the history row.
        page("$hdn_FooterDosageCode") = "F01"
        page("$txt_FooterDosage") = "Once a day"
        page("$TxtDays") = "2"
        page.Click(page.Name("$imgAdd"))
        page.Post("__EVENTTARGET", "btSave")

        Assert.Contains("ShowError('Info','Procedure Scheduled')", page.Html)
        Assert.NotNull(page.Row("rptr_TableScheduledToday", "Wound Dressing"))
    End Sub

    ''' <summary>The dose times saved for the procedure's schedule, in order ("08:00:00,20:00:00").</summary>
    Private Shared Function SavedDoseTimes(ByVal procedureCode As String) As Object
        ' string_agg in slot order gives text such as 08:00:00,20:00:00, or Nothing when no times
        ' were saved.
        Return Scalar("SELECT string_agg(t.pst_time::text, ',' ORDER BY t.pst_slno) FROM procedure_schedule_times t " &
                      "JOIN procedure_schedules s ON s.pnc_slno = t.pnc_slno WHERE s.pd_code = '" & procedureCode & "'")
    End Function

    ''' <summary>
    ''' Sets the footer's hidden codes together with their visible names, as picking from the lists
    ''' would.
    ''' </summary>
    Private Shared Sub FillFooter(ByVal page As PageSession, ByVal procedureCode As String, ByVal procedure As String,
                                  ByVal frequencyCode As String, ByVal frequency As String, ByVal days As String)
        page("$hidFootprocedureCode") = procedureCode
        page("$TxtProcedurelist") = procedure
        page("$hdn_FooterDosageCode") = frequencyCode
        page("$txt_FooterDosage") = frequency
        page("$TxtDays") = days
    End Sub

End Class
