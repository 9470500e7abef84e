Imports Npgsql

Namespace Cylaza.Mediware.CAS.Domain
    Public Class MenuBLL
        ''' <summary>
        ''' The menu rights (CMENU_UNIQUEID) granted to the user of the hospital in the module.
        ''' </summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String, ByVal moduleCode As String, ByVal menuType As String, ByVal parentMenu As String) As DataTable
            Return Fill("SELECT cmenu_uniqueid FROM user_menu_right WHERE mhc_code = @ho AND usr_code = @user AND umr_module = @module",
                New NpgsqlParameter("ho", hoCode), New NpgsqlParameter("user", userCode), New NpgsqlParameter("module", moduleCode))
        End Function
    End Class
End Namespace
