''' <summary>The page's jobs through the running site, each on requests that the test puts into the database.</summary>
Public Class PendingCleaningRequestTests
    ''' <summary>
    ''' A pending row's grid markup is expected to carry this colour, and a held row is expected to
    ''' show green instead.
    ''' </summary>
    Private Const Red As String = "color:rgb(167, 5, 5);"
    ''' <summary>
    ''' Held rows are expected to render their Hold button with this attribute, so a request already
    ''' on hold can't be held again.
    ''' </summary>
    Private Const HoldDisabled As String = "disabled='disabled'"

    Public Sub New()
        ' xUnit makes a new instance for each test, so every test starts with an empty HK_CLEANING
        ' table, while department ICU and user U1 stay in place for the inserted requests.
        EmptyRequests()
    End Sub

    <Fact>
    Public Sub Open_ListsPendingAndHeldRequestsWithPriorityAndHoldState()
        ' The minutes set REQ_DATE, and RetriveCleaningRequest orders by it, so R1 lists before
        ' R2. R3 is cleaned ("C"), so the grid is expected to leave it out.
        AddRequest("R1", 1, "B-1", "", "High", "P")
        AddRequest("R2", 2, "", "L-2", "Normal", "H")
        AddRequest("R3", 3, "B-3", "", "High", "C")

        Dim html As String = New PageClient().Open()

        Assert.Equal({"R1", "R2"}, PageClient.Listed(html))
        Assert.DoesNotContain("No Data Found", html)
        Dim pending As String = PageClient.RowOf(html, "R1"), held As String = PageClient.RowOf(html, "R2")
        Assert.Contains(Red, pending)
        Assert.DoesNotContain(HoldDisabled, pending)
        Assert.Contains("color:green;", held)
        Assert.Contains(HoldDisabled, held)
        ' A request with a bed code gets CLPLACE 'BED'. One with an empty bed code gets its
        ' location code as Locno, which is L-2 here.
        Assert.Contains("value=""BED""", pending)
        Assert.Contains("value=""L-2""", held)
    End Sub

    <Fact>
    Public Sub Open_WithNoOpenRequest_WarnsNoDataFound()
        AddRequest("R1", 1, "B-1", "", "High", "C")

        Dim html As String = New PageClient().Open()

        Assert.Contains("ShowError('Warning','No Data Found ');", html)
        Assert.Empty(PageClient.Listed(html))
    End Sub

    <Fact>
    Public Sub Pager_ReachesTheFourteenthRequestOnPageTwo()
        For i As Integer = 1 To 14
            AddRequest("R" & i.ToString("00"), i, "B-" & i, "", "Normal", "P")
        Next
        Dim page As New PageClient()

        ' With 14 requests, the grid is expected to show 13 on page one and only R14 after the
        ' Page$2 postback.
        Assert.Equal(13, PageClient.Listed(page.Open()).Length)
        Dim second As String = page.PostBack("grdPendingReqCle", "Page$2")

        Assert.Equal({"R14"}, PageClient.Listed(second))
    End Sub

    <Fact>
    Public Sub Refresh_TakesTheRowsThatFitTheWindowAsPageSize()
        For i As Integer = 1 To 6
            AddRequest("R" & i, i, "B-" & i, "", "Normal", "P")
        Next
        Dim page As New PageClient()
        page.Open()

        ' hidHeight=5 is expected to make the page size five rows, so the sixth request falls off
        ' page one.
        Assert.Equal({"R1", "R2", "R3", "R4", "R5"}, PageClient.Listed(page.PostBack("btnSearch", "", "hidHeight=5")))
    End Sub

    <Fact>
    Public Sub GetSaved_MarksTheRequestCleanedAndTheGridDropsIt()
        AddRequest("R1", 1, "B-1", "", "High", "P")
        AddRequest("R2", 2, "", "L-2", "Normal", "P")
        Dim page As New PageClient()
        page.Open()

        ' In this time, 09:30 PM should be stored as 21:30 on 14 December 2026.
        Dim answer As String = page.GetSaved("{'cDate':'14/12/2026 09:30 PM','reqNo':'R1','empCode':'E7','rMark':'mopped','pLace':'BED','locCode':'B-1'}")

        ' A page method's JSON answer arrives wrapped in "d". STATUS "1" means the update changed
        ' the row.
        Assert.Equal("{""d"":{""STATUS"":""1""}}", answer)
        Dim row As Dictionary(Of String, Object) = Request("R1")
        Assert.Equal("C", row("req_status"))
        Assert.Equal(New Date(2026, 12, 14, 21, 30, 0), row("cleaned_date"))
        Assert.Equal("E7", row("cleaned_by"))
        Assert.Equal("mopped", row("cleaned_remarks"))
        ' mh_code comes through dto.MH_CODE. The test expects the site's hospital code MH01 there.
        Assert.Equal("MH01", row("mh_code"))
        Assert.Equal({"R2"}, PageClient.Listed(page.Open()))
    End Sub

    <Fact>
    Public Sub GetSaved_AnswersZeroAndChangesNothing_OnAMissingOrBadTimeAnotherPlaceOrAnotherBed()
        AddRequest("R1", 1, "B-1", "", "High", "P")
        Dim page As New PageClient()
        page.Open()

        ' There are four rejected cases: an empty time, a time in another shape, place ROOM
        ' (neither BED nor LOC), and bed B-2. For B-2, RequestFilter matches no row, so
        ' ExecuteNonQuery returns 0.
        For Each paramData As String In {
                "{'cDate':'','reqNo':'R1','empCode':'E7','rMark':'x','pLace':'BED','locCode':'B-1'}",
                "{'cDate':'2026-12-14 09:30','reqNo':'R1','empCode':'E7','rMark':'x','pLace':'BED','locCode':'B-1'}",
                "{'cDate':'14/12/2026 09:30 AM','reqNo':'R1','empCode':'E7','rMark':'x','pLace':'ROOM','locCode':'B-1'}",
                "{'cDate':'14/12/2026 09:30 AM','reqNo':'R1','empCode':'E7','rMark':'x','pLace':'BED','locCode':'B-2'}"}
            Assert.Equal("{""d"":{""STATUS"":""0""}}", page.GetSaved(paramData))
            Dim row As Dictionary(Of String, Object) = Request("R1")
            Assert.Equal("P", row("req_status"))
            Assert.Equal(DBNull.Value, row("cleaned_date"))
        Next

        ' Four levels up from the test binaries is the folder that holds src. This is the file
        ' that AddToLogFile appends to.
        Dim log As New FileInfo(Path.Combine(AppContext.BaseDirectory, "..", "..", "..", "..", "src", "App_Data", "HouseKeeping.log"))
        Dim logged As Long = If(log.Exists, log.Length, 0)
        ' A rejected request is expected to be answered 0 without anything being appended to the
        ' log.
        Assert.Equal("{""d"":{""STATUS"":""0""}}", page.GetSaved("{'cDate':'','reqNo':'R1','empCode':'E7','rMark':'x','pLace':'ROOM','locCode':'B-1'}"))
        ' FileInfo caches Exists and Length, so it must be refreshed before the second reading.
        log.Refresh()
        Assert.Equal(logged, If(log.Exists, log.Length, 0))
    End Sub

    <Fact>
    Public Sub HoldSave_PutsTheRequestOnHoldAndDisablesItsHoldButton()
        AddRequest("R1", 1, "", "L-1", "Normal", "P")
        Dim page As New PageClient()
        page.Open()

        ' HOLD_BY is expected to take hidEmployee (E9). The typed name in txtHoldEmployee is only
        ' checked for being non-empty.
        Dim html As String = page.PostBack("btnHoldSave", "", "hidreqno=R1", "hidClPlaceMain=LOC", "hidClPlNoMain=L-1",
                                           "txtHoldRemarks=patient asleep", "txtHoldEmployee=Ann", "hidEmployee=E9")

        Assert.Contains("ShowError('Info','Data saved successfully ')", html)
        Dim row As Dictionary(Of String, Object) = Request("R1")
        Assert.Equal("H", row("req_status"))
        Assert.Equal("patient asleep", row("hold_remarks"))
        Assert.Equal("E9", row("hold_by"))
        Assert.Contains(HoldDisabled, PageClient.RowOf(html, "R1"))
    End Sub

    <Fact>
    Public Sub HoldSave_WarnsAndKeepsTheDialogOpen_WithoutRemarksEmployeePlaceOrMatchingBed()
        AddRequest("R1", 1, "B-1", "", "Normal", "P")
        Dim page As New PageClient()
        page.Open()
        ' In the LOC case, B-1 is treated as a location code. The row has B-1 as its bed and an
        ' empty location, so no row matches and the hold fails.
        Dim cases As New Dictionary(Of String, String()) From {
            {"ShowError('Warning','Enter Remarks');", {"txtHoldRemarks=", "txtHoldEmployee=Ann", "hidClPlaceMain=BED"}},
            {"ShowError('Warning','Enter employee');", {"txtHoldRemarks=busy", "txtHoldEmployee=", "hidClPlaceMain=BED"}},
            {"ShowError('Error','Location and bed is missing....');", {"txtHoldRemarks=busy", "txtHoldEmployee=Ann", "hidClPlaceMain="}},
            {"ShowError('Warning','Failed to Hold');", {"txtHoldRemarks=busy", "txtHoldEmployee=Ann", "hidClPlaceMain=LOC"}}}

        For Each warning As KeyValuePair(Of String, String()) In cases
            Dim html As String = page.PostBack("btnHoldSave", "", warning.Value.Concat({"hidreqno=R1", "hidClPlNoMain=B-1", "hidEmployee=E9"}).ToArray())
            Assert.Contains(warning.Key, html)
            ' PopupHold is expected after the warning, which reopens the hold dialog so the user
            ' can correct it.
            Assert.Contains("PopupHold();", html.Substring(html.IndexOf(warning.Key)))
            Dim row As Dictionary(Of String, Object) = Request("R1")
            Assert.Equal("P", row("req_status"))
            Assert.Equal(DBNull.Value, row("hold_remarks"))
        Next
    End Sub
End Class
