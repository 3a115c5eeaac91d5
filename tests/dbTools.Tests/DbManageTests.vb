Imports Mono.Data.Sqlite
Imports dbManage
Imports ServerSetting

' The jobs of dbManage from its start: login to this machine's server, then from the option menu
' read version (with the register-code check), create, backup and restore, and system parameters,
' each on the valnevia database of the SQL Server stand-in.
Public Class DbManageTests
    Inherits ToolTest

    ''' <summary>
    ''' gLoginOn is reset to 0 so each test goes through the login form, whose step is queued first
    ''' because the tool shows it before the option menu.
    ''' </summary>
    Public Sub New()
        SubMain.gLoginOn = 0
        ' Windows authentication on the first server listed, as the login form starts.
        Add(Of frmSqlServersLogin)(Sub(f) f.btnOK.PerformClick())
    End Sub

    ''' <summary>
    ''' Queued after any steps the test has added, so the menu is closed when it shows again after
    ''' those steps, letting Main return.
    ''' </summary>
    Private Sub runToolAndCloseTheMenu()
        Add(Of frmDbOtion)(Sub(f) f.btnClose.PerformClick())
        Run(AddressOf dbManageMain.Main)
    End Sub

    ''' <summary>A valnevia database from the tool's own scripts, as Create makes it.</summary>
    Private Shared Sub createValnevia()
        ' LoginSecure uses Windows authentication, as the login step does.
        Dim server As New SQLDMO.SQLServer With {.LoginSecure = True}
        server.Connect("(local)")
        ' The empty database comes first, then the schema script, then the default data script
        ' that fills its tables.
        server.ExecuteImmediate("CREATE DATABASE valnevia")
        server.ExecuteImmediate(File.ReadAllText("valnevia-Default.sql"))
        server.ExecuteImmediate(File.ReadAllText("valnevia-DefaultData.sql"))
    End Sub

    ''' <summary>
    ''' Reads a parameter straight from the database file, apart from the tool; FailIfMissing makes
    ''' a missing file an error instead of a new empty database.
    ''' </summary>
    Private Shared Function param(ByVal no As Integer) As Object
        Using cn As New SqliteConnection("Data Source=MSSQL/DATA/valnevia.mdf;FailIfMissing=True"),
              cmd As New SqliteCommand("SELECT f_Value FROM t_a_SystemParam WHERE f_No = ?", cn)
            cmd.Parameters.Add(New SqliteParameter With {.Value = no})
            cn.Open()
            Return cmd.ExecuteScalar()
        End Using
    End Function

    ''' <summary>
    ''' Changes a parameter apart from the tool, so a later restore can be seen to undo it.
    ''' </summary>
    Private Shared Sub setParam(ByVal no As Integer, ByVal value As String)
        Using cn As New SqliteConnection("Data Source=MSSQL/DATA/valnevia.mdf;FailIfMissing=True"),
              cmd As New SqliteCommand("UPDATE t_a_SystemParam SET f_Value = ? WHERE f_No = ?", cn)
            cmd.Parameters.Add(New SqliteParameter With {.Value = value})
            cmd.Parameters.Add(New SqliteParameter With {.Value = no})
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
    End Sub

    <Fact>
    Public Sub Login_ConnectsToThisMachine_AndSavesTheConnection()
        runToolAndCloseTheMenu()
        ' Assert.Single: the login gives exactly one message, and it names the Windows user.
        Assert.Contains("Your login: " & Environment.UserName, Assert.Single(Messages))
        ' The connection saved under dbConnection names this machine and the valnevia catalog.
        Assert.StartsWith("data source=" & Environment.MachineName & ";initial catalog=valnevia;", SubMain.GetKeyVal("dbConnection"))
    End Sub

    <Fact>
    Public Sub ReadVersion_ShowsTheVersion_AndRefusesAWrongRegisterCode()
        createValnevia()
        Dim version As String = Nothing, registered As String = Nothing
        ' Steps run in queue order: the menu opens the version form, the version form is handled,
        ' then the menu is closed when it shows again.
        Add(Of frmDbOtion)(Sub(f) f.btnOptionReadDBVersion.PerformClick())
        Add(Of frmReadDBVersion)(Sub(f)
                                     version = f.Label1.Text
                                     ' The register button raises the input box, which the base
                                     ' class answers with a wrong code, and Label2 is read right
                                     ' after.
                                     f.btnRegister.PerformClick()
                                     registered = f.Label2.Text
                                     f.btnClose.PerformClick()
                                 End Sub)
        runToolAndCloseTheMenu()
        Assert.EndsWith(": 3", version)
        ' The wrong code closes the prompt with no message and no change.
        Assert.Equal("input box", Messages.Last)
        Assert.Equal("", registered)
        ' Parameter 12 still reads as Nothing, so the wrong code wrote nothing.
        Assert.Null(param(12))
    End Sub

    <Fact>
    Public Sub Create_MakesTheValneviaDatabaseFromItsScripts()
        ' No createValnevia here, so the database comes only from the scripts copied into the
        ' working folder.
        Add(Of frmDbOtion)(Sub(f) f.btnOptionCreateUpgrade.PerformClick())
        Add(Of frmDBValnevia)(Sub(f)
                                  f.btnDBCreate.PerformClick()
                                  f.btnExit.PerformClick()
                              End Sub)
        runToolAndCloseTheMenu()
        ' Message fields are joined with |, so OK is the first text of the last box.
        Assert.StartsWith("OK|", Messages.Last)
        Assert.Equal("3", param(9))
        Assert.Equal("100", param(10))
    End Sub

    <Fact>
    Public Sub Backup_ThenRestore_BringsTheDatabaseBack_AndATextFileIsRefused()
        createValnevia()
        ' The backup goes into the working folder, which Dispose deletes.
        Dim bak As String = Path.Combine(WorkFolder, "valnevia.bak")
        ' The relative name lands in WorkFolder, the current folder set by the base constructor.
        File.WriteAllText("notes.txt", "not a backup")
        Add(Of frmDbOtion)(Sub(f) f.btnOptionBackupRestore.PerformClick())
        Add(Of frmDBBackupRest)(Sub(f)
                                    f.txtDbName.Text = "valnevia"
                                    f.txtDataFileName.Text = bak
                                    f.btnDBBackup.PerformClick()
                                    ' Parameter 10 is changed after the backup, so a good restore
                                    ' shows up as its return to 100.
                                    setParam(10, "999")
                                    f.txtDataFileName.Text = Path.Combine(WorkFolder, "notes.txt")
                                    f.btnDBRestore.PerformClick()
                                    ' Restoring from the text file leaves the database untouched,
                                    ' with 999 still in place.
                                    Assert.Equal("999", param(10))
                                    f.txtDataFileName.Text = bak
                                    f.btnDBRestore.PerformClick()
                                    f.btnClose.PerformClick()
                                End Sub)
        runToolAndCloseTheMenu()
        Assert.True(File.Exists(bak))
        ' 100 is back, so the second restore used the backup taken before the change.
        Assert.Equal("100", param(10))
    End Sub

    <Fact>
    Public Sub SystemParam_ShowsAndSavesTheCycleAndThePort()
        createValnevia()
        ' Worked: a stored 3 shows as COM3; below, index 4 is saved as 5.
        setParam(11, "3")
        Dim port As String = Nothing
        Add(Of frmDbOtion)(Sub(f) f.btnSystemParam.PerformClick())
        Add(Of frmSystemParam)(Sub(f)
                                   port = f.cbof_ComPort.Text
                                   f.nudCycle.Value = 250
                                   f.cbof_ComPort.SelectedIndex = 4
                                   f.btnOK.PerformClick()
                                   ' Cancel after OK closes the form; the values saved by OK must
                                   ' survive it.
                                   f.btnCancel.PerformClick()
                               End Sub)
        runToolAndCloseTheMenu()
        Assert.Equal("COM3", port)
        Assert.Equal("250", param(10))
        Assert.Equal("5", param(11))
    End Sub

    <Fact>
    Public Sub SystemParam_KeepsTheCycle_WhenItsRowIsStoredAfterThePort()
        createValnevia()
        ' Parameter 10 is deleted and inserted again, so its row comes after the port's; the form
        ' must still find the cycle by number, not by position.
        Using cn As New SqliteConnection("Data Source=MSSQL/DATA/valnevia.mdf;FailIfMissing=True"),
              cmd As New SqliteCommand("DELETE FROM t_a_SystemParam WHERE f_No = 10; INSERT INTO t_a_SystemParam (f_No, f_Name, f_EName, f_Value) VALUES (10, 'Cycle', 'Cycle', '250')", cn)
            cn.Open()
            cmd.ExecuteNonQuery()
        End Using
        Add(Of frmDbOtion)(Sub(f) f.btnSystemParam.PerformClick())
        Add(Of frmSystemParam)(Sub(f)
                                   ' OK with no edits writes back what was loaded, so a cycle read
                                   ' from the wrong row would overwrite 250.
                                   f.btnOK.PerformClick()
                                   f.btnCancel.PerformClick()
                               End Sub)
        runToolAndCloseTheMenu()
        Assert.Equal("250", param(10))
    End Sub
End Class
