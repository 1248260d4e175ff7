Namespace Cylaza.Mediware.CAS.Core

    Public Class MenuBLL

        ''' <summary>
        ''' The menu rights of the user in the hospital for the module and menu type, under the parent menu
        ''' where one is given, with the column CMENU_UNIQUEID.
        ''' </summary>
        Public Function GetUserMenuData(hoCode As String, userCode As String, userName As String, menuModule As String, menuType As String, parent As String) As DataTable
            Return LoadTable("SELECT cmenu_uniqueid AS ""CMENU_UNIQUEID"" FROM usermenu" &
                " WHERE hocode = @p0 AND usercode = @p1 AND cmenu_module = @p2 AND cmenu_type = @p3 AND (@p4 = '' OR cmenu_parent = @p4)",
                hoCode, userCode, menuModule, menuType, parent)
        End Function

    End Class

End Namespace
