Namespace Cylaza.Mediware.CAS.Core

    ''' <summary>The menus and rights of a user.</summary>
    Public Class MenuBLL

        ''' <summary>The user's rights in a module, one row each, column CMENU_UNIQUEID.</summary>
        Public Function GetUserMenuData(ByVal hoCode As String, ByVal userCode As String, ByVal userName As String,
                                        ByVal moduleCode As String, ByVal ParamArray unused() As String) As DataTable
            Return GetTable("SELECT r.cmenu_uniqueid FROM user_rights r JOIN users u ON u.user_code = r.user_code " &
                            "WHERE u.ho_code = @p0 AND r.user_code = @p1 AND r.module_code = @p2", hoCode, userCode, moduleCode)
        End Function

    End Class

End Namespace
