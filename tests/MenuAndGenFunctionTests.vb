Imports Cylaza.Mediware.CAS.Core

Public Class MenuAndGenFunctionTests

    <Fact>
    Public Sub OnlyTheUserWithTheRightGetsACCWNDREGAPPRCAN()
        Dim menu As New MenuBLL()
        Dim rights As DataTable = menu.GetUserMenuData("HO1", "ADMIN", "Administrator", "WE", "S", "")
        ' ADMIN must hold exactly one ACCWNDREGAPPRCAN row. An empty parent matches every parent
        ' through the query's @p4 = '' test.
        Assert.Single(rights.Select("CMENU_UNIQUEID='ACCWNDREGAPPRCAN'"))
        Assert.Equal(0, menu.GetUserMenuData("HO1", "NURSE", "Staff Nurse", "WE", "S", "").Rows.Count)
        ' Rights belong to a hospital, so the same user under HO2 has none.
        Assert.Equal(0, menu.GetUserMenuData("HO2", "ADMIN", "Administrator", "WE", "S", "").Rows.Count)
    End Sub

    <Fact>
    Public Sub ConvertToDateParsesTheExactFormatOnly()
        Dim gen As New GenFunction()
        Dim value As Date = New Date(2000, 1, 1)
        Assert.True(gen.ConvertToDate("05/12/2026 03:15:00 PM", value, "dd/MM/yyyy hh:mm:ss tt"))
        Assert.Equal(New Date(2026, 12, 5, 15, 15, 0), value)
        Assert.False(gen.ConvertToDate("2026-12-05", value, "dd/MM/yyyy"))
        ' A failed parse leaves the ByRef value as the earlier successful parse set it.
        Assert.Equal(New Date(2026, 12, 5, 15, 15, 0), value)
    End Sub

End Class
