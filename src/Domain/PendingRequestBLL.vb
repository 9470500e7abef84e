Imports Npgsql
Imports NpgsqlTypes

Namespace Cylaza.Mediware.CAS.Domain
    ''' <summary>
    ''' The list query and the remarks query share ItemApproved, so an item's flag comes from the
    ''' same comparison in both.
    ''' </summary>
    Public Class PendingRequestBLL
        ' A request is fully sanctioned (FS) when every item is, partly (PS) when any item has a sanctioned quantity.
        Private Const ItemApproved As String = "CASE WHEN n.srn_sanqty >= n.srn_qty THEN 'FS' WHEN n.srn_sanqty > 0 THEN 'PS' ELSE '' END"

        ''' <summary>
        ''' The requests addressed to the store counter dated fromDate to toDate (whole days), only those
        ''' holding itemCode where it is given.
        ''' </summary>
        Public Function PendingRequestFetch(ByVal storeCounter As String, ByVal fromDate As Date, ByVal toDate As Date, ByVal requestType As String, ByVal itemCode As String) As DataTable
            ' The upper bound is the day after toDate, compared with <. A toDate of 12 March
            ' therefore keeps srd_date at 23:59:59 that day and drops midnight of 13 March. For a
            ' request with no items, bool_and and bool_or are NULL over zero rows, so the CASE
            ' falls through to ''. An empty itemCode turns the item test off.
            Return Fill("SELECT r.src_slno, r.sr_no, r.srd_date, h.mhc_desc, o.ouc_desc, o.ouc_type AS typ, r.src_request," &
                " r.secdate, r.srd_priority, r.src_cancel, r.remark," &
                " COALESCE((SELECT CASE WHEN bool_and(" & ItemApproved & " = 'FS') THEN 'FS' WHEN bool_or(n.srn_sanqty > 0) THEN 'PS' ELSE '' END" &
                " FROM store_request_item n WHERE n.src_slno = r.src_slno), '') AS approved" &
                " FROM store_request r JOIN hospital h ON h.mhc_code = r.mhc_code JOIN outlet o ON o.ouc_code = r.ouc_code" &
                " WHERE r.src_counter = @counter AND r.srd_date >= @from AND r.srd_date < @to" &
                " AND (@item = '' OR EXISTS (SELECT 1 FROM store_request_item n WHERE n.src_slno = r.src_slno AND n.itc_code = @item))" &
                " ORDER BY r.srd_date, r.src_slno",
                New NpgsqlParameter("counter", storeCounter),
                New NpgsqlParameter("from", fromDate.Date), New NpgsqlParameter("to", toDate.Date.AddDays(1)),
                New NpgsqlParameter("item", itemCode))
        End Function

        ''' <summary>
        ''' Cancels the requests whose SRC_SLNOs are joined by commas in slnoList ("12,15").
        ''' </summary>
        Public Function canceldata(ByVal slnoList As String, ByVal userCode As String, ByVal reason As String) As String
            ' "12,15" becomes {12, 15}. Empty entries are dropped, so "" or a trailing comma adds
            ' nothing. Text that is not a number makes CInt throw before any row changes.
            Dim slnos As Integer() = slnoList.Split(New Char() {","c}, StringSplitOptions.RemoveEmptyEntries).Select(Function(slno) CInt(slno)).ToArray()
            ' The whole list goes as one integer array matched with ANY, so every listed request
            ' is cancelled in one statement with the same user, reason and time.
            Dim count As Integer = Execute("UPDATE store_request SET src_cancel = 'Y', src_cancelby = @user, src_cancelreason = @reason, src_canceldate = now()" &
                " WHERE src_slno = ANY(@slnos)",
                New NpgsqlParameter("user", userCode), New NpgsqlParameter("reason", reason),
                New NpgsqlParameter("slnos", NpgsqlDbType.Array Or NpgsqlDbType.Integer) With {.Value = slnos})
            ' The count comes from the UPDATE, so listed numbers that match no request are not
            ' counted.
            Return count & " request(s) cancelled"
        End Function

        ''' <summary>
        ''' srcSlno must be integer text for CInt. A request with no items gives an empty table.
        ''' </summary>
        Public Function GetRequistionItemRemarks(ByVal srcSlno As String) As DataTable
            Return Fill("SELECT i.itc_desc, n.srn_qty, n.srn_remark, " & ItemApproved & " AS approved" &
                " FROM store_request_item n JOIN item i ON i.itc_code = n.itc_code WHERE n.src_slno = @slno ORDER BY n.srn_slno",
                New NpgsqlParameter("slno", CInt(srcSlno)))
        End Function
    End Class
End Namespace
