Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>A nurse's browser on the running site: signs in through the stand-in, opens the page and posts its
''' form back as a browser does (text and hidden fields but disabled ones, the selected options, the clicked button).</summary>
Public Class PageSession
    Public Const Site As String = "http://127.0.0.1:8080"
    Public Const PagePath As String = "/NS/ProcedureScheduling.aspx?IpNo=IP0001&DoCode=DR001&Pt_No=PT0001"

    Private ReadOnly client As HttpClient
    Public Property Html As String
    Public ReadOnly Property Fields As New Dictionary(Of String, String)
    Private ReadOnly inputNames As New List(Of String)

    Public Sub New(Optional ByVal signIn As Boolean = True)
        client = New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()}) With {.BaseAddress = New Uri(Site)}
        If signIn Then
            Load(client.PostAsync("/SignIn.aspx", New FormUrlEncodedContent(New Dictionary(Of String, String) From {
                {"UserCode", "N001"}, {"HoCode", "H01"}, {"OutletCode", "OU01"}, {"ReturnUrl", PagePath}})).Result)
        End If
    End Sub

    Public Function Open() As HttpResponseMessage
        Dim response As HttpResponseMessage = client.GetAsync(PagePath).Result
        Load(response)
        Return response
    End Function

    ''' <summary>The full name of the first field or button whose name ends with the given one.</summary>
    Public Function Name(ByVal endsWith As String) As String
        Return inputNames.First(Function(n) n.EndsWith(endsWith))
    End Function

    Default Public Property Field(ByVal endsWith As String) As String
        Get
            Return Fields(Name(endsWith))
        End Get
        Set(ByVal value As String)
            Fields(Name(endsWith)) = value
        End Set
    End Property

    ''' <summary>The name prefix (e.g. rptr_History$ctl02$) of the list row that shows the procedure.</summary>
    Public Function RowPrefix(ByVal list As String, ByVal procedure As String) As String
        Dim descField As String = Fields.Keys.First(Function(n) n.StartsWith(list & "$") AndAlso n.EndsWith("$hdnMedDesc") AndAlso Fields(n) = procedure)
        Return descField.Substring(0, descField.Length - "hdnMedDesc".Length)
    End Function

    ''' <summary>The markup of that row, or Nothing once the list no longer shows it.</summary>
    Public Function Row(ByVal list As String, ByVal procedure As String) As String
        Dim match As Match = Regex.Match(Html, "name=""(" & Regex.Escape(list) & "\$ctl\d+\$)hdnMedDesc""[^>]*value=""" & Regex.Escape(procedure) & """.*?</tr>", RegexOptions.Singleline)
        Return If(match.Success, match.Value, Nothing)
    End Function

    ''' <summary>Calls a page method as the page's script does: a JSON POST to ProcedureScheduling.aspx/NAME.</summary>
    Public Function PageMethod(ByVal methodName As String, ByVal json As String) As String
        Return client.PostAsync("/NS/ProcedureScheduling.aspx/" & methodName, New StringContent(json, Text.Encoding.UTF8, "application/json")).Result.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>Clicks an image button (posting NAME.x and NAME.y).</summary>
    Public Function Click(ByVal button As String) As String
        Return Post(button & ".x", "5", button & ".y", "5")
    End Function

    Public Function Post(ByVal ParamArray extra() As String) As String
        Dim body As New Dictionary(Of String, String)(Fields)
        For i As Integer = 0 To extra.Length - 1 Step 2
            body(extra(i)) = extra(i + 1)
        Next
        Load(client.PostAsync(PagePath, New FormUrlEncodedContent(body)).Result)
        Return Html
    End Function

    Private Sub Load(ByVal response As HttpResponseMessage)
        Html = response.Content.ReadAsStringAsync().Result
        Fields.Clear()
        inputNames.Clear()
        For Each input As Match In Regex.Matches(Html, "<input\b[^>]*>")
            Dim attributes As Dictionary(Of String, String) = Regex.Matches(input.Value, "([\w-]+)=""([^""]*)""").Cast(Of Match)().
                GroupBy(Function(a) a.Groups(1).Value.ToLowerInvariant()).ToDictionary(Function(g) g.Key, Function(g) WebUtility.HtmlDecode(g.First().Groups(2).Value))
            If Not attributes.ContainsKey("name") Then Continue For
            inputNames.Add(attributes("name"))
            Dim type As String = If(attributes.ContainsKey("type"), attributes("type"), "text")
            If (type = "text" OrElse type = "hidden") AndAlso Not attributes.ContainsKey("disabled") Then
                Fields(attributes("name")) = If(attributes.ContainsKey("value"), attributes("value"), "")
            End If
        Next
        For Each sel As Match In Regex.Matches(Html, "<select name=""([^""]+)""[^>]*>(.*?)</select>", RegexOptions.Singleline)
            Dim options As MatchCollection = Regex.Matches(sel.Groups(2).Value, "<option( selected=""selected"")? value=""([^""]*)""")
            Dim chosen As Match = If(options.Cast(Of Match)().FirstOrDefault(Function(o) o.Groups(1).Success), options(0))
            inputNames.Add(sel.Groups(1).Value)
            Fields(sel.Groups(1).Value) = WebUtility.HtmlDecode(chosen.Groups(2).Value)
        Next
    End Sub

End Class
