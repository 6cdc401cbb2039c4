''' <summary>
''' The running site (tools/start.sh) as a browser reaches it: one session, the last page it got,
''' its postbacks and its page method calls.
''' </summary>
Public Class PageClient
    Public Shared ReadOnly PageUrl As String = If(Environment.GetEnvironmentVariable("HK_PAGE_URL"), "http://127.0.0.1:8080/HK/PendingCleaningRequest.aspx")
    Private ReadOnly _http As New HttpClient(New HttpClientHandler With {.CookieContainer = New CookieContainer()})
    Public Html As String

    Public Function Open() As String
        Html = _http.GetStringAsync(PageUrl).Result
        Return Html
    End Function

    ''' <summary>Posts the last page back as __doPostBack does, with the given form fields.</summary>
    Public Function PostBack(ByVal target As String, ByVal argument As String, ByVal ParamArray fields() As String) As String
        Dim form As New Dictionary(Of String, String)
        For Each m As Match In Regex.Matches(Html, "<input type=""hidden"" name=""(__\w+)"" id=""\w+"" value=""([^""]*)""")
            form(m.Groups(1).Value) = WebUtility.HtmlDecode(m.Groups(2).Value)
        Next
        form("__EVENTTARGET") = target
        form("__EVENTARGUMENT") = argument
        For Each field As String In fields
            form(field.Split("="c)(0)) = field.Substring(field.IndexOf("="c) + 1)
        Next
        Dim body As String = String.Join("&", form.Select(Function(kv) WebUtility.UrlEncode(kv.Key) & "=" & WebUtility.UrlEncode(kv.Value)))
        Html = Send(PageUrl, body, "application/x-www-form-urlencoded")
        Return Html
    End Function

    ''' <summary>Calls the page method GetSaved as the page's script does; answers its JSON.</summary>
    Public Function GetSaved(ByVal paramData As String) As String
        Return Send(PageUrl & "/GetSaved", "{""paramData"":" & paramData.Replace("'", """") & "}", "application/json")
    End Function

    Private Function Send(ByVal url As String, ByVal body As String, ByVal contentType As String) As String
        Dim answer As HttpResponseMessage = _http.PostAsync(url, New StringContent(body, Encoding.UTF8, contentType)).Result
        Return answer.Content.ReadAsStringAsync().Result
    End Function

    ''' <summary>The request numbers that the grid lists, in order.</summary>
    Public Shared Function Listed(ByVal html As String) As String()
        Return Regex.Matches(html, "\$hidReqNo"" id=""[^""]*"" type=""hidden"" value=""([^""]*)""").Cast(Of Match)().Select(Function(m) m.Groups(1).Value).ToArray()
    End Function

    ''' <summary>The grid row of one request.</summary>
    Public Shared Function RowOf(ByVal html As String, ByVal reqNo As String) As String
        Return html.Split({"</tr>"}, StringSplitOptions.None).Single(Function(row) Listed(row).Contains(reqNo))
    End Function
End Class

''' <summary>The site's database, found through the connection string of src/web.config.</summary>
Public Module Database
    Private ReadOnly ConnectionString As String = XDocument.Load(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src", "web.config")) _
        .Descendants("add").First(Function(e) CStr(e.Attribute("name")) = "HouseKeeping").Attribute("connectionString").Value

    ''' <summary>Runs the SQL with @p0, @p1, … bound to the values; answers the first row's values by column.</summary>
    Public Function Sql(ByVal text As String, ByVal ParamArray values() As Object) As Dictionary(Of String, Object)
        Using con As New NpgsqlConnection(ConnectionString), cmd As New NpgsqlCommand(text, con)
            con.Open()
            For i As Integer = 0 To values.Length - 1
                cmd.Parameters.AddWithValue("p" & i, values(i))
            Next
            Using reader As NpgsqlDataReader = cmd.ExecuteReader()
                If Not reader.Read() Then Return Nothing
                Return Enumerable.Range(0, reader.FieldCount).ToDictionary(Function(i) reader.GetName(i), Function(i) reader.GetValue(i))
            End Using
        End Using
    End Function

    Public Sub EmptyRequests()
        Sql("TRUNCATE HK_CLEANING; INSERT INTO DEPARTMENT VALUES ('ICU', 'Intensive Care') ON CONFLICT DO NOTHING;" &
            " INSERT INTO USERS VALUES ('U1', 'Nurse Mary') ON CONFLICT DO NOTHING")
    End Sub

    ''' <summary>A request made the given minutes after 08:00 on 14/12/2026, at a bed or a location.</summary>
    Public Sub AddRequest(ByVal reqNo As String, ByVal minutes As Integer, ByVal bed As String, ByVal location As String, ByVal priority As String, ByVal status As String)
        Sql("INSERT INTO HK_CLEANING (REQ_NO, REQ_DATE, REQ_DEPT, REQ_USER, BED_CODE, LOC_CODE, REQ_REMARKS, PRIORITY, REQ_STATUS)" &
            " VALUES (@p0, @p1, 'ICU', 'U1', @p2, @p3, 'spill', @p4, @p5)", reqNo, New Date(2026, 12, 14, 8, 0, 0).AddMinutes(minutes), bed, location, priority, status)
    End Sub

    Public Function Request(ByVal reqNo As String) As Dictionary(Of String, Object)
        Return Sql("SELECT * FROM HK_CLEANING WHERE REQ_NO = @p0", reqNo)
    End Function
End Module
