Imports System.Web
Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class HospitalSettings
        Public Property CentralStore As Boolean
    End Class

    Public Class SettingsBLL
        ''' <summary>
        ''' The settings of the signed-in user's hospital (Session("HoCode")).
        ''' </summary>
        Public Function GetHospitalSettings() As HospitalSettings
            ' The hospital code is read from the current session, so this only works inside a web
            ' request that has a session.
            Dim table As DataTable = Fill("SELECT hst_centralstore FROM hospital_settings WHERE mhc_code = @ho",
                New NpgsqlParameter("ho", CStr(HttpContext.Current.Session("HoCode"))))
            ' A hospital with no settings row counts as not a central store instead of failing.
            Return New HospitalSettings With {.CentralStore = table.Rows.Count > 0 AndAlso CBool(table.Rows(0)("hst_centralstore"))}
        End Function
    End Class
End Namespace
