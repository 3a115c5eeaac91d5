Imports System.Drawing
Imports System.IO
Imports System.Linq
Imports System.Windows.Forms
Imports BrinoNix

' The main program's jobs that reach outside pieces: compaction, the cameras, the picture of a
' swipe record, the deletion of old swipe records and the people and swipes written out for the
' house-hire system.
<Collection(TestDb.Collection)>
Public Class OutsideJobsTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' A WinForms timer ticks every 100 ms while a message loop runs, that is, during modal dialogs
    ''' and DoEvents. On each tick answer_Tick closes the forms that come from the Windows Forms
    ''' assembly itself, such as message boxes, and passes the program's own forms to answerWith,
    ''' which a test replaces to fill its dialogs. Jobs are called directly, often through their
    ''' click handlers with Nothing arguments. Results are checked in the database, the backup
    ''' folder, the PhotoAvi folder or the written XML. The constructor and cleanUp set and restore
    ''' the globals these jobs read.
    ''' </summary>
    Private WithEvents answer As New Timer With {.Interval = 100, .Enabled = True}

    ''' <summary>
    ''' Runs after TestDb's constructor, so WorkFolder already exists and is the current folder. The
    ''' photo path ends with a separator, like the default that cleanUp restores.
    ''' </summary>
    Public Sub New()
        Directory.CreateDirectory(Path.Combine(WorkFolder, "PhotoAvi"))
        gPath4PhotoAvi = Path.Combine(WorkFolder, "PhotoAvi") & Path.DirectorySeparatorChar
    End Sub

    ''' <summary>
    ''' The timer is stopped first so no tick acts while the globals are reset and the folder is
    ''' deleted.
    ''' </summary>
    Private Sub cleanUp() Implements IDisposable.Dispose
        answer.Dispose()
        GlobalVar.gbStopComm = False
        gPath4PhotoAvi = ".\PhotoAvi\"
        gbCameraWatch = False
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' By default the program's own forms are left open.
    ''' </summary>
    Private answerWith As Action(Of Form) = Sub(f As Form)
                                            End Sub

    ' Answers the message boxes and the dialogs that a job shows, as its user would.
    Private Sub answer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles answer.Tick
        ' Iterates over a copy, because closing a form removes it from Application.OpenForms
        ' during the loop.
        For Each f As Form In New ArrayList(Application.OpenForms)
            If f.GetType().Assembly Is GetType(Form).Assembly Then f.Close() Else answerWith(f)
        Next
    End Sub

    ''' <summary>
    ''' CLng accepts whatever integer type the scalar query returns.
    ''' </summary>
    Private Shared Function count(ByVal sql As String) As Long
        Return CLng(TestDb.Sql(sql))
    End Function

    Private Shared Sub addRecord(ByVal readDate As String)
        ' The date uses the program's #...# literal syntax, and runSql is expected to report one
        ' affected row.
        Assert.Equal("1", runSql("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_ReaderID) VALUES ('1234567', #" & readDate & "#, 1)"))
    End Sub

    <Fact>
    Public Sub DbCompact_KeepsTheData_AndLeavesTheCompactedCopyInBackup()
        addRecord("2024-06-01 10:00:00")
        Dim frm As New dfrmDbCompact
        ' The handler is called without showing the form.
        frm.cmdCompactDatabase_Click(Nothing, Nothing)
        Dim baks As String() = Directory.GetFiles("backup", "iCCard*.bak")
        Assert.Single(baks)
        ' Exactly one backup must exist, and it must be byte-for-byte equal to the database after
        ' compaction.
        Assert.Equal(File.ReadAllBytes(baks(0)), File.ReadAllBytes("iCCard.mdb"))
        Assert.Equal(1L, count("SELECT COUNT(*) FROM t_d_CardRecord"))
    End Sub

    <Fact>
    Public Sub DbDelCardRecord_DeletesTheRecordsUpToTheDate_AfterABackup()
        addRecord("2024-01-01 08:00:00")
        ' With the end at 1 June 9:59:59, the January and 9:59:59 records are deleted and the
        ' 10:00:00 record stays.
        addRecord("2024-06-01 9:59:59")
        addRecord("2024-06-01 10:00:00")
        Dim frm As New dfrmDbDelCardRecord
        frm.Show()
        frm.cboEnd.SelectedIndex = 1
        frm.dtpEndDate.Value = New Date(2024, 6, 1)
        frm.dtpEndTime.Value = New Date(2024, 6, 1, 9, 59, 59)
        frm.cmdCompactDatabase_Click(Nothing, Nothing)
        Assert.Equal(1L, count("SELECT COUNT(*) FROM t_d_CardRecord WHERE f_ReadDate = '2024-06-01 10:00:00'"))
        Assert.Equal(1L, count("SELECT COUNT(*) FROM t_d_CardRecord"))
        ' The deletion leaves one backup behind.
        Assert.Single(Directory.GetFiles("backup", "iCCard*.bak"))
    End Sub

    <Fact>
    Public Sub DbDelCardRecord_InPictureMode_DeletesOnlyTheFilesOfTheRecordsUpToTheDate()
        addRecord("2024-01-01 08:00:00")
        addRecord("2024-06-01 10:00:00")
        ' Files are named after record IDs 1 and 2: record 1, from January, has a picture and a
        ' video; record 2, from June, has a picture.
        For Each f As String In New String() {"1.jpg", "1.avi", "2.jpg"}
            File.WriteAllText(Path.Combine("PhotoAvi", f), "x")
        Next
        Dim frm As New dfrmDbDelCardRecord
        frm.bDeleteAVIJPG = True
        frm.Show()
        frm.cboEnd.SelectedIndex = 1
        ' An end of 1 March covers only record 1, so 1.jpg and 1.avi go, 2.jpg stays, and both
        ' database rows remain.
        frm.dtpEndDate.Value = New Date(2024, 3, 1)
        frm.cmdCompactDatabase_Click(Nothing, Nothing)
        Assert.Equal(New String() {"2.jpg"}, Array.ConvertAll(Directory.GetFiles("PhotoAvi"), Function(f) Path.GetFileName(f)))
        Assert.Equal(2L, count("SELECT COUNT(*) FROM t_d_CardRecord"))
    End Sub

    <Fact>
    Public Sub CardRecords_ShowsThePictureCapturedForARecord()
        addRecord("2024-06-01 10:00:00")
        Dim bmp As New Bitmap(64, 48)
        ' The fixed seed gives the same noise image on every run; 64x48 is the size checked once
        ' it is shown.
        Dim rnd As New Random(1)
        For x As Integer = 0 To 63
            For y As Integer = 0 To 47
                bmp.SetPixel(x, y, Color.FromArgb(rnd.Next(256), rnd.Next(256), rnd.Next(256)))
            Next
        Next
        bmp.Save(Path.Combine("PhotoAvi", "1.jpg"), Imaging.ImageFormat.Jpeg)
        gbCameraWatch = True
        Dim frm As New frmCardRecords
        frm.Show()
        ' The records load on a thread of their own.
        Dim deadline As Date = Now.AddSeconds(20)
        ' Pumps messages for up to 20 seconds until the records are bound.
        While Not (TypeOf frm.C1TDBMain.DataSource Is DataView AndAlso CType(frm.C1TDBMain.DataSource, DataView).Count > 0) AndAlso Now < deadline
            Application.DoEvents()
        End While
        frm.cmdCameraView.PerformClick()
        ' Single fails unless exactly one picture form is open.
        Dim photo As dfrmPhotoAvi = Application.OpenForms.OfType(Of dfrmPhotoAvi)().Single()
        ' A 64x48 image proves the saved file was the one loaded.
        Assert.Equal(New Size(64, 48), photo.PictureBox1.Image.Size)
        Assert.Contains("1234567", photo.txtInfo.Text)
        photo.Close()
        frm.Close()
    End Sub

    <Fact>
    Public Sub CameraManage_AddsACamera_AndBindsItToAReader()
        Assert.Equal("1", runSql("INSERT INTO t_b_Controller (f_ControllerNO, f_ControllerSN, f_ControllerName) VALUES ('1', '17123', 'Gate')"))
        Assert.Equal("1", runSql("INSERT INTO t_b_Reader (f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (1, '11', 'Gate in')"))
        Dim frm As New dfrmCameraManage
        frm.Show()
        ' Fills the configure dialog with a name and a loopback address, and picks index 1 in the
        ' camera-selection list.
        answerWith = Sub(f As Form)
                         If TypeOf f Is dfrmWebCameraConfigure Then
                             CType(f, dfrmWebCameraConfigure).txtName.Text = "Gate camera"
                             CType(f, dfrmWebCameraConfigure).txtIP.Text = "127.0.0.1"
                             CType(f, dfrmWebCameraConfigure).btnOK.PerformClick()
                         ElseIf TypeOf f Is dfrmSelectWebCamera Then
                             CType(f, dfrmSelectWebCamera).cboCamera.SelectedIndex = 1
                             CType(f, dfrmSelectWebCamera).btnOK.PerformClick()
                         End If
                     End Sub
        frm.btnNewCamera.PerformClick()
        frm.btnSelectCamera.PerformClick()
        frm.Close()
        ' The test never enters port 9001, so the form must supply it.
        Assert.Equal(1L, count("SELECT COUNT(*) FROM t_b_CameraTriggerSource s, t_b_Camera c WHERE s.f_CameraId = c.f_CameraId AND c.f_CameraName = 'Gate camera' AND c.f_CameraIP = '127.0.0.1' AND c.f_CameraPort = 9001 AND s.f_ReaderID = 1"))
    End Sub

    <Fact>
    Public Sub VideoTCPIPEdit_WritesTheNewAddressToTheCamera()
        Dim frm As New dfrmVideoTCPIPEdit
        frm.Show()
        frm.txtf_OldIP.Text = "127.0.0.1"
        frm.txtf_IP.Text = "127.0.0.2"
        frm.txtf_ConfirmedIP.Text = "127.0.0.2"
        frm.btnOK.PerformClick()
        ' Logs in through the HIK SDK class at the new address on port 8000 and reads
        ' configuration 102 back.
        Dim camera As New HIK.Hik_HCNetSDK
        Dim info As HIK.NET_DVR_DEVICEINFO
        Dim net As HIK.NET_DVR_NETCFG
        Dim id As Integer = camera.NET_DVR_Login("127.0.0.2", 8000, "", "", info)
        Assert.True(camera.NET_DVR_GetDVRConfig(id, 102, 0, net, 0, 0))
        ' The address fields are NUL-padded character arrays, so the padding is trimmed before
        ' comparing.
        Assert.Equal("127.0.0.2", New String(net.struEtherNet.sDVRIP).TrimEnd(Chr(0)))
        ' The test never enters this mask, so it comes from the form's own write.
        Assert.Equal("255.255.255.0", New String(net.struEtherNet.sDVRIPMask).TrimEnd(Chr(0)))
        Assert.Equal(DialogResult.OK, frm.DialogResult)
    End Sub

    <Fact>
    Public Sub HireSwipeXml_WritesASwipeAtAnExitReader_AsExit()
        ' The bracketed tag in the reader name marks it as an exit reader, as the test's name
        ' says.
        Sql("INSERT INTO t_b_Reader (f_ReaderID, f_ControllerID, f_ReaderNO, f_ReaderName) VALUES (1, 1, 'R1-B', 'Gate[出门]')")
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerName, f_CertificateID) VALUES (1, 'Ann', '11000020000101000X')")
        Sql("INSERT INTO t_d_CardRecord (f_CardNO, f_ReadDate, f_Character, f_ReaderID, f_ConsumerID, f_Note) VALUES ('1234567', '2024-06-01 10:00:00', 1, 1, 1, '63143_08000000271499420006')")
        mdlXmlOutput.xmlFilePath = WorkFolder
        mdlXmlOutput.CreateNewSwipeInfo()
        Dim doc As New Xml.XmlDocument
        ' Assert.Single also gives the path of the one swipe file, whose name starts with 02.
        doc.Load(Assert.Single(Directory.GetFiles(WorkFolder, "02*.xml")))
        Assert.Equal("出门  允许通过", doc.SelectSingleNode("//RECORD/SJLX").InnerText)
    End Sub

    <Fact>
    Public Sub HireUserXml_WritesANewPersonOnce_AndNotAgainWhileTheirTwoCardsStayTheSame()
        Sql("INSERT INTO t_b_Consumer (f_ConsumerID, f_ConsumerName, f_CertificateID, f_EndYMD) VALUES (1, 'Ann', '11000020000101000X', '2030-12-31 00:00:00')")
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('1234567', 1)")
        ' One person with two cards, so two insert records are expected.
        Sql("INSERT INTO t_b_IDCard (f_CardNO, f_ConsumerID) VALUES ('7654321', 1)")
        mdlXmlOutput.xmlFilePath = WorkFolder
        mdlXmlOutput.CreateUserInfo()
        Dim written As String = Assert.Single(Directory.GetFiles(WorkFolder, "01*.xml"))
        Dim doc As New Xml.XmlDocument
        doc.Load(written)
        Assert.Equal(2, doc.SelectNodes("//RECORD[CZLX='I']").Count)
        File.Delete(written)
        ' A second run while the cards are unchanged must write no new 01 file.
        mdlXmlOutput.CreateUserInfo()
        Assert.Empty(Directory.GetFiles(WorkFolder, "01*.xml"))
    End Sub
End Class
