Imports Cylaza.Mediware.CAS.Domain
Imports System.Web
Imports System.Web.Services
Imports System.Web.UI.WebControls
Imports System.Text

Partial Class PharmacyStore_PendingRequest
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState
    ''' <summary>
    ''' GenFunction instance shared by the page's instance methods for session checks, logging,
    ''' script registration and date handling; the shared web methods below create their own because
    ''' they run without a page instance.
    ''' </summary>
    Dim _genFun As New GenFunction
    ''' <summary>
    ''' The first request sets the central-store flag and seeds the date range from the store's
    ''' look-back setting, then loads the list; a postback only reloads the list from the posted
    ''' dates. Rights are applied on every request, and errors are logged but not shown.
    ''' </summary>
    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' CheckSession runs outside the Try, so anything it raises bypasses the page's logging
        ' handler.
        _genFun.CheckSession()
        Try
            If Not (Page.IsPostBack) Then
                Dim ObjStore As New PharmacyStoreBLL
                Dim objSettings As New SettingsBLL
                ' The hospital central-store setting is carried to the client as "Y" or "N" in a
                ' hidden field.
                hdnCentralHoParam.Value = If(objSettings.GetHospitalSettings.CentralStore = True, "Y", "N")
                ' The look-back days are read for the store counter and HoCode held in session.
                Dim _dataTable As DataTable = ObjStore.Getpendingreqbackday(Session("StoreCounter"), Session("HoCode"))
                Dim noofDays As Int32 = 0
                ' With no settings row, noofDays stays 0 and the from date equals today; with 7
                ' days on 15/03, the from date becomes 08/03.
                If _dataTable.Rows.Count > 0 Then
                    noofDays = _dataTable.Rows(0).Item("psn_pendreqbackdays")
                End If

                'Loading DateTime Picker values
                txtToDate.Value = Date.Now.ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)
                ' InvariantCulture keeps the dd/MM/yyyy text in the exact form FillRepeater parses
                ' back, whatever the server culture.
                txtFrmDate.Value = (Date.Now.AddDays(-noofDays)).ToString("dd/MM/yyyy", System.Globalization.CultureInfo.InvariantCulture)

                FillRepeater()
            Else
                FillRepeater()
            End If
            LoadRights()
        Catch ee As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ee.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ee, "", "")
        End Try
    End Sub

    ''' <summary>
    ''' Parses the date range, fetches requests for the session store counter, and binds the
    ''' repeater through the selected summary filter. It also fills each summary counter from the
    ''' unfiltered result. On failure it logs, shows a script error, and leaves the repeater's
    ''' earlier binding in place.
    ''' </summary>
    Private Sub FillRepeater()
        Dim ObjStore As New PendingRequestBLL
        Dim _datafrmDate, _datatoDate As DateTime
        Try

            Dim dtfillGrid As DataTable
            ' A bad date throws into the Catch below, so the user sees the generic "Failed to load
            ' list" rather than which date was wrong.
            If _genFun.ConvertToDate(txtFrmDate.Value.Trim, _datafrmDate, "dd/MM/yyyy") = False Then Throw New Exception("invalid from date")
            If _genFun.ConvertToDate(txtToDate.Value.Trim, _datatoDate, "dd/MM/yyyy") = False Then Throw New Exception("invalid to date")
            ' Equal dates are allowed. A reversed range binds an empty table so earlier rows
            ' disappear, then exits before the counters are recalculated.
            If _datatoDate < _datafrmDate Then
                _genFun.RunScript(Me, "ShowError('Warning','From date cannot be greater than to date')", True)
                txtFrmDate.Focus()
                rptPendingRequest.DataSource = New DataTable
                rptPendingRequest.DataBind()
                Exit Sub
            End If
            ' An empty hidden item code fetches every item; otherwise the trimmed code narrows the
            ' fetch.
            If hdnItemcode.Value <> "" Then
                dtfillGrid = ObjStore.PendingRequestFetch(Session("StoreCounter"), _datafrmDate, _datatoDate, "", hdnItemcode.Value.Trim)
            Else
                dtfillGrid = ObjStore.PendingRequestFetch(Session("StoreCounter"), _datafrmDate, _datatoDate, "", "")
            End If
            ' StrIn becomes a DataTable.Select filter expression and stays empty when no specific
            ' radio is checked; an empty expression selects every row. Each branch also marks the
            ' matching summary tile with the SummaryActive class.
            Dim StrIn As StringBuilder = New StringBuilder
            If radHighPriority.Checked = True Then
                If StrIn.Length > 0 Then
                    StrIn.Append(" and SRD_PRIORITY='H'")
                Else
                    StrIn.Append("SRD_PRIORITY='H'")
                End If
                _genFun.RunScript(Me, "$('.Hp').addClass('SummaryActive');", True)
            ElseIf radPendingSanction.Checked = True Then
                If StrIn.Length > 0 Then
                    StrIn.Append("and SECDATE is null ")
                Else
                    StrIn.Append("SECDATE is null ")
                End If
                _genFun.RunScript(Me, "$('.PendingSanction').addClass('SummaryActive');", True)
            ElseIf radSanctioned.Checked = True Then
                If StrIn.Length > 0 Then
                    StrIn.Append("and SECDATE is NOT null ")
                Else
                    StrIn.Append("SECDATE is NOT null ")
                End If
                _genFun.RunScript(Me, "$('.Sanctioned').addClass('SummaryActive');", True)
            ElseIf radCancelled.Checked = True Then
                If StrIn.Length > 0 Then
                    StrIn.Append("and SRC_CANCEL='Y'")
                Else
                    StrIn.Append("SRC_CANCEL='Y'")
                End If
                _genFun.RunScript(Me, "$('.Cancelled').addClass('SummaryActive');", True)
            Else
                _genFun.RunScript(Me, "$('.Total').addClass('SummaryActive');", True)
            End If
            ' When the query string OrrderSanctioned is "Y", rows are sorted by SECDATE newest
            ' first; otherwise Select returns them in table order.
            If Request("OrrderSanctioned") = "Y" Then
                rptPendingRequest.DataSource = dtfillGrid.Select(StrIn.ToString, "SECDATE DESC")
                rptPendingRequest.DataBind()
            Else
                rptPendingRequest.DataSource = dtfillGrid.Select(StrIn.ToString)
                rptPendingRequest.DataBind()
            End If
            ' Counts always come from the full fetched table, not the filtered view. Rows with
            ' null SECDATE count as pending and the rest as sanctioned, so those two counters sum
            ' to the total; high-priority and cancelled rows can overlap either.
            divHighPriority.InnerText = dtfillGrid.Select("SRD_PRIORITY='H'").Count
            divCancelled.InnerText = dtfillGrid.Select("SRC_CANCEL='Y'").Count
            divPendingSanction.InnerText = dtfillGrid.Select("Secdate IS NULL").Count
            divSanctioned.InnerText = dtfillGrid.Select("Secdate IS NOT NULL").Count

            divtotal.InnerText = dtfillGrid.Rows.Count
        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            _genFun.RunScript(Me, "ShowError('Error','Failed to load list');", True)

        Finally

        End Try

    End Sub

    Protected Sub CloseBTN_Click(sender As Object, e As EventArgs) Handles CloseBTN.Click

    End Sub
    Protected Sub rptPendingRequest_ItemDataBound(sender As Object, e As RepeaterItemEventArgs) Handles rptPendingRequest.ItemDataBound
        Try
            If ((e.Item.ItemType = ListItemType.Item) _
                      Or (e.Item.ItemType = ListItemType.AlternatingItem)) Then

                Dim lblselrmrk = CType(e.Item.FindControl("rmrk"), Label)
                Dim lblSRSNO = CType(e.Item.FindControl("SR_NO"), Label)
                Dim lblsrddate = CType(e.Item.FindControl("SRD_DATE"), Label)
                Dim lblounitdesc = CType(e.Item.FindControl("OUC_DESC"), Label)
                Dim lblsrcrequest = CType(e.Item.FindControl("SRC_REQUEST"), Label)
                Dim lblSecdate = CType(e.Item.FindControl("SECDATE"), Label)
            End If

        Catch ex As Exception
            _genFun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")

        End Try
    End Sub

    ''' <summary>
    ''' Page method for client script. It trims the serial list and strips trailing commas (e.g.
    ''' "12,13," becomes "12,13"), then checks the cancel right on the server before cancelling
    ''' under the session UserCode. Exceptions are not caught here, so they reach the caller.
    ''' </summary>
    <WebMethod()>
    Public Shared Function cancelclk(slno As String, cancelreason As String) As String
        Dim ObjStore As New PendingRequestBLL
        slno = Trim(slno).TrimEnd(","c)
        If Not HasCancelRight() Then
            Throw New Exception("You have no right to cancel pending requests")
        End If
        Return ObjStore.canceldata(slno, HttpContext.Current.Session("UserCode"), cancelreason)
    End Function
    ''' <summary>
    ''' Maps each remark row to a RemarksList, turning DBNull columns into empty strings.
    ''' </summary>
    <WebMethod()>
    Public Shared Function GetRemarks(ByVal srslno As String) As RemarksList()

        Dim objgenfun As New GenFunction
        Dim remarkList As List(Of RemarksList) = New List(Of RemarksList)
        Try

            Dim ObjStore As New PendingRequestBLL
            Dim dtData As DataTable = ObjStore.GetRequistionItemRemarks(srslno)
            ' An empty result throws inside the Try, so it is logged and an empty array is
            ' returned. Callers therefore get the same empty array for "no remarks" and for a
            ' failure.
            If dtData.Rows.Count > 0 Then
                For Each dr As DataRow In dtData.Rows
                    Dim remarks As New RemarksList
                    If Not IsDBNull(dr("itc_desc")) Then
                        remarks.Item = CType(dr("itc_desc"), String)
                    Else
                        remarks.Item = ""
                    End If
                    If Not IsDBNull(dr("SRN_QTY")) Then
                        remarks.ReqQty = CType(dr("SRN_QTY"), String)
                    Else
                        remarks.ReqQty = ""
                    End If

                    If Not IsDBNull(dr("srn_remark")) Then
                        remarks.Remarks = CType(dr("srn_remark"), String)
                    Else
                        remarks.Remarks = ""
                    End If


                    If Not IsDBNull(dr("Approved")) Then
                        remarks.AppStatus = CType(dr("Approved"), String)
                    Else
                        remarks.AppStatus = ""
                    End If


                    remarkList.Add(remarks)

                Next
                Return remarkList.ToArray()
            Else
                Throw New Exception("Unable to filter remarks")
            End If
        Catch ex As Exception
            objgenfun.AddToLogFile("Method : " & System.Reflection.MethodBase.GetCurrentMethod().Name & " , " & "Exception: " & ex.Message & " Exception Path : " & HttpContext.Current.Request.RawUrl, ex, "", "")
            Return remarkList.ToArray()
        End Try
    End Function

    ''' <summary>
    ''' Page_Load has already filled the list on this postback; the handler fills it again after the
    ''' control event.
    ''' </summary>
    Protected Sub btnCounterChange_ServerChange(sender As Object, e As EventArgs) Handles btnCounterChange.ServerChange
        FillRepeater()
    End Sub

    ''' <summary>
    ''' Returns "" for DBNull. An sFulldate of "Y" adds 12-hour time with AM/PM, and any other value
    ''' gives the date only.
    ''' </summary>
    Protected Function DateNullCheck(ByVal ObjDate As Object, Optional ByVal sFulldate As String = "N") As String
        If IsDBNull(ObjDate) Then
            Return ""
        Else
            If sFulldate = "Y" Then
                Return _genFun.GetDateString(ObjDate, "dd/MM/yyyy hh:mm:ss tt")
            Else
                Return _genFun.GetDateString(ObjDate, "dd/MM/yyyy")
            End If
        End If
    End Function
    ''' <summary>
    ''' Reloads the list with the dates, item code and filter currently posted.
    ''' </summary>
    Protected Sub btnShow_ServerClick(sender As Object, e As EventArgs) Handles btnShow.ServerClick
        FillRepeater()
    End Sub

    ''' <summary>
    ''' Loads the session user's menu rights for "PS"/"S" and looks for the cancel-pending-request
    ''' entry. It is Shared so both cancelclk and LoadRights can call it.
    ''' </summary>
    Private Shared Function HasCancelRight() As Boolean
        Dim objmenu As New MenuBLL
        Dim dtDynUserRights As DataTable = objmenu.GetUserMenuData(HttpContext.Current.Session("HoCode"), HttpContext.Current.Session("UserCode"), HttpContext.Current.Session("UserName"), "PS", "S", "")
        Return dtDynUserRights.Select("CMENU_UNIQUEID='ALLOW_CANCEL_PENDING_REQUESTION'").Count > 0
    End Function

    ''' <summary>
    ''' Showing or hiding the close button only affects display; cancelclk repeats the rights check
    ''' on the server.
    ''' </summary>
    Private Sub LoadRights()
        If HasCancelRight() Then
            _genFun.RunScript(Me, "$('#CloseButton').show()", True)
        Else
            _genFun.RunScript(Me, "$('#CloseButton').hide()", True)
        End If

    End Sub
End Class
