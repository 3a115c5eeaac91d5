Imports System.Xml
Imports System.Globalization
Imports System.Threading
Imports System.Reflection
Module SubMain
    Public g_CultureInfoStr As String = ""
    Public gLoginOn As Integer = 0
    Public MyResMgr As System.Resources.ResourceManager
    Public customConfigureFileName As String = "iCCardCust.config"
    Public gShowServerEvents As Boolean
    <STAThread()> _
    Public Sub main()
        Thread.CurrentThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        MyResMgr = New System.Resources.ResourceManager("dbManage.String4dbManage", Assembly.GetExecutingAssembly)
        MyResMgr.IgnoreCase = True
        Dim sLanguage As String
        Try
            sLanguage = GetKeyVal("Language")
            If sLanguage <> "" Then
                If sLanguage = "en" Or sLanguage = "en-US" Or Mid(sLanguage, 1, 2) = "en" Then
                    g_CultureInfoStr = ""
                ElseIf sLanguage = "zh-CHS" Or sLanguage = "zh-CHT" Then
                    g_CultureInfoStr = sLanguage
                Else
                    g_CultureInfoStr = sLanguage
                End If
            End If
            Thread.CurrentThread.CurrentUICulture = New CultureInfo(g_CultureInfoStr, False)
        Catch ex As Exception
        End Try
        Application.Run(New frmServerMDBSetting)
    End Sub

    Public Function GetKeyVal(ByVal key As String) As String
        Dim XmlConfig As New XmlDocument
        Dim strFileName As String = customConfigureFileName
        Dim value As String = ""

        Try
            strFileName = CurDir() & "\" & strFileName
            If Len(Dir(strFileName)) > 0 Then
                XmlConfig.Load(strFileName)
                Dim nodeItem As XmlNode
                For Each nodeItem In XmlConfig!configuration!appSettings
                    If nodeItem.Name = "add" Then
                        If nodeItem.Attributes.GetNamedItem("key").Value = key Then
                            value = nodeItem.Attributes.GetNamedItem("value").Value
                        End If
                    End If
                Next
            End If
        Catch ex As Exception
        Finally
            GetKeyVal = value
        End Try
    End Function

End Module
