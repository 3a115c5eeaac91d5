Imports System.Xml
Imports ServerSetting

' The jobs of ServerSetting's form: Test connection, OK and the restore of the database from a .bak.
Public Class ServerSettingTests
    Inherits ToolTest

    ''' <summary>
    ''' Shows a new settings form on the calling thread; callers use it inside Run so that the base
    ''' timer answers its message boxes.
    ''' </summary>
    Private Shared Function shown() As frmServerMDBSetting
        Dim frm As New frmServerMDBSetting
        frm.Show()
        Return frm
    End Function

    <Fact>
    Public Sub TestConnect_SucceedsOnTheDatabaseFromTheSchema_AndFailsOnAWrongFileOrAFolderWithout()
        ' wrong.mdb exists but holds text, the case that must fail on content rather than on a
        ' missing file.
        File.WriteAllText("wrong.mdb", "not a database")
        Run(Sub()
                Dim frm As frmServerMDBSetting = shown()
                frm.TabControl1.SelectedTab = frm.TabPage2
                ' No file exists at this path in backup: the test fails and must not create one
                ' there.
                frm.txtFile.Text = Path.Combine(WorkFolder, "backup", "iCCard.mdb")
                frm.btnTestConnect.PerformClick()
                ' A bare name and the full path in the working folder both succeed.
                frm.txtFile.Text = "iCCard.mdb"
                frm.btnTestConnect.PerformClick()
                frm.txtFile.Text = Path.Combine(WorkFolder, "iCCard.mdb")
                frm.btnTestConnect.PerformClick()
                frm.txtFile.Text = Path.Combine(WorkFolder, "wrong.mdb")
                frm.btnTestConnect.PerformClick()
                frm.Close()
            End Sub)
        ' Each click gives one message in click order, so indexes 0 to 3 follow the four paths.
        Assert.Equal(4, Messages.Count)
        Assert.Contains("Failed!", Messages(0))
        ' The failed test leaves no file behind in backup.
        Assert.False(File.Exists(Path.Combine(WorkFolder, "backup", "iCCard.mdb")))
        Assert.Contains("Successfully!", Messages(1))
        Assert.Contains("Successfully!", Messages(2))
        Assert.Contains("Failed!", Messages(3))
    End Sub

    <Fact>
    Public Sub OK_WritesTheConnectionToTheSettings()
        Dim reloaded As String = Nothing
        Run(Sub()
                Dim frm As frmServerMDBSetting = shown()
                frm.TabControl1.SelectedTab = frm.TabPage2
                ' A UNC path that need not exist is saved; OK reports success in a single message.
                frm.txtFile.Text = "\\server\share\iCCard.mdb"
                frm.btnOK.PerformClick()
                ' A second form loads from the saved settings, so the path must round-trip through
                ' iCCardCust.config.
                Dim again As frmServerMDBSetting = shown()
                reloaded = again.txtFile.Text
                again.Close()
            End Sub)
        Assert.Contains("Successfully!", Assert.Single(Messages))
        Dim xml As New XmlDocument
        xml.Load("iCCardCust.config")
        Assert.StartsWith("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=\\server\share\iCCard.mdb;User ID=admin;",
                          xml.SelectSingleNode("/configuration/appSettings/add[@key='dbConnection']/@value").Value)
        Assert.Equal("\\server\share\iCCard.mdb", reloaded)
    End Sub

    <Fact>
    Public Sub Restore_KeepsACopyOfTheCurrentFileInBackup_ThenBringsBackTheBak()
        ' The current file and the chosen backup are told apart by their contents.
        File.WriteAllText("iCCard.mdb", "current")
        File.WriteAllText("chosen.bak", "backed up")
        Run(Sub()
                Dim frm As frmServerMDBSetting = shown()
                frm.txtBakFile.Text = Path.Combine(WorkFolder, "chosen.bak")
                ' Button2 runs the restore of the chosen .bak.
                frm.Button2.PerformClick()
                frm.Close()
            End Sub)
        Assert.Contains("Successfully!", Messages.Last)
        Assert.Equal("backed up", File.ReadAllText("iCCard.mdb"))
        ' Exactly one iCCard*.bak in backup holds the old content, so the current file is kept
        ' before being replaced.
        Assert.Equal("current", File.ReadAllText(Assert.Single(Directory.GetFiles("backup", "iCCard*.bak"))))
    End Sub
End Class
