''' <summary>
''' A login form that connects to a chosen SQL Server through SQL-DMO, using either Windows
''' authentication or a user name and password. Load fills the server list and syncs the credential
''' controls with the authentication checkbox. OK connects, builds a connection string from the
''' connected server, and hands the live server object to the shared goSQLServer and gLoginOn
''' globals. It then saves that string under the "dbConnection" key through
''' frmSqlServerSetup.UpdateKeyVal.
''' </summary>
Public Class frmSqlServersLogin
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

#End Region

    Private Sub btnOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim strSQLString As String
        Dim oSQLServer As SQLDMO.SQLServer
        Dim exc As Exception
        ' The object is created before the Try so the Catch block can close a half-opened
        ' connection.
        oSQLServer = New SQLDMO.SQLServerClass
        Try
            oSQLServer.LoginTimeout = -1
            If chkAuthentication.Checked = True Then
                With oSQLServer
                    ' With LoginSecure set, Connect is given only the server name and signs in as
                    ' the current Windows user.
                    .LoginSecure = True
                    .AutoReConnect = False
                    .Connect(txtServer.Text)
                End With
                ' The string takes oSQLServer.Name and HostName as read after connecting, and
                ' "persist security info" receives the text of the Boolean LoginSecure.
                strSQLString = "data source=" & oSQLServer.Name
                strSQLString = strSQLString & ";initial catalog=valnevia"
                strSQLString = strSQLString & ";integrated security=SSPI;persist security info=" & oSQLServer.LoginSecure
                strSQLString = strSQLString & "; workstation id=" & oSQLServer.HostName
                strSQLString = strSQLString & ";packet size=4096"
            Else
                With oSQLServer
                    .LoginSecure = False
                    .AutoReConnect = False
                    .Connect(txtServer.Text, txtUsername.Text, txtPasswd.Text)
                End With
                strSQLString = "data source=" & oSQLServer.Name
                strSQLString = strSQLString & ";initial catalog=valnevia"
                strSQLString = strSQLString & ";integrated security=;persist security info=" & oSQLServer.LoginSecure
                ' User name and password go through QuoteConnValue so a semicolon or equals sign
                ' in them cannot split the string into extra keys.
                strSQLString = strSQLString & ";uid=" & QuoteConnValue(txtUsername.Text)
                strSQLString = strSQLString & ";pwd=" & QuoteConnValue(txtPasswd.Text)
                strSQLString = strSQLString & "; workstation id=" & oSQLServer.HostName
                strSQLString = strSQLString & "; packet size=4096"
            End If
            MsgBox(MyResMgr.GetString("Your Login") + ": " + oSQLServer.Login)
            ' The globals are set only after Connect and the message box succeed, so other code
            ' never sees a server that failed to connect.
            goSQLServer = oSQLServer
            gLoginOn = 1
            'Save setting into config file.
            frmSqlServerSetup.UpdateKeyVal("dbConnection", strSQLString)
            Me.Close()
        Catch exc
            ' On any failure, the partial connection is closed and the global is cleared, and the
            ' form stays open for another try.
            If Not oSQLServer Is Nothing Then
                oSQLServer.Close()
                oSQLServer = Nothing
            End If
            goSQLServer = Nothing
            MsgBox("Error: " + CStr(Err.Number) + " " + Err.Description, , "Login Error")
        Finally

        End Try
    End Sub

    Private Sub frmSqlServersLogin_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim exc As Exception
        Dim oApps As SQLDMO.Application
        Dim oNameList As SQLDMO.NameList
        Dim i As Integer
        Try
            ' Calling the handler directly keeps the credential controls in step even when Checked
            ' was already True and no change event fires.
            chkAuthentication.Checked = True
            chkAuthentication_CheckedChanged(Nothing, Nothing)
            oApps = New SQLDMO.ApplicationClass
            gShowServerEvents = False
            oNameList = oApps.ListAvailableSQLServers
            If oNameList.Count >= 1 Then
                ' NameList is 1-based, hence 1 To Count; when it is empty, "(local)" is added so
                ' SelectedIndex 0 always has an item.
                For i = 1 To oNameList.Count
                    txtServer.Items.Add(oNameList.Item(i))
                Next
            Else
                txtServer.Items.Add("(local)")
            End If
            txtServer.SelectedIndex = 0
        Catch exc
            MsgBox(Err.Description)
        Finally
            oApps = Nothing
        End Try
    End Sub

    Friend Shared Function QuoteConnValue(ByVal value As String) As String
        ' The value is returned unchanged when it has no ; = " or ' and no surrounding whitespace.
        ' Otherwise it is wrapped in double quotes with inner quotes doubled, so pa;ss becomes
        ' "pa;ss" and a"b becomes "a""b".
        If value.IndexOfAny(New Char() {";"c, "="c, """"c, "'"c}) < 0 AndAlso value.Trim = value Then Return value
        Return """" & value.Replace("""", """""") & """"
    End Function

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub chkAuthentication_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAuthentication.CheckedChanged
        ' The credential group and its labels are disabled while Windows authentication is
        ' checked.
        If chkAuthentication.Checked = True Then
            GroupBox1.Enabled = False
            Label2.Enabled = False
            Label3.Enabled = False
        Else
            GroupBox1.Enabled = True
            Label2.Enabled = True
            Label3.Enabled = True
        End If
    End Sub
End Class
