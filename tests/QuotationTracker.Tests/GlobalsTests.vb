' The shared helpers of BasCommon and modLogin: module rights from ProfileRights, the search-combo row
' removal and the search-text check.
Public Class GlobalsTests

    <Fact>
    Public Sub Rights_AreReadFromTheProfileRows()
        ' gl_ProfileID is a shared global that other tests also read, so it is saved here and put
        ' back in Finally whatever the assertions do.
        Dim ll_Saved = ObjectForm.gl_ProfileID
        Dim ll_Prof = DbInsert("INSERT INTO Profile (profName) VALUES (@p0)", NewName("Profile"))
        ' Grants view, add, delete and print but not edit, export or cancel, so each right checked
        ' below has a known value.
        DbInsert("INSERT INTO ProfileRights (profID, modID, prCanView, prCanAdd, prCanEdit, prCanDelete, prCanPrint, prCanExport, prCanCancel) " &
                 "VALUES (@p0, @p1, 1, 1, 0, 1, 1, 0, 0)", ll_Prof, CInt(PR_Modules.BRAND))
        Try
            ObjectForm.gl_ProfileID = ll_Prof
            ' The rights asked for under eModules.Organization_Master_Brand are expected to come
            ' from the row stored under PR_Modules.BRAND.
            Dim lo_Rights = BasCommon.gf_GetModuleRights(eModules.Organization_Master_Brand)
            Assert.Equal({True, True, False, True, False}, {lo_Rights.CanView, lo_Rights.CanAdd, lo_Rights.CanEdit, lo_Rights.canDelete, lo_Rights.canExportExcel})
            Dim lb_Add, lb_Modify, lb_Print, lb_Delete As Boolean
            ' Reads the same row in a different order: add, modify, print, delete. With the values
            ' above that gives 1, 0, 1, 1, so {True, False, True, True}.
            modLogin.wf_CheckModuleRights(PR_Modules.BRAND, lb_Add, lb_Modify, lb_Print, lb_Delete)
            Assert.Equal({True, False, True, True}, {lb_Add, lb_Modify, lb_Print, lb_Delete})
            ' No row for a module: no right.
            modLogin.wf_CheckModuleRights(PR_Modules.TERMS, lb_Add, lb_Modify, lb_Delete)
            Assert.Equal({False, False, False}, {lb_Add, lb_Modify, lb_Delete})
        Finally
            ObjectForm.gl_ProfileID = ll_Saved
        End Try
    End Sub

    <Fact>
    Public Sub SuperUser_HasEveryRight()
        Dim ll_Saved = ObjectForm.gl_ProfileID
        Try
            ' Profile -1 has no ProfileRights rows at all, yet every right is expected to come
            ' back True.
            ObjectForm.gl_ProfileID = -1
            Dim lo_Rights = BasCommon.gf_GetModuleRights(eModules.Organization_Master_Terms)
            Assert.True(lo_Rights.CanView AndAlso lo_Rights.CanAdd AndAlso lo_Rights.CanEdit AndAlso lo_Rights.canDelete AndAlso lo_Rights.canExportExcel)
            Dim lb_Export As Boolean
            modLogin.wf_CheckModuleRights(PR_Modules.TERMS, lb_Export)
            Assert.True(lb_Export)
        Finally
            ObjectForm.gl_ProfileID = ll_Saved
        End Try
    End Sub

    <Fact>
    Public Sub RemoveRow_SearchCombo_RemovesTheMatchingID()
        Dim lo_Table As New DataTable
        lo_Table.Columns.Add("ID", GetType(Long))
        lo_Table.Columns.Add("Name", GetType(String))
        ' The ID 0 row stays in place. Only the row whose ID equals the given value goes, and the
        ' others keep their order.
        lo_Table.Rows.Add(0L, "All")
        lo_Table.Rows.Add(5L, "Five")
        lo_Table.Rows.Add(7L, "Seven")
        BasCommon.gp_RemoveRow_SearchCombo(lo_Table, 5)
        Assert.Equal({0L, 7L}, lo_Table.Rows.Cast(Of DataRow)().Select(Function(r) CLng(r("ID"))).ToArray())
    End Sub

    <Fact>
    Public Sub HasSpecialChr_FindsQuoteStarAndBrackets()
        For Each ls_Text In {"O'Brien", "a*b", "[x", "y]"}
            ' The text is passed as the assertion message, so a failure names the input that was
            ' not flagged.
            Assert.True(BasCommon.HasSpecialChr(ls_Text), ls_Text)
        Next
        ' Letters, digits and spaces alone must not count as special.
        Assert.False(BasCommon.HasSpecialChr("Plain text 12"))
    End Sub

End Class
