Imports System.Globalization
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Web.UI.HtmlControls
Imports Cylaza.Mediware.CAS.Domain
Imports Cylaza.Mediware.CAS.Core
Imports System.Web.Script.Serialization


Partial Public Class NS_ProcedureScheduling
    Inherits System.Web.UI.Page

    Dim genFun As GenFunction = New GenFunction

#Region "SETUP"
    ''' <summary>
    ''' Runs on every request, and CheckSession is called before any control is touched. The
    ''' repeaters and the outlet list are built only on the first GET. On postbacks their contents
    ''' come back from view state and from the posted hidden fields, which the command handlers
    ''' read. The client script calls below are issued on every request, postback or not, so the
    ''' pickers and layout are set up again after each round trip.
    ''' </summary>
    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim genFunction As GenFunction = New GenFunction()
        genFunction.CheckSession()
        If Not IsPostBack Then
            InitializeRepeater()
            LoadOutlets()
        End If
        clientJavaScriptExecute()
        genFunction.RunScript(Me, "AdjustResolution();", False)
    End Sub

#End Region

    ''' <summary>
    ''' Hands five client calls to RunScript in a fixed order: time pickers for the frequency table
    ''' and the footer, repeater reset, Enter-key focus moving, and the client calculation.
    ''' Page_Load calls it and so does the end of Rptr_TimeTable_ItemCommand, so a time-table
    ''' postback passes these scripts to RunScript twice.
    ''' </summary>
    Sub clientJavaScriptExecute()

        Dim genFunction As GenFunction = New GenFunction()
        genFunction.RunScript(Me, " SetTimePickerTimeTable();", False)
        genFunction.RunScript(Me, " SetTimePicker();", False)
        genFunction.RunScript(Me, "ResetRepeaters();", False)
        genFunction.RunScript(Me, "keyCodeEnterFocusNext();", False)
        genFunction.RunScript(Me, "Calc();", False)
    End Sub
#Region "Load Data"
    ''' <summary>
    ''' Rebuilds all four repeaters from scratch. The entry grid and the time table come back empty,
    ''' while today's and previous schedules are reloaded from ProcedureScheduleBLL for the
    ''' patient's IpNo. It runs on first load and after a successful save, and that is how the entry
    ''' grid is emptied once its rows are stored.
    ''' </summary>
    Sub InitializeRepeater()
        Dim genFunction As GenFunction = New GenFunction()
        ScheduleTableRepeaterInitialize()
        HistoryRepeaterInitialize()
        TimeTableRepeaterInitialize()
        TodaysScheduleRepeaterInitilaize()
        genFunction.RunScript(Me, "SetTimePickerTimeTable();", False)
    End Sub

    ''' <summary>
    ''' Binds an empty table so the entry repeater renders only its header and footer, and the
    ''' footer is where a new procedure is entered. RptProcedScheduling_ItemCommand builds a table
    ''' with these same columns plus DosageTime, Removed, Saved and Edited each time it rebinds.
    ''' </summary>
    Sub ScheduleTableRepeaterInitialize()

        Dim DT As New DataTable

        DT.Columns.Add("Slno")
        DT.Columns.Add("ProcSlno")
        DT.Columns.Add("DbSerialNo")
        DT.Columns.Add("ProcCancel")
        DT.Columns.Add("ProcOrder")
        DT.Columns.Add("ProcName")
        DT.Columns.Add("ProcCode")
        DT.Columns.Add("Dosage")
        DT.Columns.Add("DosageCode")
        DT.Columns.Add("DosageDSCode")
        DT.Columns.Add("Time")
        DT.Columns.Add("Remarks")
        DT.Columns.Add("RemarksCode")
        DT.Columns.Add("Day")
        DT.Columns.Add("Total")
        DT.Columns.Add("Status")
        DT.Columns.Add("Mark")
        RptProcedScheduling.DataSource = DT
        RptProcedScheduling.DataBind()
        ' After DataBind the footer item is the last control in the repeater's collection.
        ' FindControl on its first child resolves names inside the footer's naming container. The
        ' page reaches the footer inputs everywhere through this same Controls(Count -
        ' 1).Controls(0) path.
        Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
        Dim fromTextBox As HtmlInputText = DirectCast(repeatr.FindControl("txt_FooterTime"), HtmlInputText)
        ' Defaults the footer's start time to the current server time in 12-hour form with
        ' invariant AM/PM, so a quarter to three in the afternoon gives "02:45 PM". SaveData later
        ' parses the row's copy of this text with the pattern "dd/MM/yyyy hh:mm tt", so the two
        ' formats have to agree.
        fromTextBox.Value = Date.Now.ToString("hh:mm tt", CultureInfo.InvariantCulture)

        repeatr = Nothing

    End Sub
    ''' <summary>
    ''' Loads today's scheduled procedures for the patient into rptr_TableScheduledToday. Each
    ''' reader row is copied column by column into a string-typed table, a RowNo counter is added,
    ''' and the start and end dates are re-emitted in one fixed format. Request("IpNo") searches the
    ''' query string and then the other request collections, while HistoryRepeaterInitialize reads
    ''' only the query string.
    ''' </summary>
    Sub TodaysScheduleRepeaterInitilaize()

        Dim ProcScheduleBLL As New ProcedureScheduleBLL
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim dtr As DataTableReader = ProcScheduleBLL.GetProcedureScheduledToday(Request("IpNo").ToString).CreateDataReader()
        Dim genFunction As GenFunction = New GenFunction()
        Dim dtSDate As Date


        dt.Columns.Add("RowNo")
        dt.Columns.Add("PNC_SLNO")
        dt.Columns.Add("PR_SLNO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("PDC_DESC")
        dt.Columns.Add("PND_DATE_TIME")
        dt.Columns.Add("PNN_DAYS")
        dt.Columns.Add("PNC_COMPLETED")
        dt.Columns.Add("PNN_GIVEDAYS")
        dt.Columns.Add("FMC_DESC")
        dt.Columns.Add("Billed")

        dt.Columns.Add("ScheduleStartDate")
        dt.Columns.Add("ScheduleEndDate")
        ' RowNo numbers rows 1, 2, 3… in reader order. The item-command handlers find the clicked
        ' row by comparing each item's hdnRowNumber with the command argument, so the number only
        ' identifies a row within the table as it is currently bound.
        Dim counter As Integer = 1
        While (dtr.Read())
            dr = dt.NewRow()
            dr("RowNo") = counter
            dr("PNC_SLNO") = dtr("PNC_SLNO")
            dr("PR_SLNO") = dtr("PR_SLNO")
            dr("PD_CODE") = dtr("PD_CODE")
            dr("PDC_DESC") = dtr("PDC_DESC")
            dr("PND_DATE_TIME") = dtr("PND_DATE_TIME")
            dr("PNN_DAYS") = dtr("PNN_DAYS")
            dr("PNC_COMPLETED") = dtr("PNC_COMPLETED")
            dr("PNN_GIVEDAYS") = dtr("PNN_GIVEDAYS")
            dr("FMC_DESC") = dtr("FMC_DESC")
            dr("Billed") = dtr("Billed")


            ' ConvertToDate takes the raw value and writes into dtSDate, and that one variable
            ' serves both dates on every row. The result is written back with the same "dd/MM/yyyy
            ' hh:mm:ss tt" pattern and the invariant culture, so the list shows day-first dates
            ' with AM/PM whatever the server culture is.
            genFunction.ConvertToDate(dtr("ScheduleStartDate"), dtSDate, "dd/MM/yyyy hh:mm:ss tt")
            dr("ScheduleStartDate") = dtSDate.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
            genFunction.ConvertToDate(dtr("ScheduleEndDate"), dtSDate, "dd/MM/yyyy hh:mm:ss tt")
            dr("ScheduleEndDate") = dtSDate.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)

            dt.Rows.Add(dr)
            counter = counter + 1
        End While

        ' Binding raises rptr_TableScheduledToday_ItemDataBound once per row, and each of those
        ' calls GetIfNotProMarked once to pick between the delete button and the mark image.
        rptr_TableScheduledToday.DataSource = dt
        rptr_TableScheduledToday.DataBind()

    End Sub
    ''' <summary>
    ''' Binding an empty table clears the frequency time table. It is filled again only by the
    ''' btnDosage and AddRow branches of RptProcedScheduling_ItemCommand.
    ''' </summary>
    Sub TimeTableRepeaterInitialize()

        Dim DT As New DataTable
        DT.Columns.Add("FreqId")
        DT.Columns.Add("FreqName")
        DT.Columns.Add("FreqTime")

        Rptr_TimeTable.DataSource = DT
        Rptr_TimeTable.DataBind()

    End Sub
    ''' <summary>
    ''' Uses the same copy-and-reformat loop as TodaysScheduleRepeaterInitilaize, but the rows come
    ''' from GetPreviousDayProcedureList and go to rptr_History. It also asks for AdjustResolution
    ''' after binding, so every reload of the history list, including the two in StopProcedure, is
    ''' followed by that client call.
    ''' </summary>
    Sub HistoryRepeaterInitialize()
        Dim ProcScheduleBLL As New ProcedureScheduleBLL
        Dim dt As New DataTable
        Dim dr As DataRow
        Dim dtr As DataTableReader = ProcScheduleBLL.GetPreviousDayProcedureList(Request.QueryString("IpNo").ToString).CreateDataReader()
        Dim genFunction As GenFunction = New GenFunction()
        Dim dtSDate As Date


        dt.Columns.Add("RowNo")
        dt.Columns.Add("PNC_SLNO")
        dt.Columns.Add("PR_SLNO")
        dt.Columns.Add("PD_CODE")
        dt.Columns.Add("PDC_DESC")
        dt.Columns.Add("PND_DATE_TIME")
        dt.Columns.Add("PNN_DAYS")
        dt.Columns.Add("PNC_COMPLETED")
        dt.Columns.Add("PNN_GIVEDAYS")
        dt.Columns.Add("FMC_DESC")
        dt.Columns.Add("Billed")

        dt.Columns.Add("ScheduleStartDate")
        dt.Columns.Add("ScheduleEndDate")
        Dim counter As Integer = 1
        While (dtr.Read())
            dr = dt.NewRow()
            dr("RowNo") = counter
            dr("PNC_SLNO") = dtr("PNC_SLNO")
            dr("PR_SLNO") = dtr("PR_SLNO")
            dr("PD_CODE") = dtr("PD_CODE")
            dr("PDC_DESC") = dtr("PDC_DESC")
            dr("PND_DATE_TIME") = dtr("PND_DATE_TIME")
            dr("PNN_DAYS") = dtr("PNN_DAYS")
            dr("PNC_COMPLETED") = dtr("PNC_COMPLETED")
            dr("PNN_GIVEDAYS") = dtr("PNN_GIVEDAYS")
            dr("FMC_DESC") = dtr("FMC_DESC")
            dr("Billed") = dtr("Billed")


            genFunction.ConvertToDate(dtr("ScheduleStartDate"), dtSDate, "dd/MM/yyyy hh:mm:ss tt")
            dr("ScheduleStartDate") = dtSDate.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)
            genFunction.ConvertToDate(dtr("ScheduleEndDate"), dtSDate, "dd/MM/yyyy hh:mm:ss tt")
            dr("ScheduleEndDate") = dtSDate.ToString("dd/MM/yyyy hh:mm:ss tt", CultureInfo.InvariantCulture)

            dt.Rows.Add(dr)
            counter = counter + 1
        End While

        ' Binding raises rptr_History_ItemDataBound for each row, which costs one
        ' GetIfNotProMarked call per row.
        rptr_History.DataSource = dt
        rptr_History.DataBind()

        genFunction.RunScript(Me, "AdjustResolution();", False)
    End Sub
#End Region

    ''' <summary>
    ''' Fills the outlet drop-down from GetAllOutLets with an empty argument. It shows OUC_DESC and
    ''' posts OU_CODE. The "--Select--" entry with value "0" is inserted after binding so it sits
    ''' first, and validateDataPage treats "0" as no outlet chosen. If an exception is thrown before
    ''' the insert, it is logged with the method name and raw URL, and the list has no placeholder.
    ''' </summary>
    Private Sub LoadOutlets()
        Try
            Dim nursStation As New NurseStationBLL
            Dim outletData As DataTable = nursStation.GetAllOutLets("")
            Ddloutlets.DataSource = outletData
            Ddloutlets.DataTextField = "OUC_DESC"
            Ddloutlets.DataValueField = "OU_CODE"
            Ddloutlets.DataBind()
            Ddloutlets.Items.Insert(0, New ListItem("--Select--", "0"))
        Catch ex As Exception
            Dim genFunction As GenFunction = New GenFunction()
            genFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub

#Region "TodaysSchedule"
    ''' <summary>
    ''' Turns each live row of the entry grid into a ProcedureScheduleDto and sends the whole list
    ''' to InsertProcedureScheduling in a single call. Rows whose hdnItemCancel is "C" were deleted
    ''' on screen and are skipped. Patient identifiers come from the query string, user, outlet and
    ''' hospital codes come from the session, and the chosen outlet comes from Ddloutlets. It
    ''' returns False with a warning when no row is left, otherwise the insert's result; callers
    ''' reset the repeaters only on True.
    ''' </summary>
    Public Function SaveData() As Boolean

        Dim genFunction As New GenFunction
        Dim ScheduleList As New List(Of ProcedureScheduleDto)
        Dim scheduleTimeText As String
        For itemindex As Integer = 0 To RptProcedScheduling.Items.Count - 1
            If ((DirectCast(RptProcedScheduling.Items(itemindex).FindControl("hdnItemCancel") _
                        , HtmlInputHidden)).Value <> "C") Then

                Dim ProcListdtoNew As New ProcedureScheduleDto

                ProcListdtoNew.DO_CODE = Request.QueryString("DoCode").ToString()
                ProcListdtoNew.IP_NO = Request.QueryString("IpNo").ToString()
                ProcListdtoNew.PatientNo = Request.QueryString("Pt_No").ToString()
                ProcListdtoNew.UserCode = CType(Session("UserCode"), String)
                '******************************************************************************
                '**********Adding outlet code for the selected outlet for notes saving*********
                '******************************************************************************
                ProcListdtoNew.OU_CODE = CType(Session("OutletCode"), String)
                ' LBOU_CODE takes the outlet picked on this page, separate from OU_CODE which
                ' comes from the session. Both callers run validateDataPage first, which refuses
                ' the "0" placeholder.
                ProcListdtoNew.LBOU_CODE = Ddloutlets.SelectedItem.Value

                ProcListdtoNew.MultiHospitalCode = CType(Session("HoCode"), String)
                ProcListdtoNew.ScheduleDate = DateTime.Now
                ProcListdtoNew.PNN_GIVEDAYS = 0
                ProcListdtoNew.PD_CODE = CType(RptProcedScheduling.Items(itemindex).FindControl("hdnProcCode"), HtmlInputHidden).Value
                ProcListdtoNew.ItemSlno = Val(CType(RptProcedScheduling.Items(itemindex).FindControl("hdnItemId"), HtmlInputHidden).Value)
                ' Joins today's server date in "dd/MM/yyyy" form with the row's time text, such as
                ' "09:30 AM", and parses the result with "dd/MM/yyyy hh:mm tt" into both
                ' ScheduleDate and PND_DATE. Every row therefore starts today at its own time, and
                ' the day count says how many days it runs.
                scheduleTimeText = String.Format("{0} {1}", DateTime.Now.Date.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), DirectCast(RptProcedScheduling.Items(itemindex).FindControl("hdnTime"), HtmlInputHidden).Value)


                genFunction.ConvertToDate(scheduleTimeText, ProcListdtoNew.ScheduleDate, "dd/MM/yyyy hh:mm tt")
                genFunction.ConvertToDate(scheduleTimeText, ProcListdtoNew.PND_DATE, "dd/MM/yyyy hh:mm tt")
                ProcListdtoNew.FM_CODE = CType(RptProcedScheduling.Items(itemindex).FindControl("hdnDosageCode"), HtmlInputHidden).Value
                ' An empty day field is saved as one day; otherwise the posted text is assigned to
                ' PNN_DAYS directly.
                If (CType(RptProcedScheduling.Items(itemindex).FindControl("hdnDay"), HtmlInputHidden).Value <> "") Then
                    ProcListdtoNew.PNN_DAYS = CType(RptProcedScheduling.Items(itemindex).FindControl("hdnDay"), HtmlInputHidden).Value
                Else
                    ProcListdtoNew.PNN_DAYS = 1
                End If

                ' hdnDosageTime holds the row's copy of the footer's hdn_FooterDoseTime JSON,
                ' which Rptr_TimeTable_ItemCommand writes. When present it is deserialised into
                ' FreqTime, one entry per daily dose in order. When it is empty, FreqTime is left
                ' as the DTO has it.
                If Not String.IsNullOrEmpty(CType(RptProcedScheduling.Items(itemindex).FindControl("hdnDosageTime"), HtmlInputHidden).Value) Then   'DoseTime
                    Dim TimesJson As String = CType(RptProcedScheduling.Items(itemindex).FindControl("hdnDosageTime"), HtmlInputHidden).Value
                    Dim serializer As New JavaScriptSerializer()
                    Dim TimesList As List(Of DateTime) = serializer.Deserialize(Of List(Of DateTime))(TimesJson)
                    ProcListdtoNew.FreqTime = TimesList

                End If
                ScheduleList.Add(ProcListdtoNew)
            End If
        Next
        Dim procScheduleBLL As New ProcedureScheduleBLL
        ' The count is of live rows only, so a grid whose every row was deleted ends here even
        ' though it still has items.
        If (ScheduleList.Count <= 0) Then
            genFunction.RunScript(Me, "ShowError('Warning','Invalid Action Performed [Schedule List is Empty]');", False)
            Return False
        Else
            btSave.Enabled = True
            If procScheduleBLL.InsertProcedureScheduling(ScheduleList) Then
                genFunction.RunScript(Me, "ShowError('Info','Procedure Scheduled');", False)
                Return True
            Else
                genFunction.RunScript(Me, "ShowError('Error','Error While Scheduled');", False)
                Return False
            End If
        End If


    End Function
    ''' <summary>
    ''' Checks only page-level conditions: an outlet other than the "0" placeholder, and at least
    ''' one item in the entry grid. Items.Count includes rows hidden as cancelled, so a grid whose
    ''' rows were all deleted passes here and is stopped by SaveData's own empty-list check. Any
    ''' exception gives False with no message.
    ''' </summary>
    Function validateDataPage() As Boolean
        Dim genFunction As New GenFunction
        Try
            If (Ddloutlets.SelectedItem.Value = "0") Then
                genFunction.RunScript(Me, "ShowError('Warning','Please Select An Outlet');", False)
                Ddloutlets.Focus()
                Return False
            ElseIf (RptProcedScheduling.Items.Count = 0) Then
                genFunction.RunScript(Me, "ShowError('Warning','Invalid Action Performed [Schedule List is Empty]');", False)
                Return False
            Else
                Return True
            End If

        Catch ex As Exception

            Return False
        End Try
    End Function
    ''' <summary>
    ''' Stops the procedure whose keys a StopItem command put into hdn_IT_CODE, hdn_PDC_SLNO and
    ''' hdn_PDD_DATE in the request that showed the confirmation. Those hidden fields carry the
    ''' choice across the postback to MsgButton_Click. On success both lists are reloaded. The
    ''' Finally block reloads the history list again whatever happened, so it is rebound even after
    ''' an exception.
    ''' </summary>
    Sub StopProcedure()
        Dim genFunction As New GenFunction
        Try
            Dim ProcScheduleBLL As New ProcedureScheduleBLL
            If (ProcScheduleBLL.StopProcedures(Request.QueryString("IpNo").ToString, hdn_IT_CODE.Value, hdn_PDC_SLNO.Value, hdn_PDD_DATE.Value)) Then
                genFunction.RunScript(Me, "ShowError('Info','Proceudre Stopped')", False)
                TodaysScheduleRepeaterInitilaize()
                HistoryRepeaterInitialize()
            Else
                genFunction.RunScript(Me, "ShowError('Warning','Error While Process Stop Procedure');", False)
            End If
        Catch ex As Exception
            genFunction.RunScript(Me, "ShowError('Warning','Error While Process Stop Procedure');", False)
        Finally
            HistoryRepeaterInitialize()
        End Try

    End Sub

    ''' <summary>
    ''' Deletes using hdn_IT_CODE, hdn_PDC_SLNO and hdn_PR_SLNO, left by a DeleteRow command,
    ''' together with today's date formatted "dd/MM/yyyy". There is no Try block here, so an
    ''' exception from DeleteProcedures propagates out of MsgButton_Click.
    ''' </summary>
    Sub DeleteProcedure()

        Dim ProcScheduleBLL As New ProcedureScheduleBLL
        Dim genFunction As New GenFunction
        If (ProcScheduleBLL.DeleteProcedures(Request.QueryString("IpNo"), hdn_IT_CODE.Value, hdn_PDC_SLNO.Value, Date.Now.ToString("dd/MM/yyyy", CultureInfo.InvariantCulture), hdn_PR_SLNO.Value)) Then
            genFunction.RunScript(Me, "ShowError('Info','Schedule Deleted');", False)
            TodaysScheduleRepeaterInitilaize()
            HistoryRepeaterInitialize()
        Else
            genFunction.RunScript(Me, "ShowError('Warning','Error while Deleting');", False)
        End If
    End Sub

#End Region

    ''' <summary>
    ''' Handles the entry grid's commands. The grid is a repeater over posted hidden fields, so
    ''' AddRow and DeleteRow first rebuild a DataTable from every item's hidden inputs, change it,
    ''' and rebind. That table is the grid's only model and lives for this request alone. EditRow
    ''' and ClearTxt move values between an item and the footer without rebinding. btnDosage loads
    ''' the chosen frequency's daily times into the time table.
    ''' </summary>
    Protected Sub RptProcedScheduling_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles RptProcedScheduling.ItemCommand

        Dim genFunction As New GenFunction
        Dim dt As New DataTable
        Dim i As Integer
        Dim rowCount As Integer = 0
        Dim MaxId As Integer = 0
        Dim dr As DataRow
        Dim genFun As New GenFunction
        ' The columns must cover every field copied in below, because DataRow.Item throws for a
        ' column name that was never added. Lookups fall back to a case-insensitive match, so
        ' "slno" and "SlNo" both reach "Slno".
        dt.Columns.Add("Slno")
        dt.Columns.Add("ProcSlno")
        dt.Columns.Add("DbSerialNo")
        dt.Columns.Add("ProcCancel")
        dt.Columns.Add("ProcOrder")
        dt.Columns.Add("ProcName")
        dt.Columns.Add("ProcCode")
        dt.Columns.Add("Dosage")
        dt.Columns.Add("DosageCode")
        dt.Columns.Add("DosageDSCode")
        dt.Columns.Add("DosageTime")
        dt.Columns.Add("Time")
        dt.Columns.Add("Remarks")
        dt.Columns.Add("RemarksCode")
        dt.Columns.Add("Day")
        dt.Columns.Add("Total")
        dt.Columns.Add("Status")
        dt.Columns.Add("Mark")
        dt.Columns.Add("Removed")
        dt.Columns.Add("Saved")
        dt.Columns.Add("Edited")

        Select Case e.CommandName

            ' AddRow both appends a new procedure and saves an edit. The footer is validated, the
            ' grid is rebuilt from its items, and then the footer values either update the row
            ' under edit or become a new row.
            Case "AddRow"
                Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                ' The checks stop at the first failure; each shows a warning, focuses the input
                ' concerned and resets the repeaters on the client. The procedure needs its hidden
                ' code, so typed text that was not picked from the list fails. The frequency needs
                ' both text and a code, and the day count must be filled and above zero.
                If (CType(repeatr.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value.Length = 0) Then
                    ''validating procedure
                    genFunction.RunScript(Me, "ShowError('Warning','Procedure Name cannot be blank ');", False)
                    CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub
                ElseIf (CType(repeatr.FindControl("txt_FooterTime"), HtmlInputText).Value.Trim.Length = 0) Then
                    '' validating time
                    genFunction.RunScript(Me, "ShowError('Warning','Time Cannot be blank');", False)
                    CType(repeatr.FindControl("txt_FooterTime"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub
                ElseIf (CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Value.Trim.Length = 0) Then
                    ''validating dosage
                    genFunction.RunScript(Me, "ShowError('Warning','Frequency cannot be blank');", False)
                    CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub

                ElseIf (CType(repeatr.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value.Length = 0) Then
                    ''validating dosage
                    genFunction.RunScript(Me, "ShowError('Warning','Frequency cannot be blank');", False)
                    CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub

                ElseIf CType(repeatr.FindControl("TxtDays"), HtmlInputText).Value.Trim.Length = 0 Then
                    ''validating days
                    genFunction.RunScript(Me, "ShowError('Warning','Days cannot be blank');", False)
                    CType(repeatr.FindControl("TxtDays"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub
                ElseIf CDbl(CType(repeatr.FindControl("TxtDays"), HtmlInputText).Value) <= 0 Then
                    'validating days value
                    genFunction.RunScript(Me, "ShowError('Warning','Days must be greater than Zero');", False)
                    CType(repeatr.FindControl("TxtDays"), HtmlInputText).Focus()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub

                End If
                repeatr = Nothing
                With RptProcedScheduling
                    dt.Clear()
                    ' Every item is copied, cancelled ones included, so earlier deletions survive
                    ' this rebind and stay hidden through RptProcedScheduling_ItemDataBound.
                    For i = 0 To RptProcedScheduling.Items.Count - 1
                        dr = dt.NewRow
                        ' Cancelled rows do not advance the counter, so the visible rows are
                        ' numbered without gaps. For example, items A, B (cancelled) and C get 1,
                        ' 1 and 2, and B's number is never shown.
                        If CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C" Then
                            rowCount = rowCount
                        Else
                            rowCount = rowCount + 1
                        End If
                        dr.Item("slno") = rowCount
                        dr.Item("ProcSlno") = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                        dr.Item("ProcCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        dr.Item("ProcOrder") = CType(.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                        dr.Item("ProcName") = CType(.Items(i).FindControl("hdnProcName"), HtmlInputHidden).Value
                        dr.Item("ProcCode") = CType(.Items(i).FindControl("hdnProcCode"), HtmlInputHidden).Value
                        dr.Item("Dosage") = CType(.Items(i).FindControl("hdnDosage"), HtmlInputHidden).Value
                        dr.Item("DosageCode") = CType(.Items(i).FindControl("hdnDosageCode"), HtmlInputHidden).Value
                        dr.Item("DosageDSCode") = CType(.Items(i).FindControl("hdnDosageDSCode"), HtmlInputHidden).Value
                        dr.Item("DosageTime") = CType(.Items(i).FindControl("hdnDosageTime"), HtmlInputHidden).Value
                        dr.Item("Time") = CType(.Items(i).FindControl("hdnTime"), HtmlInputHidden).Value
                        dr.Item("Day") = CType(.Items(i).FindControl("hdnDay"), HtmlInputHidden).Value
                        dr.Item("Total") = CType(.Items(i).FindControl("hdnTotal"), HtmlInputHidden).Value
                        dr.Item("Status") = CType(.Items(i).FindControl("hdnStatus"), HtmlInputHidden).Value
                        dr.Item("Mark") = CType(.Items(i).FindControl("hdnMark"), HtmlInputHidden).Value

                        dr.Item("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                        dr.Item("Removed") = CType(.Items(i).FindControl("hidRemoved"), HtmlInputHidden).Value
                        dr.Item("Edited") = CType(.Items(i).FindControl("hidEdited"), HtmlInputHidden).Value


                        ' MaxId ends as the ProcSlno of the last item copied, and a new row gets
                        ' that value plus one. Items with ProcSlno 1, 2 and 3 give 4. Cancelled
                        ' rows keep their ids and stay in the table, so they still count when they
                        ' are last.
                        MaxId = dr.Item("ProcSlno")

                        dt.Rows.Add(dr)

                    Next
                End With


                Dim repeat As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)


                ' Edit mode applies when EditRow has set hdnMode to "E" and the footer's
                ' hdn_FooterItemSlno still names a live row. The footer's procedure code must not
                ' belong to any other row; if it does, the edit is refused and hdnMode stays "E".
                ' Otherwise the mode is cleared, the existing row becomes dr, it is flagged Edited
                ' = 1, and its fields are overwritten further down.
                If (dt.Select("ProcSlno='" + CType(repeat.FindControl("hdn_FooterItemSlno"), HtmlInputHidden).Value + "' AND ProcCancel <> 'C' ").Count <> 0) And hdnMode.Value = "E" Then
                    If (dt.Select("ProcSlno<>'" + CType(repeat.FindControl("hdn_FooterItemSlno"), HtmlInputHidden).Value + "' AND ProcCode='" + CType(repeat.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "'").Count <> 0) Then
                        genFunction.RunScript(Me, "ShowError('Warning','Procedure Already added');", False)
                        CType(repeat.FindControl("TxtProcedurelist"), HtmlInputText).Focus()
                        Exit Sub
                    End If
                    hdnMode.Value = ""
                    dr = dt.Select("ProcSlno='" + CType(repeat.FindControl("hdn_FooterItemSlno"), HtmlInputHidden).Value + "' AND ProcCancel <> 'C' ").FirstOrDefault()
                    dr.Item("Edited") = 1

                ElseIf (dt.Select("ProcCode='" & CType(repeat.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "' AND ProcCancel <> 'C' ").Count = 0) Then
                    dr = dt.NewRow
                    rowCount = rowCount + 1
                    dr.Item("SlNo") = rowCount
                    dr.Item("Saved") = 0
                    dr.Item("Removed") = 0
                    dr.Item("Edited") = 0
                    dr.Item("ProcSlno") = MaxId + 1
                Else
                    ' A duplicate procedure is refused; the table is cleared and no rebind
                    ' happens, so the grid keeps its posted items.
                    genFunction.RunScript(Me, "ShowError('Warning','Entry already added');", False)
                    CType(repeat.FindControl("TxtProcedurelist"), HtmlInputText).Focus()
                    dt.Clear()
                    genFunction.RunScript(Me, "ResetRepeaters()", False)
                    Exit Sub
                End If



                ' listRow keeps the grid row aside because dr is reused below for the FreqDisplay
                ' rows. It is put back into dr before the footer values are written.
                Dim listRow As DataRow = dr
                Dim FreqDisplay As New DataTable
                FreqDisplay.Columns.Add("FreqId")
                FreqDisplay.Columns.Add("FreqName")
                FreqDisplay.Columns.Add("FreqTime")
                ' Builds the daily dose times for the chosen frequency in the same way as
                ' btnDosage. There is one row per record from GetPrescFreqSubDetails, and each
                ' time comes from the user's edited list at the same position when there is one,
                ' otherwise from the record's FMNTime. A three-dose frequency with two edited
                ' times shows those two plus the third default.
                If Not String.IsNullOrEmpty(CType(repeat.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value) Then
                    Dim nsProcedrBLL As New NSProcedureBLL
                    Dim fmCode As String = CType(repeat.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value.Trim

                    Dim dtr As DataTableReader = nsProcedrBLL.GetPrescFreqSubDetails(fmCode).CreateDataReader()
                    FreqDisplay.Clear()
                    Dim counter As Integer = 0
                    Dim TimesList As New List(Of DateTime)

                    If Not String.IsNullOrEmpty(CType(repeat.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value) Then
                        Dim TimesJson As String = CType(repeat.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value

                        Dim serializer As New JavaScriptSerializer()
                        TimesList = serializer.Deserialize(Of List(Of DateTime))(TimesJson)
                    End If
                    While (dtr.Read())

                        dr = FreqDisplay.NewRow()
                        dr("FreqId") = counter
                        dr("FreqName") = dtr("FMC_DESC")
                        If (counter < TimesList.Count) Then
                            dr("FreqTime") = TimesList(counter).ToString("hh:mm tt", CultureInfo.InvariantCulture)
                        Else
                            dr("FreqTime") = genFun.GetDateString(dtr("FMNTime"), "hh:mm tt")


                        End If


                        counter = counter + 1
                        FreqDisplay.Rows.Add(dr)
                    End While

                End If

                ' Quantity is days × doses per day, so 5 days of a three-dose frequency gives 15.
                ' It is written to the footer's TxtQty before that value is copied into the row. A
                ' frequency with no dose records stops the add, so every added row has at least
                ' one daily time.
                If (FreqDisplay.Rows.Count > 0) Then
                    Dim strDays As String = CType(repeat.FindControl("TxtDays"), HtmlInputText).Value
                    If (strDays <> "") Then

                        Dim TotalQuantity As Double = 0
                        TotalQuantity = CDbl(strDays) * FreqDisplay.Rows.Count
                        CType(repeat.FindControl("TxtQty"), HtmlInputText).Value = TotalQuantity
                    End If
                Else
                    genFun.RunScript(Me, "ShowError('Warning', 'Frequency Time cannot be blank');", False)
                    genFun.RunScript(Me, "$('#RptProcedScheduling_txt_FooterDosage').focus();", False)
                    Exit Sub
                End If

                Rptr_TimeTable.DataSource = FreqDisplay
                Rptr_TimeTable.DataBind()
                dr = listRow


                ' The footer values are written into the row whether it is new or under edit. An
                ' edited row is changed in place inside dt.
                dr.Item("ProcName") = CType(repeat.FindControl("TxtProcedurelist"), HtmlInputText).Value
                dr.Item("ProcCode") = CType(repeat.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value
                dr.Item("Dosage") = CType(repeat.FindControl("txt_FooterDosage"), HtmlInputText).Value
                dr.Item("DosageCode") = CType(repeat.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value
                dr.Item("DosageTime") = CType(repeat.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value
                dr.Item("Time") = CType(repeat.FindControl("txt_FooterTime"), HtmlInputText).Value
                dr.Item("Day") = CType(repeat.FindControl("TxtDays"), HtmlInputText).Value
                dr.Item("Total") = CType(repeat.FindControl("TxtQty"), HtmlInputText).Value
                ' ProcCode has just been set, so an edited row already in dt matches this filter
                ' and is not added a second time. A new, detached row cannot match, because the
                ' duplicate check above refused any live row with that code, so it is appended.
                If dt.Select("ProcCode='" & CType(repeat.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value + "' AND ProcCancel <> 'C' ").Count = 0 Then
                    dt.Rows.Add(dr)
                End If
                repeat = Nothing
                ' AcceptChanges marks every row unchanged, since the table only serves as a
                ' binding source. Rebinding recreates every item and the footer, which is why the
                ' footer time is set to now again and focus returns to the procedure box.
                dt.AcceptChanges()
                RptProcedScheduling.DataSource = dt
                RptProcedScheduling.DataBind()
                repeatr = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                Dim fromTextBox As HtmlInputText = DirectCast(repeatr.FindControl("txt_FooterTime"), HtmlInputText)
                fromTextBox.Value = Date.Now.ToString("hh:mm tt", CultureInfo.InvariantCulture)
                repeatr = Nothing
                RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0).FindControl("TxtProcedurelist").Focus()

            ' EditRow copies the clicked item's hidden values into the footer inputs and sets
            ' hdnMode to "E", so the next AddRow updates that row instead of appending one. The
            ' grid is not rebound and its items stay as posted. The dose-time JSON is copied too,
            ' so the edited row keeps its custom times.
            Case "EditRow"
                hdnMode.Value = "E"
                With RptProcedScheduling
                    dt.Clear()
                    For i = 0 To RptProcedScheduling.Items.Count - 1
                        ' The command argument is compared with each item's hdnItemId, which holds
                        ' the row's ProcSlno, and the matching item is copied into the footer.
                        If (e.CommandArgument = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value) Then
                            Dim repeat As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                            CType(repeat.FindControl("hdn_FooterItemSlno"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                            CType(repeat.FindControl("hdn_FooterItemCancel"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                            CType(repeat.FindControl("hdn_FooterItemOrder"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                            CType(repeat.FindControl("TxtProcedurelist"), HtmlInputText).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnProcName"), HtmlInputHidden).Value
                            CType(repeat.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnProcCode"), HtmlInputHidden).Value
                            CType(repeat.FindControl("txt_FooterDosage"), HtmlInputText).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnDosage"), HtmlInputHidden).Value
                            CType(repeat.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnDosageCode"), HtmlInputHidden).Value
                            CType(repeat.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnDosageTime"), HtmlInputHidden).Value
                            CType(repeat.FindControl("txt_FooterTime"), HtmlInputText).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnTime"), HtmlInputHidden).Value
                            CType(repeat.FindControl("TxtDays"), HtmlInputText).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnDay"), HtmlInputHidden).Value
                            CType(repeat.FindControl("TxtQty"), HtmlInputText).Value = CType(RptProcedScheduling.Items(i).FindControl("hdnTotal"), HtmlInputHidden).Value

                            repeat = Nothing
                        End If
                    Next

                End With

                genFun.RunScript(Me, "$('#RptProcedScheduling_txt_FooterTime').focus();", False)


            ' DeleteRow does not remove the row. It rebuilds the table, sets the clicked row's
            ' ProcCancel to "C" and rebinds, and RptProcedScheduling_ItemDataBound then hides it.
            ' Keeping the row lets later AddRow rebuilds carry it forward and lets SaveData skip
            ' it.
            Case "DeleteRow"
                With RptProcedScheduling
                    dt.Clear()
                    For i = 0 To RptProcedScheduling.Items.Count - 1
                        dr = dt.NewRow
                        ' The clicked row and rows already cancelled do not advance the counter,
                        ' so the rows that remain are renumbered without gaps. Deleting the second
                        ' of three gives 1, 1 and 2, with the middle row hidden.
                        If (CInt(e.CommandArgument) = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value) Or CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C" Then
                            rowCount = rowCount
                        Else
                            rowCount = rowCount + 1
                        End If
                        dr.Item("SlNo") = rowCount
                        dr.Item("ProcSlno") = CType(.Items(i).FindControl("hdnItemId"), HtmlInputHidden).Value
                        dr.Item("ProcCancel") = CType(.Items(i).FindControl("hdnItemCancel"), HtmlInputHidden).Value
                        dr.Item("ProcOrder") = CType(.Items(i).FindControl("hdnItemOrder"), HtmlInputHidden).Value
                        dr.Item("ProcName") = CType(.Items(i).FindControl("hdnProcName"), HtmlInputHidden).Value
                        dr.Item("ProcCode") = CType(.Items(i).FindControl("hdnProcCode"), HtmlInputHidden).Value
                        dr.Item("Dosage") = CType(.Items(i).FindControl("hdnDosage"), HtmlInputHidden).Value
                        dr.Item("DosageCode") = CType(.Items(i).FindControl("hdnDosageCode"), HtmlInputHidden).Value
                        dr.Item("DosageTime") = CType(.Items(i).FindControl("hdnDosageTime"), HtmlInputHidden).Value
                        dr.Item("Time") = CType(.Items(i).FindControl("hdnTime"), HtmlInputHidden).Value
                        dr.Item("Day") = CType(.Items(i).FindControl("hdnDay"), HtmlInputHidden).Value
                        dr.Item("Total") = CType(.Items(i).FindControl("hdnTotal"), HtmlInputHidden).Value
                        dr.Item("Saved") = CType(.Items(i).FindControl("hidSaved"), HtmlInputHidden).Value
                        dr.Item("Edited") = CType(.Items(i).FindControl("hidEdited"), HtmlInputHidden).Value
                        MaxId = dr.Item("ProcSlno")
                        dt.Rows.Add(dr)
                    Next
                End With

                ' The target is looked up again in the rebuilt table by ProcSlno, the value the
                ' command carried as its argument.
                dr = dt.Select("ProcSlno='" + e.CommandArgument.ToString() + "'").FirstOrDefault()
                dr.Item("ProcCancel") = "C"
                dt.AcceptChanges()
                RptProcedScheduling.DataSource = dt
                RptProcedScheduling.DataBind()

            ' ClearTxt empties the footer's inputs and hidden codes and leaves the grid and
            ' hdnMode as they were.
            Case "ClearTxt"
                Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                CType(repeatr.FindControl("hdn_FooterItemSlno"), HtmlInputHidden).Value = ""
                CType(repeatr.FindControl("hdn_FooterItemCancel"), HtmlInputHidden).Value = ""
                CType(repeatr.FindControl("hdn_FooterItemOrder"), HtmlInputHidden).Value = ""
                CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Value = ""
                CType(repeatr.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value = ""
                CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Value = ""
                CType(repeatr.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value = ""
                CType(repeatr.FindControl("txt_FooterTime"), HtmlInputText).Value = ""
                CType(repeatr.FindControl("TxtDays"), HtmlInputText).Value = ""
                CType(repeatr.FindControl("TxtQty"), HtmlInputText).Value = ""

                repeatr = Nothing

            ' For btnDosage, the chosen frequency's daily dose records are loaded into the
            ' time-table repeater, using the user's edited times from hdn_FooterDoseTime where
            ' they exist. The quantity is recalculated when days are filled, and hdnActionState
            ' becomes "FreqencyTimeSet". FrequenctSetDiv is called only while hdnCalculation is
            ' empty. Each completed command clears hdnCalculation on the client, so a value there
            ' suppresses the call for one postback only.
            Case "btnDosage"


                Dim FreqDisplay As New DataTable
                Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                FreqDisplay.Columns.Add("FreqId")
                FreqDisplay.Columns.Add("FreqName")
                FreqDisplay.Columns.Add("FreqTime")
                If Not String.IsNullOrEmpty(CType(repeatr.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value) Then
                    Dim nsProcedrBLL As New NSProcedureBLL
                    Dim fmCode As String = CType(repeatr.FindControl("hdn_FooterDosageCode"), HtmlInputHidden).Value.Trim

                    Dim dtr As DataTableReader = nsProcedrBLL.GetPrescFreqSubDetails(fmCode).CreateDataReader()
                    FreqDisplay.Clear()
                    Dim counter As Integer = 0

                    Dim TimesList As New List(Of DateTime)

                    If Not String.IsNullOrEmpty(CType(repeatr.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value) Then
                        Dim TimesJson As String = CType(repeatr.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value

                        Dim serializer As New JavaScriptSerializer()
                        TimesList = serializer.Deserialize(Of List(Of DateTime))(TimesJson)
                    End If

                    While (dtr.Read())

                        dr = FreqDisplay.NewRow()
                        dr("FreqId") = counter
                        dr("FreqName") = dtr("FMC_DESC")
                        If (counter < TimesList.Count) Then
                            dr("FreqTime") = TimesList(counter).ToString("hh:mm tt", CultureInfo.InvariantCulture)
                        Else
                            dr("FreqTime") = genFun.GetDateString(dtr("FMNTime"), "hh:mm tt")


                        End If



                        counter = counter + 1
                        FreqDisplay.Rows.Add(dr)
                    End While
                End If

                If (FreqDisplay.Rows.Count > 0) Then
                    Dim strDays As String = CType(repeatr.FindControl("TxtDays"), HtmlInputText).Value
                    ' With an empty day field TxtQty keeps its posted value; with "3" days and two
                    ' doses per day it becomes 6.
                    If (strDays <> "") Then

                        Dim TotalQuantity As Double = 0
                        TotalQuantity = CDbl(strDays) * FreqDisplay.Rows.Count
                        CType(repeatr.FindControl("TxtQty"), HtmlInputText).Value = TotalQuantity
                    End If


                    Rptr_TimeTable.DataSource = FreqDisplay
                    Rptr_TimeTable.DataBind()
                    'BreakTheGlass
                    hdnActionState.Value = "FreqencyTimeSet"
                    If (hdnCalculation.Value = "") Then
                        genFun.RunScript(Me, "AdjustResolution()", False)
                        genFun.RunScript(Me, "FrequenctSetDiv()", False)
                    End If

                Else
                    genFun.RunScript(Me, "ShowError('Warning', 'Frequency Time cannot be blank');", False)
                    genFun.RunScript(Me, "$('#RptProcedScheduling_txt_FooterDosage').focus();", False)
                End If
                repeatr = Nothing

                ' When times were found, this repeats the state and client calls of the block
                ' above and then moves focus to the footer's imgAdd.
                If (FreqDisplay.Rows.Count > 0) Then
                    'BreakTheGlass
                    hdnActionState.Value = "FreqencyTimeSet"
                    If (hdnCalculation.Value = "") Then
                        genFun.RunScript(Me, "AdjustResolution()", False)
                        genFun.RunScript(Me, "FrequenctSetDiv()", False)
                    End If

                    RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0).FindControl("imgAdd").Focus()

                End If


        End Select

        ' Only branches that finish normally reach these calls; the validation failures above
        ' leave through Exit Sub and issue their own ResetRepeaters. Clearing hdnCalculation here
        ' resets the flag that btnDosage checks.
        genFun.RunScript(Me, "AdjustResolution();", False)
        genFun.RunScript(Me, "ResetRepeaters();", False)
        genFun.RunScript(Me, "SetTimePicker();", False)
        genFun.RunScript(Me, "$('#hdnCalculation').val('');", False)
    End Sub

    ''' <summary>
    ''' Hides cancelled rows (hdnItemCancel "C") but keeps them among the repeater's items, so the
    ''' next rebuild in RptProcedScheduling_ItemCommand still finds them. Only data items are
    ''' checked, because the header and footer carry no hdnItemCancel.
    ''' </summary>
    Protected Sub RptProcedScheduling_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles RptProcedScheduling.ItemDataBound

        If (e.Item.ItemType = ListItemType.Item Or e.Item.ItemType = ListItemType.AlternatingItem) Then
            If (CType(e.Item.FindControl("hdnItemCancel"), HtmlInputHidden).Value = "C") Then
                e.Item.Visible = False
            End If

        End If
    End Sub

    ''' <summary>
    ''' AddRow of the time table gathers every txtFreqTime text in row order and serialises the list
    ''' to a JSON array of strings, such as ["08:00 AM","02:00 PM"]. It stores that array in the
    ''' footer's hdn_FooterDoseTime. AddRow and btnDosage read it back by position as a list of
    ''' DateTime, and it is copied into each grid row's DosageTime for SaveData. No repeater is
    ''' rebound here; only the client scripts run again.
    ''' </summary>
    Protected Sub Rptr_TimeTable_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles Rptr_TimeTable.ItemCommand


        Select Case e.CommandName
            Case "AddRow"
                Dim js As New JavaScriptSerializer()

                Dim TimesList As New ArrayList()
                For j As Integer = 0 To Rptr_TimeTable.Items.Count - 1
                    TimesList.Add(CType(Rptr_TimeTable.Items(j).FindControl("txtFreqTime"), HtmlInputText).Value)

                Next

                Dim TimesJson As String = js.Serialize(TimesList)

                Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                CType(repeatr.FindControl("hdn_FooterDoseTime"), HtmlInputHidden).Value = TimesJson
                repeatr = Nothing
        End Select
        clientJavaScriptExecute()
    End Sub


    ''' <summary>
    ''' Handles commands from the previous-schedule list. Each branch finds the clicked row by
    ''' matching hdnRowNumber to the command argument and keeps its keys in hidden fields.
    ''' ReSchedule prepares the footer for a new schedule. StopItem and DeleteRow only show a
    ''' confirmation and record the pending action in hdnActionState for MsgButton_Click. Every
    ''' branch switches the client view to the history panel.
    ''' </summary>
    Protected Sub rptr_History_ItemCommand(ByVal source As Object, ByVal e As System.Web.UI.WebControls.RepeaterCommandEventArgs) Handles rptr_History.ItemCommand
        Dim genFunction As New GenFunction

        Select Case e.CommandName

            Case "ReSchedule"
                With rptr_History
                    For i = 0 To rptr_History.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_IT_CODE.Value = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            Exit For
                        End If
                    Next
                End With

                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim dtDisplay As New DataTable
                Dim drOutlet() As DataRow

                ' The procedure's rows are filtered to the session's HoCode, and the first match
                ' supplies the description, the code and the outlet to select.
                dtDisplay = ProcScheduleBLL.GetNurseProceduresbyCode(hdn_IT_CODE.Value)

                drOutlet = dtDisplay.Select("MH_CODE='" & CType(Session("HoCode"), String) & "'")


                Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Value = drOutlet(0).Item("PDC_DESC")
                CType(repeatr.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value = drOutlet(0).Item("PD_CODE")

                Ddloutlets.SelectedValue = drOutlet(0).Item("OU_CODE")
                ' The procedure box is disabled so the rescheduled entry keeps the procedure taken
                ' from history, and focus moves to the frequency. hdnActionState "RescheduleProc"
                ' lets a later MsgButton_Click validate and save the grid.
                CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Disabled = True

                Dim fromTextBox As HtmlInputText = DirectCast(repeatr.FindControl("txt_FooterTime"), HtmlInputText)
                fromTextBox.Value = Date.Now.ToString("hh:mm tt", CultureInfo.InvariantCulture)

                CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Focus()
                repeatr = Nothing
                hdnActionState.Value = "RescheduleProc"
                genFunction.RunScript(Me, " $('#di_scheduledToday').hide();", False)
                genFunction.RunScript(Me, " $('#Div_ListedHist').show();", False)
                genFunction.RunScript(Me, " $('#divOtherAdvice').hide();", False)
                genFunction.RunScript(Me, " $('#spnLabelPrevSchedule').text('Previous Schedule');", False)


            Case "StopItem"

                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim hdnmedDesc As String = ""
                With rptr_History
                    For i = 0 To rptr_History.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_PDC_SLNO.Value = CType(.Items(i).FindControl("hdnDBSlno"), HtmlInputHidden).Value
                            hdn_PR_SLNO.Value = CType(.Items(i).FindControl("hdnPRSlNo"), HtmlInputHidden).Value
                            hdn_IT_CODE.Value = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            hdn_PDD_DATE.Value = CType(.Items(i).FindControl("hdnScheduleDate"), HtmlInputHidden).Value
                            hdnmedDesc = CType(.Items(i).FindControl("hdnMedDesc"), HtmlInputHidden).Value
                            Exit For
                        End If
                    Next

                End With

                ' An unmarked procedure gets a plain stop prompt, and a marked one gets a prompt
                ' saying it is already marked. Either way the pending action is "StopProc", so
                ' stopping is offered in both cases. The description is JavaScript-string encoded
                ' because it is placed inside a quoted script literal.
                If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdn_IT_CODE.Value, hdn_PDC_SLNO.Value)) Then
                    genFunction.RunScript(Me, "UserMsgBox('Would you like to Stop " + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + "','Stop Procedure')", False)
                    hdnActionState.Value = "StopProc"
                Else
                    genFunction.RunScript(Me, "UserMsgBox('" + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + " has already been Marked, Would you like to Stop this Procedure','Stop Procedure')", False)
                    hdnActionState.Value = "StopProc"
                End If
                genFunction.RunScript(Me, " $('#di_scheduledToday').hide();", False)
                genFunction.RunScript(Me, " $('#Div_ListedHist').show();", False)
                genFunction.RunScript(Me, " $('#divOtherAdvice').hide();", False)
                genFunction.RunScript(Me, " $('#spnLabelPrevSchedule').text('Previous Schedule');", False)
            Case "DeleteRow"
                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim hdnmedDesc As String = ""
                With rptr_History
                    For i = 0 To rptr_History.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_PDC_SLNO.Value = CType(.Items(i).FindControl("hdnDBSlno"), HtmlInputHidden).Value
                            hdn_PR_SLNO.Value = CType(.Items(i).FindControl("hdnPRSlNo"), HtmlInputHidden).Value
                            hdn_IT_CODE.Value = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            hdn_PDD_DATE.Value = CType(.Items(i).FindControl("hdnScheduleDate"), HtmlInputHidden).Value
                            hdnmedDesc = CType(.Items(i).FindControl("hdnMedDesc"), HtmlInputHidden).Value
                            Exit For
                        End If
                    Next
                End With
                ' Deletion is offered only for an unmarked procedure. For a marked one no prompt
                ' appears and hdnActionState keeps whatever value it had.
                If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdn_IT_CODE.Value, hdn_PDC_SLNO.Value)) Then
                    genFunction.RunScript(Me, "UserMsgBox('Do you want to Delete " + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + "','Delete Procedure')", False)
                    hdnActionState.Value = "DeleteItem"
                End If
                genFunction.RunScript(Me, " $('#di_scheduledToday').hide();", False)
                genFunction.RunScript(Me, " $('#Div_ListedHist').show();", False)
                genFunction.RunScript(Me, " $('#divOtherAdvice').hide();", False)
                genFunction.RunScript(Me, " $('#spnLabelPrevSchedule').text('Previous Schedule');", False)
        End Select

    End Sub

    ''' <summary>
    ''' Runs the action that an earlier request recorded in hdnActionState, once the user has
    ''' confirmed. Stop and delete read their keys from the hidden fields filled by the item
    ''' commands. "RescheduleProc" validates and saves the entry grid, then resets every repeater on
    ''' success. Other states, such as "FreqencyTimeSet", do nothing here.
    ''' </summary>
    Protected Sub MsgButton_Click(sender As Object, e As EventArgs) Handles MsgButton.Click
        Dim funResults As Boolean
        Dim genFunction As GenFunction

        Select Case hdnActionState.Value
            Case "StopProc"
                StopProcedure()
            Case "DeleteItem"
                DeleteProcedure()
            Case "RescheduleProc"

                genFunction = New GenFunction()
                If validateDataPage() Then
                    funResults = SaveData()
                    If funResults = True Then
                        InitializeRepeater()
                        genFunction.RunScript(Me, "ShowError('Info','Procedure Scheduled ');", False)
                    Else
                        genFunction.RunScript(Me, "ShowError('Error','Error While Scheduling');", False)
                    End If
                End If
        End Select

    End Sub

    ''' <summary>
    ''' Follows the same pattern as rptr_History_ItemCommand for today's list. Here the confirmation
    ''' scripts pass True as RunScript's last argument where the history version passes False, and
    ''' the panel-switching scripts are not issued. ReSchedule fills the footer the same way and
    ''' sets hdnActionState to "RescheduleProc".
    ''' </summary>
    Protected Sub rptr_TableScheduledToday_ItemCommand(source As Object, e As RepeaterCommandEventArgs) Handles rptr_TableScheduledToday.ItemCommand
        Dim genFunction As New GenFunction
        Select Case e.CommandName
            Case "StopItem"

                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim hdnmedDesc As String = ""
                With rptr_TableScheduledToday
                    For i = 0 To rptr_TableScheduledToday.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_PDC_SLNO.Value = CType(.Items(i).FindControl("hdnDBSlno"), HtmlInputHidden).Value
                            hdn_PR_SLNO.Value = CType(.Items(i).FindControl("hdnPRSlNo"), HtmlInputHidden).Value
                            hdn_IT_CODE.Value = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            hdn_PDD_DATE.Value = CType(.Items(i).FindControl("hdnScheduleDate"), HtmlInputHidden).Value
                            hdnmedDesc = CType(.Items(i).FindControl("hdnMedDesc"), HtmlInputHidden).Value
                            Exit For
                        End If
                    Next

                End With


                If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdn_IT_CODE.Value, hdn_PDC_SLNO.Value)) Then
                    genFunction.RunScript(Me, "UserMsgBox('Would you like to Stop " + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + "','Stop Procedure')", True)
                    hdnActionState.Value = "StopProc"
                Else
                    genFunction.RunScript(Me, "UserMsgBox('" + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + " has already been Marked, Would you like to Stop this Procedure','Stop Procedure')", True)
                    hdnActionState.Value = "StopProc"
                End If


            Case "DeleteRow"

                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim hdnmedDesc As String = ""
                With rptr_TableScheduledToday
                    For i = 0 To rptr_TableScheduledToday.Items.Count - 1
                        If (CType(.Items(i).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_PDC_SLNO.Value = CType(.Items(i).FindControl("hdnDBSlno"), HtmlInputHidden).Value
                            hdn_PR_SLNO.Value = CType(.Items(i).FindControl("hdnPRSlNo"), HtmlInputHidden).Value
                            hdn_IT_CODE.Value = CType(.Items(i).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            hdn_PDD_DATE.Value = CType(.Items(i).FindControl("hdnScheduleDate"), HtmlInputHidden).Value
                            hdnmedDesc = CType(.Items(i).FindControl("hdnMedDesc"), HtmlInputHidden).Value

                            Exit For
                        End If
                    Next

                End With


                If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdn_IT_CODE.Value, hdn_PDC_SLNO.Value)) Then
                    genFunction.RunScript(Me, "UserMsgBox('Do you want to Delete " + System.Web.HttpUtility.JavaScriptStringEncode(hdnmedDesc) + "','Delete Procedure')", True)
                    hdnActionState.Value = "DeleteItem"
                End If


            Case "ReSchedule"
                With rptr_TableScheduledToday
                    Dim j As Integer
                    For j = 0 To rptr_TableScheduledToday.Items.Count - 1
                        If (CType(.Items(j).FindControl("hdnRowNumber"), HtmlInputHidden).Value = e.CommandArgument) Then
                            hdn_IT_CODE.Value = CType(.Items(j).FindControl("hdnMedCode"), HtmlInputHidden).Value
                            Exit For
                        End If
                    Next



                End With

                Dim ProcScheduleBLL As New ProcedureScheduleBLL
                Dim dtDisplay As New DataTable
                Dim drOutlet() As DataRow

                dtDisplay = ProcScheduleBLL.GetNurseProceduresbyCode(hdn_IT_CODE.Value)

                drOutlet = dtDisplay.Select("MH_CODE='" & CType(Session("HoCode"), String) & "'")

                With RptProcedScheduling
                    Dim repeatr As Control = RptProcedScheduling.Controls(RptProcedScheduling.Controls.Count - 1).Controls(0)
                    CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Value = drOutlet(0).Item("PDC_DESC")
                    CType(repeatr.FindControl("hidFootprocedureCode"), HtmlInputHidden).Value = drOutlet(0).Item("PD_CODE")

                    Ddloutlets.SelectedValue = drOutlet(0).Item("OU_CODE")
                    CType(repeatr.FindControl("TxtProcedurelist"), HtmlInputText).Disabled = True

                    Dim fromTextBoxT As HtmlInputText = DirectCast(repeatr.FindControl("txt_FooterTime"), HtmlInputText)
                    fromTextBoxT.Value = Date.Now.ToString("hh:mm tt", CultureInfo.InvariantCulture)

                    CType(repeatr.FindControl("txt_FooterDosage"), HtmlInputText).Focus()

                    hdnActionState.Value = "RescheduleProc"
                End With
        End Select


    End Sub

    ''' <summary>
    ''' For each data row, asks GetIfNotProMarked whether the procedure is still unmarked. If it is,
    ''' the delete button shows and the mark image is hidden; otherwise the reverse, so a marked
    ''' procedure offers no delete button. This makes one BLL call per row on every bind.
    ''' </summary>
    Protected Sub rptr_TableScheduledToday_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptr_TableScheduledToday.ItemDataBound
        Dim item As RepeaterItem = e.Item
        Dim ProcScheduleBLL As New ProcedureScheduleBLL

        If (item.ItemType = ListItemType.Item Or item.ItemType = ListItemType.AlternatingItem) Then
            Dim imgBtnMark As Image
            Dim imgbtndelete As ImageButton
            Dim hdnItCode As String = CType(item.FindControl("hdnMedCode"), HtmlInputHidden).Value
            Dim hdnPNC_Slno As String = CType(item.FindControl("hdnDBSlno"), HtmlInputHidden).Value
            imgbtndelete = DirectCast(item.FindControl("imgDelete"), ImageButton)
            imgBtnMark = DirectCast(item.FindControl("imgBtnMark"), Image)
            If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdnItCode, hdnPNC_Slno)) Then

                imgbtndelete.Visible = True
                imgBtnMark.Visible = False
            Else
                imgbtndelete.Visible = False
                imgBtnMark.Visible = True
            End If

        End If

    End Sub

    ''' <summary>
    ''' Applies the same delete-or-mark rule to the previous-schedule list, again with one
    ''' GetIfNotProMarked call per row.
    ''' </summary>
    Protected Sub rptr_History_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptr_History.ItemDataBound
        Dim item As RepeaterItem = e.Item
        Dim ProcScheduleBLL As New ProcedureScheduleBLL

        If (item.ItemType = ListItemType.Item Or item.ItemType = ListItemType.AlternatingItem) Then
            Dim imgBtnMark As Image
            Dim imgbtndelete As ImageButton
            Dim hdnItCode As String = CType(item.FindControl("hdnMedCode"), HtmlInputHidden).Value
            Dim hdnPNC_Slno As String = CType(item.FindControl("hdnDBSlno"), HtmlInputHidden).Value
            imgbtndelete = DirectCast(item.FindControl("imgDelete"), ImageButton)
            imgBtnMark = DirectCast(item.FindControl("imgBtnMark"), Image)


            If (ProcScheduleBLL.GetIfNotProMarked(Request.QueryString("IpNo"), hdnItCode, hdnPNC_Slno)) Then
                imgbtndelete.Visible = True
                imgBtnMark.Visible = False
            Else
                imgbtndelete.Visible = False
                imgBtnMark.Visible = True
            End If


        End If

    End Sub

    ''' <summary>
    ''' hdnPageState chooses the path. "CREATE" validates and saves at once and clears the grid on
    ''' success. "RESCHEDULE" only records "RescheduleProc" and shows a confirmation, leaving the
    ''' save to MsgButton_Click. Any other value does nothing.
    ''' </summary>
    Protected Sub btSave_Click(sender As Object, e As EventArgs) Handles btSave.Click
        Dim funResults As Boolean
        Dim genFunction As New GenFunction
        If (hdnPageState.Value = "CREATE") Then
            If (validateDataPage()) Then
                funResults = SaveData()
                If funResults = True Then
                    InitializeRepeater()
                End If
            End If

        ElseIf (hdnPageState.Value = "RESCHEDULE") Then
            hdnActionState.Value = "RescheduleProc"
            genFunction.RunScript(Me, "UserMsgBox('Do you want to Reschedule the Procedure','Continue Schedule Procedure')", False)
        End If
    End Sub
    ''' <summary>
    ''' A page method the client calls to get days × number of daily doses for the frequency in
    ''' paramData("FMCODE"), returned as text. With "4" days and three dose records it returns "12".
    ''' It returns an empty string when the frequency has no dose records, when days is empty, or on
    ''' any exception, such as a missing key or non-numeric days, which is logged. It does not use
    ''' the session.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function GetTotalAmount(ByVal paramData As Dictionary(Of String, String)) As String
        Dim nsProcedrBLL As New NSProcedureBLL
        Dim genFunction As New GenFunction
        Dim dtr As DataTableReader
        Dim dr As DataRow
        Dim TotalAmount As String = ""
        Dim Dt_Days As New DataTable
        Dt_Days.Columns.Add("FreqId")
        Try
            dtr = nsProcedrBLL.GetPrescFreqSubDetails(paramData.Item("FMCODE")).CreateDataReader()
            Dt_Days.Clear()
            Dim counter As Integer = 0
            ' Each record only adds a numbered row, so the record count is all that matters here.
            While (dtr.Read())

                dr = Dt_Days.NewRow()
                dr("FreqId") = counter
                counter = counter + 1
                Dt_Days.Rows.Add(dr)
            End While

            If (Dt_Days.Rows.Count > 0) Then
                Dim strDays As String = paramData.Item("Days")
                If (strDays <> "") Then

                    Dim TotalQuantity As Double = 0

                    TotalQuantity = CDbl(strDays) * Dt_Days.Rows.Count
                    TotalAmount = TotalQuantity
                Else
                    TotalAmount = ""
                End If

            End If


        Catch ex As Exception
            genFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        Return TotalAmount
    End Function

    ''' <summary>
    ''' Returns the procedures matching paramData("Text") for the session's HoCode as pick-list
    ''' JSON. Reading the session from a static page method is why EnableSession is set. Errors are
    ''' logged and give an empty string.
    ''' </summary>
    <System.Web.Services.WebMethod(EnableSession:=True)>
    Public Shared Function GetProcedureList(ByVal paramData As Dictionary(Of String, String)) As String
        Dim nsProcedrBLL As New NSProcedureBLL
        Dim genFunction As New GenFunction
        Dim ProcedureList As String = ""
        Try
            ProcedureList = ToPickList(nsProcedrBLL.GetProcedureList(CType(System.Web.HttpContext.Current.Session("HoCode"), String), paramData.Item("Text")), "PD_CODE", "PDC_DESC")
        Catch ex As Exception
            genFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        Return ProcedureList
    End Function

    ''' <summary>
    ''' Returns the frequencies matching paramData("Text") as pick-list JSON without touching the
    ''' session. Errors are logged and give an empty string.
    ''' </summary>
    <System.Web.Services.WebMethod()>
    Public Shared Function GetFrequencyList(ByVal paramData As Dictionary(Of String, String)) As String
        Dim nsProcedrBLL As New NSProcedureBLL
        Dim genFunction As New GenFunction
        Dim FrequencyList As String = ""
        Try
            FrequencyList = ToPickList(nsProcedrBLL.GetFrequencyList(paramData.Item("Text")), "FM_CODE", "FMC_DESC")
        Catch ex As Exception
            genFunction.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , Exception: " + ex.Message & " Exception Path : " & System.Web.HttpContext.Current.Request.RawUrl, ex, "", "")
        End Try
        Return FrequencyList
    End Function

    ''' <summary>The rows as the JSON list that the footer's pick lists show: [{"Code":..,"Desc":..}].</summary>
    Private Shared Function ToPickList(ByVal table As DataTable, ByVal codeColumn As String, ByVal descColumn As String) As String
        ' Each row becomes a two-key dictionary, so JavaScriptSerializer writes one object with
        ' Code and Desc per row, in table order. CStr raises an exception for a DBNull cell, and
        ' the calling page methods catch it and return an empty string.
        Dim items As New List(Of Dictionary(Of String, String))
        For Each row As DataRow In table.Rows
            items.Add(New Dictionary(Of String, String) From {{"Code", CStr(row(codeColumn))}, {"Desc", CStr(row(descColumn))}})
        Next
        Return New JavaScriptSerializer().Serialize(items)
    End Function

End Class
