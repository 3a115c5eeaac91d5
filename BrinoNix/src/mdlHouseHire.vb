' Schedules the XML exports defined in mdlXmlOutput. HireInit applies settings from key values and
' runs one-shot resets, and WatchingOutXML, called repeatedly, then fires each export once its
' cycle in minutes has passed. The three last-run times are shared only with WatchingOutXML and
' start at a fixed past time, so the first call runs all three exports.
Imports System.Data.OleDb
Imports System.DateTime

Module mdlHouseHire

    Dim dtLastOutputUserInfo As DateTime = Parse("2010-3-4 11:33:20")

    Dim dtLastOutputSwipeInfo As DateTime = Parse("2010-3-4 11:33:20")

    Dim dtLastOutputTestXml As DateTime = Parse("2010-3-4 11:33:20")

    Public outputXmlUserInfoCycle As Integer = 10
    Public outputXmlSwipeCycle As Integer = 10
    Public outputTestXmlCycle As Integer = 5

    Public Function CheckCertificateID(ByVal IDInfo As String) As Boolean
        Dim bRet As Boolean = False
        IDInfo = IDInfo.Trim()
        Try

            If IDInfo = "" Then
                MsgBox("证件号不能为空", MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, MSGTITLE)
                bRet = False
                Return bRet
            End If

            bRet = True
        Catch ex As Exception

        End Try
        Return bRet
    End Function

    Public Function HireInit() As Boolean
        Try
            Dim iCycle As Integer
            ' A key that is empty or does not parse as an integer keeps the default cycle.
            If (GetKeyVal("HIRE_outputXmlUserInfoCycle") <> "") Then
                If Integer.TryParse(GetKeyVal("HIRE_outputXmlUserInfoCycle"), iCycle) Then outputXmlUserInfoCycle = iCycle
            End If

            If (GetKeyVal("HIRE_outputXmlSwipeCycle") <> "") Then
                If Integer.TryParse(GetKeyVal("HIRE_outputXmlSwipeCycle"), iCycle) Then outputXmlSwipeCycle = iCycle
            End If

            If (GetKeyVal("HIRE_outputTestXmlCycle") <> "") Then
                If Integer.TryParse(GetKeyVal("HIRE_outputTestXmlCycle"), iCycle) Then outputTestXmlCycle = iCycle
            End If

            getXmlFilePath()

            If (GetKeyVal("HIRE_SYSTEM_CODE") <> "") Then
                HouseHireSytemCode = GetKeyVal("HIRE_SYSTEM_CODE")
            End If

            ' A flag of "1" empties both snapshot tables, so the next CreateUserInfo reports every
            ' consumer as new. Clearing the flag makes the reset happen only once.
            If (GetKeyVal("HIRE_RESET_USERINFO") = "1") Then
                runSql("DELETE FROM t_b_Consumer_Upload")
                runSql("DELETE FROM t_b_IDCard_Upload")
                UpdateKeyVal("HIRE_RESET_USERINFO", "")
            End If

            If (GetKeyVal("HIRE_RESET_NEWSWIPE") = "1") Then
                ' Writes 0 into the start-ID parameter that CreateNewSwipeInfo reads, so the swipe
                ' export restarts from the lowest record IDs.
                Dim iNextSwipeID As Integer = 48
                setSystemParam(iNextSwipeID, 0, "")
                UpdateKeyVal("HIRE_RESET_NEWSWIPE", "")
            End If

        Catch ex As Exception

        End Try
    End Function

    Public Function WatchingOutXML() As Boolean
        ' With a 10-minute cycle last run at minute 0, a call just after minute 10 fires. The time
        ' is stamped even when the export wrote no file.
        If dtLastOutputTestXml.AddMinutes(outputTestXmlCycle) < DateTime.Now Then
            CreateTestXml()
            dtLastOutputTestXml = DateTime.Now
        End If

        If dtLastOutputUserInfo.AddMinutes(outputXmlUserInfoCycle) < DateTime.Now Then
            CreateUserInfo()
            dtLastOutputUserInfo = DateTime.Now
        End If
        
        If dtLastOutputSwipeInfo.AddMinutes(outputXmlSwipeCycle) < DateTime.Now Then
            CreateNewSwipeInfo()
            dtLastOutputSwipeInfo = DateTime.Now
        End If
    End Function

End Module
