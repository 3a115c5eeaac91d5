Imports System.Globalization
Imports System.Threading
''' <summary>
''' Start of the database tool: login to the server, then the option menu, then the form of the chosen
''' gLoginOn code (3 read version, 4 create or upgrade, 5 backup and restore, 6 system parameters),
''' back to the menu until it is closed. The other globals are in SubMain (ServerSetting's SubMain.VB).
''' </summary>
Module dbManageMain
    Public goSQLServer As SQLDMO.SQLServer

    <STAThread()> _
    Public Sub Main()
        MyResMgr = New System.Resources.ResourceManager("dbManage.String4dbManage", GetType(dbManageMain).Assembly)
        MyResMgr.IgnoreCase = True
        Dim sLanguage As String = GetKeyVal("Language")
        If sLanguage <> "" And Mid(sLanguage, 1, 2) <> "en" Then g_CultureInfoStr = sLanguage
        Try
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        Catch ex As Exception
        End Try
        Dim frm As Form = New frmSqlServersLogin
        frm.ShowDialog()
        Do While gLoginOn = 1
            Call New frmDbOtion().ShowDialog()
            Select Case gLoginOn
                Case 3
                    frm = New frmReadDBVersion
                Case 4
                    frm = New frmDBValnevia
                Case 5
                    frm = New frmDBBackupRest
                Case 6
                    frm = New frmSystemParam
                Case Else
                    Exit Do
            End Select
            frm.ShowDialog()
            gLoginOn = 1
        Loop
        If Not goSQLServer Is Nothing Then goSQLServer.DisConnect()
    End Sub
End Module
