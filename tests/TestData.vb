Imports Cylaza.Mediware.CAS.Domain
Imports Npgsql

''' <summary>
''' The tests' own rows: hospital TSTH, counters TSTS and TSTS2, outlet TSTO, items TSTI1 and TSTI2.
''' </summary>
Public Class TestData
    Implements IDisposable

    ''' <summary>Runs the SQL through the domain layer's own connection, the values as @p0, @p1, ...</summary>
    Public Shared Function Query(ByVal sql As String, ByVal ParamArray values As Object()) As DataTable
        Return Fill(sql, values.Select(Function(value, i) New NpgsqlParameter("p" & i, value)).ToArray())
    End Function

    ''' <summary>Adds a request from TSTO to the counter and returns its SRC_SLNO.</summary>
    Public Shared Function AddRequest(ByVal counter As String, ByVal dated As Date, Optional ByVal srNo As String = "TST") As Integer
        Return CInt(Query("INSERT INTO store_request (sr_no, srd_date, mhc_code, ouc_code, src_counter, src_request) " &
            "VALUES (@p0, @p1, 'TSTH', 'TSTO', @p2, 'Test Nurse') RETURNING src_slno", srNo, dated, counter).Rows(0)(0))
    End Function

    Public Shared Sub AddItem(ByVal slno As Integer, ByVal itemCode As String, ByVal qty As Integer, ByVal sanctioned As Integer)
        Query("INSERT INTO store_request_item (src_slno, itc_code, srn_qty, srn_sanqty, srn_remark) VALUES (@p0, @p1, @p2, @p3, 'urgent')",
            slno, itemCode, qty, sanctioned)
    End Sub

    Public Sub New()
        Dispose()
        Query("INSERT INTO hospital VALUES ('TSTH', 'Test Hospital');" &
            "INSERT INTO outlet VALUES ('TSTO', 'Test Ward', 'O', 'TSTH'), ('TSTS', 'Test Store', 'S', 'TSTH'), ('TSTS2', 'Other Store', 'S', 'TSTH');" &
            "INSERT INTO item VALUES ('TSTI1', 'Test Paracetamol'), ('TSTI2', 'Test Saline');" &
            "INSERT INTO store_param VALUES ('TSTS', 'TSTH', 3)")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Query("DELETE FROM store_request WHERE mhc_code = 'TSTH'; DELETE FROM user_menu_right WHERE mhc_code = 'TSTH';" &
            "DELETE FROM hospital_settings WHERE mhc_code = 'TSTH'; DELETE FROM store_param WHERE mhc_code = 'TSTH';" &
            "DELETE FROM outlet WHERE mhc_code = 'TSTH'; DELETE FROM item WHERE itc_code LIKE 'TSTI%'; DELETE FROM hospital WHERE mhc_code = 'TSTH'")
    End Sub
End Class

<CollectionDefinition("Database")>
Public Class DatabaseCollection
    Implements ICollectionFixture(Of TestData)
End Class
