Imports BrinoNix

' The rules of iCCardGlobal that the jobs rest on, on a database created from the schema:
' system parameters, function options, operator rights, the password cipher and the group tree.
<Collection(TestDb.Collection)>
Public Class iCCardGlobalTests
    Inherits TestDb

    <Fact>
    Public Sub SystemParam_GivesTheDefaultForAMissingRow_ThenReadsBackWhatIsSet()
        ' getSystemParam returns its second argument when no value is stored for parameter 900, so
        ' a missing row gives the caller's default.
        Assert.Equal("none", iCCardGlobal.getSystemParam(900, "none"))
        ' setSystemParam answers "1" both for the first write and for the overwrite that follows;
        ' the third argument is the notes.
        Assert.Equal("1", iCCardGlobal.setSystemParam(900, "first", ""))
        Assert.Equal("1", iCCardGlobal.setSystemParam(900, "second", "note"))
        ' The read gives the later value, so the second set took effect over the first.
        Assert.Equal("second", iCCardGlobal.getSystemParam(900, "none"))
        ' Notes are read by their own getter, which takes the same kind of fallback default.
        Assert.Equal("note", iCCardGlobal.getSystemParamNotes(900, "none"))
    End Sub

    <Fact>
    Public Sub FunctionOption_SetThenGet_SwitchesTheFeatureFlag()
        ' gbShift is checked only after getFunctionOption has reloaded the options, so the test
        ' covers the set-then-reload path that the flag is read from.
        iCCardGlobal.setFunctionOption(27, 1, "")
        iCCardGlobal.getFunctionOption()
        Assert.True(iCCardGlobal.gbShift)
        iCCardGlobal.setFunctionOption(27, 0, "")
        iCCardGlobal.getFunctionOption()
        Assert.False(iCCardGlobal.gbShift)
    End Sub

    <Fact>
    Public Sub OperatorPrivilege_ReadsFullControlReadAndWrite_OfTheOperatorsFunction()
        ' The seeded operator wg is looked up by name, and its ID keys the rights rows in
        ' t_s_OperatorMode.
        Dim wg As Integer = CInt(Sql("SELECT f_OperatorID FROM t_s_Operator WHERE f_OperatorName = ?", "wg"))
        ' Full control is cleared and write is fixed at 1, so only the read bit differs between
        ' the two functions.
        Dim setRights As String = "UPDATE t_s_OperatorMode SET f_FullControl = 0, f_Read = ?, f_Write = 1 WHERE f_OperatorID = ? AND f_FunctionEName = ?"
        Sql(setRights, 0, wg, "dfrmWarnSet")
        Sql(setRights, 1, wg, "frmShiftSet")
        Dim full, query, modify As Integer
        ' The three ByRef outputs come back in the order full control, read, write.
        Assert.True(iCCardGlobal.getOperatorPrivilege(full, query, modify, wg, "dfrmWarnSet", ""))
        Assert.Equal({0, 0, 1}, {full, query, modify})
        Assert.True(iCCardGlobal.getOperatorPrivilege(full, query, modify, wg, "frmShiftSet", ""))
        Assert.Equal({0, 1, 1}, {full, query, modify})
        ' A function name with no rights row gives False.
        Assert.False(iCCardGlobal.getOperatorPrivilege(full, query, modify, wg, "noSuchFunction", ""))
    End Sub

    <Fact>
    Public Sub SuperManager_IsTheSeededTopPrivilegeOnly()
        ' The stored privilege texts are read rather than written into the test, so only the
        ' seeded top value must pass.
        Dim top As String = CStr(Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "wg"))
        Dim manager As String = CStr(Sql("SELECT f_Privilege FROM t_s_Operator WHERE f_OperatorName = ?", "t2"))
        Assert.True(iCCardGlobal.isSuperManager(top))
        Assert.False(iCCardGlobal.isSuperManager(manager))
        ' Nothing is refused rather than raising.
        Assert.False(iCCardGlobal.isSuperManager(Nothing))
    End Sub

    <Fact>
    Public Sub CommPassword_EncryptsToLetters_AndDecryptsBack()
        ' The key character is passed to both directions; an eight-digit password gives eight
        ' capital letters here.
        Dim cipher As String = iCCardGlobal.encrytPassword("90817263", "C"c)
        Assert.Matches("^[A-Z]{8}$", cipher)
        ' The round trip returns a Long, so the digits come back as a number, not as text.
        Assert.Equal(90817263L, iCCardGlobal.decrytPassword(cipher, "C"c))
    End Sub

    <Fact>
    Public Sub GroupsOfOperator_AddSubgroupsByNamePrefixWithBackslash_OnceEach()
        ' Salesman shares the prefix Sales without the backslash and Admin is unrelated, so
        ' neither may be picked up.
        For Each name As String In {"Sales", "Sales\East", "Sales\East\Shop", "Salesman", "Admin"}
            Sql("INSERT INTO t_b_Group (f_GroupName) VALUES (?)", name)
        Next
        ' Operator 7 is granted Sales and its child Sales\East, so Sales\East is reached both by
        ' its own grant and by prefix.
        For Each name As String In {"Sales", "Sales\East"}
            Sql("INSERT INTO t_b_Group4Operator (f_GroupID, f_OperatorID) SELECT f_GroupID, 7 FROM t_b_Group WHERE f_GroupName = ?", name)
        Next
        ' getGroupsStr works from this global, so it must be set before the call.
        iCCardGlobal.currentOperatorID = 7
        ' Each name appears once despite the overlap, and the clause starts with spaces and AND so
        ' it can be appended to a WHERE.
        Assert.Equal("  AND f_groupname in ( 'Sales','Sales\East','Sales\East\Shop')", mdlGroupsManager.getGroupsStr())
    End Sub
End Class
