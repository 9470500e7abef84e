Imports Cylaza.Mediware.CAS.Domain

''' <summary>
''' The Database collection shares one TestData fixture, and xUnit does not run its tests in
''' parallel. Rows added by one test stay for the others, so each test keeps to its own dates and
''' counters.
''' </summary>
<Collection("Database")>
Public Class DomainTests
    Private ReadOnly requests As New PendingRequestBLL

    Private Function Fetch(ByVal counter As String, ByVal itemCode As String) As DataTable
        ' Every fetch covers 10 to 12 March 2020 with an empty request type.
        Return requests.PendingRequestFetch(counter, #3/10/2020#, #3/12/2020#, "", itemCode)
    End Function

    <Fact>
    Public Sub FetchTakesWholeDaysAtBothEndsOfTheCounterOnly()
        ' Midnight on the 10th and 23:59:59 on the 12th are inside. 23:59:59 on the 9th and
        ' midnight on the 13th are outside. The TSTS2 request is excluded by counter.
        Dim first As Integer = TestData.AddRequest("TSTS", #3/10/2020#)
        Dim last As Integer = TestData.AddRequest("TSTS", #3/12/2020 11:59:59 PM#)
        TestData.AddRequest("TSTS", #3/9/2020 11:59:59 PM#)
        TestData.AddRequest("TSTS", #3/13/2020#)
        TestData.AddRequest("TSTS2", #3/11/2020#)
        ' The upper-case names still resolve, because DataRow lookup by column name falls back to
        ' ignoring case.
        Dim slnos = Fetch("TSTS", "").Rows.Cast(Of DataRow).Select(Function(row) CInt(row("SRC_SLNO")))
        Assert.Equal({first, last}, slnos)
    End Sub

    <Fact>
    Public Sub FetchFiltersByItemAndNeverGivesNullFlags()
        Dim withItem As Integer = TestData.AddRequest("TSTS2", #3/11/2020#)
        ' 4 of 10 sanctioned makes this request PS. 5 of 5 below makes its request FS.
        TestData.AddItem(withItem, "TSTI1", 10, 4)
        Dim full As Integer = TestData.AddRequest("TSTS2", #3/11/2020#)
        TestData.AddItem(full, "TSTI2", 5, 5)
        Dim empty As Integer = TestData.AddRequest("TSTS2", #3/11/2020#)

        Dim found As DataTable = Fetch("TSTS2", "TSTI1")
        Assert.Equal(withItem, CInt(Assert.Single(found.Rows)("SRC_SLNO")))
        Assert.Equal("PS", found.Rows(0)("Approved"))
        Dim all As DataTable = Fetch("TSTS2", "")
        Assert.Equal("FS", all.Select("SRC_SLNO=" & full).Single()("Approved"))
        Dim none As DataRow = all.Select("SRC_SLNO=" & empty).Single()
        For Each column As String In {"TYP", "SRD_PRIORITY", "SRC_CANCEL", "Approved"}
            Assert.False(IsDBNull(none(column)), column)
        Next
        ' TYP is the outlet type O of TSTO. Priority and cancel are N although AddRequest never
        ' sets them, and Approved is ''.
        Assert.Equal("O|N|N|", String.Join("|", none("TYP"), none("SRD_PRIORITY"), none("SRC_CANCEL"), none("Approved")))
    End Sub

    <Fact>
    Public Sub CancelMarksTheListedRequestsAndAnEmptyListNone()
        Dim one As Integer = TestData.AddRequest("TSTS", #1/1/2019#)
        Dim two As Integer = TestData.AddRequest("TSTS", #1/1/2019#)
        Dim other As Integer = TestData.AddRequest("TSTS", #1/1/2019#)
        ' An empty list cancels nothing. The second call cancels exactly the two listed requests,
        ' and "other" keeps N with empty cancel fields.
        Assert.Equal("0 request(s) cancelled", requests.canceldata("", "TSTU", "none"))
        Assert.Equal("2 request(s) cancelled", requests.canceldata(one & "," & two, "TSTU", "Not needed"))
        Dim rows As DataTable = TestData.Query("SELECT src_slno, src_cancel, src_cancelby, src_cancelreason, src_canceldate IS NOT NULL AS dated " &
            "FROM store_request WHERE src_slno IN (@p0, @p1, @p2) ORDER BY src_slno", one, two, other)
        Assert.Equal({"Y|TSTU|Not needed|True", "Y|TSTU|Not needed|True", "N|||False"},
            rows.Rows.Cast(Of DataRow).Select(Function(r) String.Join("|", r(1), r(2), r(3), r(4))))
    End Sub

    <Fact>
    Public Sub RemarksOfARequestWithNoItemsAreNone()
        Assert.Empty(requests.GetRequistionItemRemarks(CStr(TestData.AddRequest("TSTS", #1/1/2019#))).Rows)
    End Sub

    <Fact>
    Public Sub RightsAreTheUsersOwnInTheModule()
        ' TSTR2's right is in module OP, so it must not count for PS.
        TestData.Query("INSERT INTO user_menu_right VALUES ('TSTH', 'TSTR1', 'PS', 'ALLOW_CANCEL_PENDING_REQUESTION'), ('TSTH', 'TSTR2', 'OP', 'ALLOW_CANCEL_PENDING_REQUESTION')")
        Dim menu As New MenuBLL
        Assert.Single(menu.GetUserMenuData("TSTH", "TSTR1", "Test User", "PS", "S", "").Rows)
        Assert.Empty(menu.GetUserMenuData("TSTH", "TSTR2", "Test User", "PS", "S", "").Rows)
    End Sub

    <Fact>
    Public Sub BackDaysOfACounterWithNoneSetAreNoRows()
        ' store_param holds a row only for TSTS.
        Assert.Empty(New PharmacyStoreBLL().Getpendingreqbackday("TSTS2", "TSTH").Rows)
    End Sub

    <Fact>
    Public Sub ConvertToDateRefusesAWrongDate()
        Dim result As Date
        ' TryParseExact refuses 31 February. 29 February 2020 parses because 2020 is a leap year.
        Assert.False(New GenFunction().ConvertToDate("31/02/2020", result, "dd/MM/yyyy"))
        Assert.True(New GenFunction().ConvertToDate("29/02/2020", result, "dd/MM/yyyy"))
        Assert.Equal(#2/29/2020#, result)
    End Sub
End Class
