Imports Npgsql

Namespace Cylaza.Mediware.CAS.Core
    Public Class MenuBLL
        ''' <summary>The module's name as MODL_NAME.</summary>
        Public Function GetModuleName(ByVal moduleCode As String) As DataTable
            Dim command As New NpgsqlCommand("SELECT modl_name AS ""MODL_NAME"" FROM modules WHERE modl_code = @module")
            command.Parameters.AddWithValue("module", moduleCode)
            Return GetDataTable(command)
        End Function

        ''' <summary>
        ''' The menu rows that the user has rights to in the hospital, for the module, of the kinds
        ''' given ("E,R": entry and report screens) and of the type ("MM" side menu, "TM" top menu),
        ''' ordered by MenuGroupId. ReportCode is 0 where the row has none.
        ''' </summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String,
                                        ByVal moduleCode As String, ByVal kinds As String, ByVal menuType As String) As DataTable
            Dim command As New NpgsqlCommand("SELECT COALESCE(g.group_id, 0) AS ""MenuGroupId"", COALESCE(g.group_name, '') AS ""MenuGroup"", " &
                "m.menu_url AS ""MenuUrl"", m.menu_id AS ""MenuId"", COALESCE(m.report_code, 0) AS ""ReportCode"", m.modl_code AS ""Module"", " &
                "m.menu_name AS ""MenuName"", m.wmc_toolbutton AS ""WMC_TOOLBUTTON"", COALESCE(m.cmenu_uniqueid, '') AS ""CMENU_UNIQUEID"" " &
                "FROM menu m JOIN user_menu_rights r ON r.menu_id = m.menu_id LEFT JOIN menu_group g ON g.group_id = m.group_id " &
                "WHERE r.mh_code = @ho AND r.user_code = @user AND m.modl_code = @module AND m.menu_kind = ANY(@kinds) AND m.menu_type = @type " &
                "ORDER BY 1, m.menu_id")
            command.Parameters.AddWithValue("ho", If(hoCode, ""))
            command.Parameters.AddWithValue("user", If(userCode, ""))
            command.Parameters.AddWithValue("module", moduleCode)
            command.Parameters.AddWithValue("kinds", kinds.Split(","c))
            command.Parameters.AddWithValue("type", menuType)
            Return GetDataTable(command)
        End Function
    End Class
End Namespace
