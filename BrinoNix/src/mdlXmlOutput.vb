' Writes the XML exchange files: a fixed test file, a user-info diff and a batch of swipe records,
' each as a ROWDATA/RECORDS/RECORD tree whose fields are added through xmlInsert. Each export
' first refreshes xmlFilePath through getXmlFilePath and stamps its records with
' HouseHireSytemCode; HireInit may also set both. CreateUserInfo compares the live consumer and
' card tables with their _Upload snapshots and rewrites the snapshots after it saves a file.
' CreateNewSwipeInfo exports card records from a stored start ID and then moves that ID past the
' exported range. Each export catches its own errors and only logs them.
Imports System.Data.OleDb
Imports System.Data
Imports System.Xml

Module mdlXmlOutput

    ''' <summary>
    ''' These defaults apply until HireInit or getXmlFilePath replaces them from key values. The
    ''' code prefixes output file names and fills each SC field.
    ''' </summary>
    Public HouseHireSytemCode As String = "S000000"
    Public xmlFilePath As String = "E:\menjin\data"

    ''' <summary>
    ''' Every call appends the element, so a blank value still yields an empty tag such as &lt;MZ
    ''' /&gt;. Non-blank values are stored trimmed, which strips the padding spaces
    ''' CreateNewSwipeInfo puts around SJLX.
    ''' </summary>
    Public Sub xmlInsert(ByRef parentElement As XmlElement, ByVal doc As XmlDocument, ByVal elName As String, ByVal elValue As String)
        Dim elNewNode As XmlElement = doc.CreateElement(elName)
        If (elValue.Trim <> "") Then
            elNewNode.InnerText = elValue.Trim
        End If

        parentElement.AppendChild(elNewNode)
    End Sub

    ''' <summary>
    ''' Builds one record of constant values in the swipe-record layout and saves it to a fixed
    ''' path, ignoring xmlFilePath and HouseHireSytemCode.
    ''' </summary>
    Public Sub xmlOutput()
        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", ""))

        Dim ProductGroupNode As XmlElement = doc.CreateElement("ROWDATA")
        Dim RecordsNode As XmlElement = doc.CreateElement("RECORDS")
        Dim RecordNode As XmlElement = doc.CreateElement("RECORD")
        xmlInsert(RecordNode, doc, "SC", "S000000")
        xmlInsert(RecordNode, doc, "KH", "12345678")
        xmlInsert(RecordNode, doc, "SJSJ", Now.ToString("yyyy-MM-dd HH:mm:ss"))
        xmlInsert(RecordNode, doc, "SJLX", "出门")
        xmlInsert(RecordNode, doc, "MDXX", "示例小区1号门")
        xmlInsert(RecordNode, doc, "FWBH", "")
        xmlInsert(RecordNode, doc, "SFZH", "11000020000101000X")
        RecordsNode.AppendChild(RecordNode)
        ProductGroupNode.AppendChild(RecordsNode)
        doc.AppendChild(ProductGroupNode)

        'Create a new XML file using the save method using the XML Document.        
        doc.Save("d:\ProductGroup.xml")
    End Sub

    ''' <summary>
    ''' An empty key value leaves the current path untouched, so the default survives a missing key.
    ''' Any failure is logged and the path is kept.
    ''' </summary>
    Public Function getXmlFilePath() As String
        Try
            Dim v As Object = GetKeyVal("HIRE_XML_DIRECTORY")
            If v <> "" Then
                xmlFilePath = v
            End If
        Catch ex As Exception

            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Function

    Public Sub CreateTestXml()
        Try

     
        getXmlFilePath()

        Dim doc As New XmlDocument
        doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", ""))

        Dim ProductGroupNode As XmlElement = doc.CreateElement("ROWDATA")
        Dim RecordsNode As XmlElement = doc.CreateElement("RECORDS")
        Dim RecordNode As XmlElement = doc.CreateElement("RECORD")
        xmlInsert(RecordNode, doc, "SC", HouseHireSytemCode)
        xmlInsert(RecordNode, doc, "GD", Date.Now.ToString("yyyy-MM-dd HH:mm:ss"))
        xmlInsert(RecordNode, doc, "TEST", "测试包")

        RecordsNode.AppendChild(RecordNode)
        ProductGroupNode.AppendChild(RecordsNode)
        doc.AppendChild(ProductGroupNode)

        ' The name has no timestamp, so each cycle overwrites the same file, e.g.
        ' E:\menjin\data\00S000000test.xml with the defaults.
        Dim filePath As String = xmlFilePath & "\" & "00" & HouseHireSytemCode & "test.xml"
        doc.Save(filePath)
        wgDebugWrite("Hire_Test XML: " + filePath, EventLogEntryType.Error)

        Catch ex As Exception

            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Public Sub CreateUserInfo()

        ' Fill opens and closes this connection by itself when it is closed, so none of the three
        ' queries opens it explicitly.
        Dim g_cnAccess As New OleDbConnection(g_cnStrAcc)

        getXmlFilePath()

        Try

            Dim ds As New DataSet("UserInfo")
            ' New users are consumers absent from the snapshot, each joined to any card whose
            ' status is '0'. A consumer with no such card still gives a row, with a null card
            ' number.
            Dim myAccCmd As New OleDbCommand("SELECT t_b_Consumer.*, t_b_IDCard.f_CardNO from t_b_Consumer LEFT JOIN t_b_IDCard ON (t_b_Consumer.f_ConsumerID = t_b_IDCard.f_ConsumerID AND (t_b_IDCard.f_CardStatusDesc='0')) where t_b_Consumer.f_ConsumerID NOT IN (SELECT t_b_Consumer_Upload.f_ConsumerID FROM t_b_Consumer_Upload)  ", g_cnAccess)
            Dim myDACmd As New OleDbDataAdapter(myAccCmd)
            myDACmd.Fill(ds, "NewUser")

            ' Deleted users come from the mirror query: snapshot consumers no longer in the live
            ' table, with their cards taken from the snapshot card table.
            myAccCmd = New OleDbCommand(" SELECT t_b_Consumer_Upload.*, t_b_IDCard_Upload.f_CardNO from t_b_Consumer_Upload LEFT JOIN t_b_IDCard_Upload ON (t_b_Consumer_Upload.f_ConsumerID = t_b_IDCard_Upload.f_ConsumerID AND (t_b_IDCard_Upload.f_CardStatusDesc='0')) where t_b_Consumer_Upload.f_ConsumerID NOT IN (SELECT t_b_Consumer.f_ConsumerID FROM t_b_Consumer)   ", g_cnAccess)
            myDACmd = New OleDbDataAdapter(myAccCmd)
            myDACmd.Fill(ds, "DeletedUser")

            ' These inner joins need an active card in both the live and snapshot tables. A person
            ' with several active cards can give several rows. A card counts as changed when it is
            ' not among the person's active cards in the other table, so an unchanged person with
            ' two cards gives no row.
            Dim sqlSelect As String = "SELECT a.*, c.f_CardNO from t_b_Consumer a,t_b_Consumer_Upload b, t_b_IDCard c, t_b_IDCard_Upload d "
            sqlSelect += " WHERE  "
            sqlSelect += " (c.f_CardStatusDesc='0') AND (d.f_CardStatusDesc='0') "
            sqlSelect += " AND a.f_ConsumerID=c.f_ConsumerID AND b.f_ConsumerID= d.f_ConsumerID "
            sqlSelect += " AND a.f_ConsumerID=b.f_ConsumerID "
            sqlSelect += " AND  "
            sqlSelect += " ("
            sqlSelect += " ("
            sqlSelect += " ((a.f_CertificateID is null ) AND (b.f_CertificateID is NOT null)) "
            sqlSelect += " OR ((a.f_CertificateID is not null ) AND (b.f_CertificateID is  null) ) "
            sqlSelect += " OR ((a.f_CertificateID IS NOT null ) AND (b.f_CertificateID is NOT null) AND (a.f_CertificateID<>b.f_CertificateID )) "
            sqlSelect += " ) "
            sqlSelect += " OR (c.f_CardNO NOT IN (SELECT f_CardNO FROM t_b_IDCard_Upload WHERE f_ConsumerID = a.f_ConsumerID AND f_CardStatusDesc='0')) "
            sqlSelect += " OR (d.f_CardNO NOT IN (SELECT f_CardNO FROM t_b_IDCard WHERE f_ConsumerID = a.f_ConsumerID AND f_CardStatusDesc='0')) "
            sqlSelect += " ) "

            myAccCmd = New OleDbCommand(sqlSelect, g_cnAccess)
            myDACmd = New OleDbDataAdapter(myAccCmd)
            myDACmd.Fill(ds, "UpdateUser")

            ' Nothing has changed since the last snapshot, so no file is written and the snapshot
            ' stays as it is.
            If ds.Tables("NewUser").Rows.Count <= 0 AndAlso ds.Tables("DeletedUser").Rows.Count <= 0 AndAlso ds.Tables("UpdateUser").Rows.Count <= 0 Then
                Exit Sub
            End If

            Dim recCount As Integer = 0


            Dim doc As New XmlDocument
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", ""))
            Dim ProductGroupNode As XmlElement = doc.CreateElement("ROWDATA")
            Dim RecordsNode As XmlElement = doc.CreateElement("RECORDS")
           
            Dim i As Integer = 0
            Dim sCZLX As String = ""

            Dim k As Integer = 1
            Dim currentDt As DataTable
            ' Runs k = 1, 2, 3 over the new, deleted and updated tables, tagging their records I,
            ' D and U in that order.
            Do
                If k = 1 Then
                    currentDt = ds.Tables("NewUser")
                    sCZLX = "I"
                ElseIf k = 2 Then
                    currentDt = ds.Tables("DeletedUser")
                    sCZLX = "D"
                Else
                    currentDt = ds.Tables("UpdateUser")
                    sCZLX = "U"
                End If

                If currentDt.Rows.Count > 0 Then
                    For i = 0 To currentDt.Rows.Count - 1
                        ' Rows lacking a certificate ID or a card number are skipped, so a
                        ' consumer without an active card never appears in the file.
                        If SetObjToStr(currentDt.Rows(i)("f_CertificateID")) <> "" AndAlso SetObjToStr(currentDt.Rows(i)("f_CardNO")) <> "" Then

                            Dim RecordNode As XmlElement = doc.CreateElement("RECORD")
                            xmlInsert(RecordNode, doc, "CZLX", sCZLX)
                            xmlInsert(RecordNode, doc, "SC", HouseHireSytemCode)
                            xmlInsert(RecordNode, doc, "XM", SetObjToStr(currentDt.Rows(i)("f_ConsumerName")))
                            xmlInsert(RecordNode, doc, "GJ", SetObjToStr(currentDt.Rows(i)("f_Hometown")))
                            xmlInsert(RecordNode, doc, "MZ", "")
                            xmlInsert(RecordNode, doc, "SFZH", SetObjToStr(currentDt.Rows(i)("f_CertificateID")))
                            xmlInsert(RecordNode, doc, "CSRQ", "")
                            xmlInsert(RecordNode, doc, "XB", "")
                            xmlInsert(RecordNode, doc, "GZDW", "")
                            xmlInsert(RecordNode, doc, "XZDZ", "")
                            xmlInsert(RecordNode, doc, "YFZGX", "")
                            xmlInsert(RecordNode, doc, "FWBH", "")
                            xmlInsert(RecordNode, doc, "SQRXM", "")
                            xmlInsert(RecordNode, doc, "KH", SetObjToStr(currentDt.Rows(i)("f_CardNO")))
                            xmlInsert(RecordNode, doc, "DYCSQSQSJ", "")
                            xmlInsert(RecordNode, doc, "BCSQSQSJ", "")
                            ' f_EndYMD must parse as a date. If it does not, Date.Parse throws and
                            ' the outer Catch logs it. Neither the file nor the snapshot is then
                            ' written, so the same rows come back next cycle.
                            xmlInsert(RecordNode, doc, "SQQX", Date.Parse(SetObjToStr(currentDt.Rows(i)("f_EndYMD"))).ToString("yyyy-MM-dd"))
                            xmlInsert(RecordNode, doc, "SQFW", "")

                            RecordsNode.AppendChild(RecordNode)

                            recCount = recCount + 1
                        End If
                    Next
                End If

                k = k + 1
            Loop While k <= 3


            ProductGroupNode.AppendChild(RecordsNode)
            doc.AppendChild(ProductGroupNode)

            ' A non-empty UpdateUser table forces a save even when all its rows were filtered out,
            ' giving a file with an empty RECORDS. Filtered new or deleted rows alone do not
            ' trigger a save, so they are queried again next cycle.
            If recCount > 0 OrElse ds.Tables("UpdateUser").Rows.Count > 0 Then
                ' The name is "01", the system code and the local time to the second, so
                ' successive exports sort by time.
                Dim filePath As String = xmlFilePath & "\" & "01" & HouseHireSytemCode & Date.Now.ToString("yyyyMMddHHmmss") & ".xml"
                doc.Save(filePath)
                ' The snapshot is replaced only after the file is saved, so the next run diffs
                ' against the tables as they are now. If Save throws, the snapshot stays and the
                ' same changes are reported again.
                runSql("DELETE FROM t_b_Consumer_Upload")
                runSql("DELETE FROM t_b_IDCard_Upload")
                runSql("INSERT INTO t_b_Consumer_Upload SELECT * FROM  t_b_Consumer")
                runSql("INSERT INTO t_b_IDCard_Upload SELECT * FROM  t_b_IDCard")

                wgDebugWrite("Hire_UserInfo [" & recCount & "]   " & filePath, EventLogEntryType.Error)
            End If

        Catch ex As Exception

            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

    Public Sub CreateNewSwipeInfo()

        Dim g_cnAccess As New OleDbConnection(g_cnStrAcc)

        getXmlFilePath()

        Try

            ' The system parameter at index iNextSwipeID, which HireInit also resets, holds the
            ' lowest card-record ID still to export. It is created as "0" when absent and then
            ' read back as the start of the range.
            Dim iNextSwipeID As Integer = 48
            Dim iLastMaxRecID As Integer = -1
            If getSystemParam(iNextSwipeID, "") = "" Then
                updateNewParam(iNextSwipeID, "ParamName" & iNextSwipeID, "strParamEName" & iNextSwipeID, "0", "strParamNote" & iNextSwipeID)
            End If

            If getSystemParam(iNextSwipeID, "") <> "" Then
                iLastMaxRecID = CInt(getSystemParam(iNextSwipeID, ""))
            End If

            Dim ds As New DataSet("SwipeInfo")
            ' The maximum is read over all of t_d_CardRecord, not only the exported rows. Swipes
            ' dropped by the filters below are therefore skipped for good once the parameter
            ' advances. It is read before the rows, which are fetched up to it, so a swipe stored
            ' in between is left for the next cycle.
            Dim myAccCmd As New OleDbCommand("SELECT  f_CardRecordID from t_d_CardRecord ORDER BY f_CardRecordID DESC ", g_cnAccess)
            If g_cnAccess.State <> ConnectionState.Open Then
                g_cnAccess.Open()
            End If

            ' ExecuteScalar returns the first row's ID, which is the highest given the DESC order.
            ' The "0" prefix makes an empty string parse as 0 and leaves "57" as 57.
            Dim iMaxRecID As Integer = CInt("0" & SetObjToStr(myAccCmd.ExecuteScalar))
            g_cnAccess.Close()

            ' Both bounds are inclusive: with a stored start of 0 and a maximum of 57, records 0
            ' through 57 are read, and a saved file moves the start to 58. OLE DB binds the ? by
            ' position, so the @MaxRecID name plays no part in matching.
            myAccCmd = New OleDbCommand(" SELECT a.*, b.f_CertificateID from v_d_CardRecord a, t_b_Consumer b WHERE  a.f_ConsumerID = b.f_ConsumerID AND  f_CardRecordID  >=" & iLastMaxRecID & " AND f_CardRecordID <= ?", g_cnAccess)
            myAccCmd.Parameters.AddWithValue("@MaxRecID", iMaxRecID)
            Dim myDACmd As New OleDbDataAdapter(myAccCmd)
            myDACmd.Fill(ds, "NewSwipe")
            

            If ds.Tables("NewSwipe").Rows.Count <= 0 Then
                Exit Sub
            End If

            Dim recCount As Integer = 0

            Dim doc As New XmlDocument
            doc.AppendChild(doc.CreateXmlDeclaration("1.0", "UTF-8", ""))
            Dim ProductGroupNode As XmlElement = doc.CreateElement("ROWDATA")
            Dim RecordsNode As XmlElement = doc.CreateElement("RECORDS")

            Dim i As Integer = 0
            Dim sTemp As String = ""

            Dim currentDt As DataTable
            currentDt = ds.Tables("NewSwipe")

            If currentDt.Rows.Count > 0 Then
                For i = 0 To currentDt.Rows.Count - 1
                    ' "63143_08000000271499420006
                    If SetObjToStr(currentDt.Rows(i)("f_CertificateID")) <> "" AndAlso SetObjToStr(currentDt.Rows(i)("f_CardNO")) <> "" Then
                        ' Only records whose f_Note has the same length as this literal are
                        ' exported; the content itself is not compared.
                        If "63143_08000000271499420006".Length() = SetObjToStr(currentDt.Rows(i)("f_Note")).Length Then
                            Dim RecordNode As XmlElement = doc.CreateElement("RECORD")
                            xmlInsert(RecordNode, doc, "SC", HouseHireSytemCode)
                            xmlInsert(RecordNode, doc, "KH", SetObjToStr(currentDt.Rows(i)("f_CardNO")))
                            xmlInsert(RecordNode, doc, "SJSJ", Date.Parse(SetObjToStr(currentDt.Rows(i)("f_ReadDate"))).ToString("yyyy-MM-dd HH:mm:ss"))

                            sTemp = ""

                            ' A reader number containing "-A" after its first character counts as
                            ' entry; e.g. "3-A" gives index 1. Any other reader number, including
                            ' one starting with "-A", counts as exit.
                            If SetObjToStr(currentDt.Rows(i)("f_ReaderNO")).IndexOf("-A") > 0 Then
                                sTemp = sTemp & "进门 "
                            Else
                                sTemp = sTemp & " 出门 "
                            End If

                            ' f_Character "1" marks an allowed pass and anything else a denied
                            ' one. After trimming, SJLX reads like "进门  允许通过", with two spaces
                            ' inside.
                            If SetObjToStr(currentDt.Rows(i)("f_Character")) = "1" Then
                                sTemp = sTemp & " 允许通过 "
                            Else
                                sTemp = sTemp & " 禁止通过 "
                            End If

                            xmlInsert(RecordNode, doc, "SJLX", sTemp)

                            ' Strips the direction tags from the reader name so that MDXX carries
                            ' only the door's name.
                            sTemp = SetObjToStr(currentDt.Rows(i)("f_ReaderName"))
                            sTemp = sTemp.Replace("[进门]", "")
                            sTemp = sTemp.Replace("[出门]", "")

                            xmlInsert(RecordNode, doc, "MDXX", sTemp)
                            xmlInsert(RecordNode, doc, "FWBH", "")
                            xmlInsert(RecordNode, doc, "SFZH", SetObjToStr(currentDt.Rows(i)("f_CertificateID")))

                            RecordsNode.AppendChild(RecordNode)
                            recCount = recCount + 1
                        End If
                    End If
                Next
            End If

            ProductGroupNode.AppendChild(RecordsNode)
            doc.AppendChild(ProductGroupNode)

            ' The start ID advances only when a file was saved. A batch with no qualifying record
            ' leaves it unchanged, so the same range plus any newer records is read again next
            ' cycle.
            If recCount > 0 Then
                Dim filePath As String = xmlFilePath & "\" & "02" & HouseHireSytemCode & Date.Now.ToString("yyyyMMddHHmmss") & ".xml"
                doc.Save(filePath)
                setSystemParam(iNextSwipeID, iMaxRecID + 1, "")
                wgDebugWrite("Hire_Swipe [" & recCount & "]  Next= " & (iMaxRecID + 1) & filePath, EventLogEntryType.Error)
            End If

        Catch ex As Exception

            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try

    End Sub

End Module
