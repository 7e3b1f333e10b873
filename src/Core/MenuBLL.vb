Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>Menu rights granted to users.</summary>
    Public Class MenuBLL

        ''' <summary>The rights (CMENU_UNIQUEID) the user holds in the hospital for the module and menu type.</summary>
        Public Function GetUserMenuData(hoCode As String, userCode As String, userName As String, moduleCode As String, menuType As String, parentMenu As String) As DataTable
            Return DbAccess.Table("SELECT r.cmenu_uniqueid FROM cmenu_user_rights r JOIN us_user u ON u.us_code = r.us_code " &
                "WHERE r.mh_code = @p0 AND r.us_code = @p1 AND r.cmenu_module = @p2 AND r.cmenu_type = @p3 ORDER BY r.cmenu_uniqueid",
                hoCode, userCode, moduleCode, menuType)
        End Function

    End Class

End Namespace
