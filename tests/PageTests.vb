Imports System.Net
Imports System.Net.Http
Imports System.Text.RegularExpressions

''' <summary>
''' The page's jobs over HTTP, signed in through the sign-in stand-in as user TSTU at counter TSTS.
''' </summary>
<Collection("Database")>
Public Class PageTests
    ''' <summary>
    ''' Turns alternating names and values into a dictionary. A repeated name keeps its last value.
    ''' </summary>
    Private Shared Function Values(ByVal ParamArray pairs As String()) As Dictionary(Of String, String)
        Dim result As New Dictionary(Of String, String)
        For i As Integer = 0 To pairs.Length - 1 Step 2
            result(pairs(i)) = pairs(i + 1)
        Next
        Return result
    End Function

    Private Shared Function Search(ByVal site As Site, ByVal fromDate As String, ByVal toDate As String, ParamArray more As String()) As String
        ' Posts back as if btnShow raised the event, with dd/MM/yyyy dates. Extra pairs such as
        ' hdnItemcode are added after the dates.
        Return site.PostBack(site.Open(), Values({"__EVENTTARGET", Site.Prefix & "btnShow", "txtFrmDate", fromDate, "txtToDate", toDate}.Concat(more).ToArray()))
    End Function

    <Fact>
    Public Sub OpensWithTheBackDaysTheCountsAndTheHospitalColumnOfACentralStore()
        ' The counter's back-days setting of 3 makes the page open from today minus 3 to today,
        ' which leaves out TSTOPEN2 at four days back.
        Dim high As Integer = TestData.AddRequest("TSTS", Date.Today.AddDays(-3), "TSTOPEN1")
        TestData.Query("UPDATE store_request SET srd_priority = 'H', secdate = now() WHERE src_slno = @p0", high)
        TestData.AddRequest("TSTS", Date.Today.AddDays(-4), "TSTOPEN2")
        ' Date.Now falls within today, so TSTOPEN3 is listed.
        TestData.AddRequest("TSTS", Date.Now, "TSTOPEN3")
        Dim site As Site = Site.SignedIn()

        Dim html As String = site.Open()
        Assert.Matches("txtFrmDate[^>]*value=""" & Date.Today.AddDays(-3).ToString("dd\/MM\/yyyy") & """", html)
        Assert.Matches("txtToDate[^>]*value=""" & Date.Today.ToString("dd\/MM\/yyyy") & """", html)
        Assert.Equal({"TSTOPEN1", "TSTOPEN3"}, Site.DocNumbers(html))
        ' The order is High Priority, Cancelled, Sanctioned, Sanction Pending, Total. TSTOPEN1 is
        ' high and has a secdate, TSTOPEN3 is pending, and two are listed.
        Assert.Equal("1 0 1 1 2", Site.Counts(html))
        ' With no hospital_settings row the column is hidden. The row set to true below shows it.
        Assert.Contains("<th style='display:none;'>Hospital", html)

        TestData.Query("INSERT INTO hospital_settings VALUES ('TSTH', true)")
        Assert.Contains("<th style=''>Hospital", site.Open())
    End Sub

    <Fact>
    Public Sub SearchesAnotherRangeAndWarnsWhenFromIsAfterTo()
        TestData.AddRequest("TSTS", #4/1/2018#, "TSTRANGE")
        Dim site As Site = Site.SignedIn()
        Assert.Equal({"TSTRANGE"}, Site.DocNumbers(Search(site, "01/04/2018", "01/04/2018")))
        Dim wrong As String = Search(site, "02/04/2018", "01/04/2018")
        ' A from date after the to date gives a warning script and no rows.
        Assert.Contains("ShowError('Warning','From date cannot be greater than to date')", wrong)
        Assert.Empty(Site.DocNumbers(wrong))
    End Sub

    <Fact>
    Public Sub FiltersByItem()
        TestData.AddItem(TestData.AddRequest("TSTS", #5/1/2018#, "TSTITEM1"), "TSTI1", 1, 0)
        TestData.AddItem(TestData.AddRequest("TSTS", #5/1/2018#, "TSTITEM2"), "TSTI2", 1, 0)
        ' The item code travels in the hidden field hdnItemcode, not in the search text box.
        Assert.Equal({"TSTITEM2"}, Site.DocNumbers(Search(Site.SignedIn(), "01/05/2018", "01/05/2018", "hdnItemcode", "TSTI2")))
    End Sub

    <Fact>
    Public Sub FiltersBySummaryBoxAndOrdersBySanctionDate()
        Dim older As Integer = TestData.AddRequest("TSTS", #6/1/2018#, "TSTSANC1")
        Dim newer As Integer = TestData.AddRequest("TSTS", #6/1/2018#, "TSTSANC2")
        TestData.AddRequest("TSTS", #6/1/2018#, "TSTPEND")
        ' Sanction dates of 2 and 3 June give the two requests a known order. TSTPEND has no
        ' secdate and counts as pending.
        TestData.Query("UPDATE store_request SET secdate = @p1 WHERE src_slno = @p0", older, #6/2/2018#)
        TestData.Query("UPDATE store_request SET secdate = @p1 WHERE src_slno = @p0", newer, #6/3/2018#)
        Dim site As Site = Site.SignedIn()

        ' Summery set to radSanctioned keeps only sanctioned requests and marks that box active.
        Dim html As String = site.PostBack(site.Open(), Values("txtFrmDate", "01/06/2018", "txtToDate", "01/06/2018", "Summery", "radSanctioned"))
        Assert.Equal({"TSTSANC1", "TSTSANC2"}, Site.DocNumbers(html))
        Assert.Contains("$('.Sanctioned').addClass('SummaryActive');", html)
        Assert.Equal("0 0 2 1 3", Site.Counts(html))
        ' OrrderSanctioned=Y lists the newest sanction first.
        html = site.PostBack(html, Values("Summery", "radSanctioned"), "?OrrderSanctioned=Y")
        Assert.Equal({"TSTSANC2", "TSTSANC1"}, Site.DocNumbers(html))
    End Sub

    <Fact>
    Public Sub ShowsRemarksAndCancelsThroughThePageMethods()
        Dim one As Integer = TestData.AddRequest("TSTS", #7/1/2018#, "TSTCAN1")
        Dim two As Integer = TestData.AddRequest("TSTS", #7/1/2018#, "TSTCAN2")
        TestData.AddItem(one, "TSTI1", 10, 0)
        TestData.Query("INSERT INTO user_menu_right VALUES ('TSTH', 'TSTC', 'PS', 'ALLOW_CANCEL_PENDING_REQUESTION')")
        Dim site As Site = Site.SignedIn(user:="TSTC")
        ' The list ends with a comma, which canceldata drops as an empty entry.
        Dim cancel As String = "{""slno"":""" & one & "," & two & ","",""cancelreason"":""Not needed""}"

        ' The item has nothing sanctioned, so AppStatus is empty.
        Assert.Matches("""Item"":""Test Paracetamol"",""ReqQty"":""10"",""Remarks"":""urgent"",""AppStatus"":""""", site.CallMethod("GetRemarks", "{""srslno"":""" & one & """}"))
        ' A user without the right who calls the page method directly cancels nothing.
        Assert.Contains("You have no right to cancel pending requests", Site.SignedIn(user:="TSTU2").CallMethod("cancelclk", cancel))
        ' Before cancelling, both requests are pending. After cancelling, the counts show 2
        ' cancelled and each row's Cancelled marker is displayed.
        Assert.Equal("0 0 0 2 2", Site.Counts(Search(site, "01/07/2018", "01/07/2018")))
        Assert.Equal("{""d"":""2 request(s) cancelled""}", site.CallMethod("cancelclk", cancel))
        Dim html As String = Search(site, "01/07/2018", "01/07/2018")
        Assert.Equal("0 2 0 2 2", Site.Counts(html))
        Assert.Matches("(?s)title=""Cancelled"" class=""cancel Legend LGShadow"" style='display:block;.*title=""Cancelled"" class=""cancel Legend LGShadow"" style='display:block;", html)
        ' The database keeps the cancelling user and the reason.
        Assert.Equal("TSTC|Not needed", String.Join("|", TestData.Query("SELECT src_cancelby, src_cancelreason FROM store_request WHERE src_slno = @p0", two).Rows(0).ItemArray))
    End Sub

    <Fact>
    Public Sub ShowsTheCancelButtonOnlyWithTheRight()
        TestData.Query("INSERT INTO user_menu_right VALUES ('TSTH', 'TSTU', 'PS', 'ALLOW_CANCEL_PENDING_REQUESTION')")
        ' TSTU has the right and TSTU2 does not, and the page writes a show or a hide script to
        ' match.
        Assert.Contains("$('#CloseButton').show()", Site.SignedIn().Open())
        Assert.Contains("$('#CloseButton').hide()", Site.SignedIn(user:="TSTU2").Open())
    End Sub

    <Fact>
    Public Sub ReloadsTheListWhenTheCounterChanges()
        TestData.AddRequest("TSTS2", #8/1/2018#, "TSTCOUNTER")
        Dim site As Site = Site.SignedIn("TSTS2")
        ' Posting btnCounterChange with the session's counter TSTS2 raises its change event.
        Dim html As String = site.PostBack(site.Open(), Values("txtFrmDate", "01/08/2018", "txtToDate", "01/08/2018", "btnCounterChange", "TSTS2"))
        Assert.Equal({"TSTCOUNTER"}, Site.DocNumbers(html))
        ' Page_Load fills the list on every postback; the changed counter fills it once more (ServerChange).
        Assert.Equal(2, Regex.Matches(html, Regex.Escape("$('.Total').addClass('SummaryActive');")).Count)
    End Sub

    <Fact>
    Public Sub SendsAVisitWithoutASessionToTheSignIn()
        ' Redirects are not followed, so the 302 and its Location can be checked. ReturnUrl holds
        ' the url-encoded address of the page.
        Dim response As HttpResponseMessage = New Site(followRedirects:=False).Send(HttpMethod.Get, Site.Page)
        Assert.Equal(HttpStatusCode.Found, response.StatusCode)
        Assert.Equal("/Login.aspx?ReturnUrl=%2fPharmacyStore%2fPendingRequest.aspx", response.Headers.Location.OriginalString)
    End Sub
End Class
