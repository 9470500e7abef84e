Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class PharmacyStoreBLL
        ''' <summary>
        ''' Gives no rows when the counter has no setting for the hospital, so callers must check
        ''' Rows.Count before reading the value.
        ''' </summary>
        Public Function Getpendingreqbackday(ByVal storeCounter As String, ByVal hoCode As String) As DataTable
            Return Fill("SELECT psn_pendreqbackdays FROM store_param WHERE psn_counter = @counter AND mhc_code = @ho",
                New NpgsqlParameter("counter", storeCounter), New NpgsqlParameter("ho", hoCode))
        End Function
    End Class
End Namespace
