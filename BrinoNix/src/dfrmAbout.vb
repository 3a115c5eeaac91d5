' Shows the program version, the database version and the registration state. On load it clears
' the labels and calls getDbVersion, which reads the system parameter table, returns the database
' version and rewrites the registration label and button when a parameter matches. It then loads a
' logo from disk and calls replaceStr4Control on the form. The constructor's resource manager
' supplies the registration texts. The register button and Ctrl+Shift shortcuts open a
' registration dialog, which refreshes the labels on OK.
Partial Class dfrmAbout

    Private resStr As System.Resources.ResourceManager
    ''' <summary>
    ''' Kept as a field because Image.FromStream needs its stream to stay open for as long as the
    ''' image is used.
    ''' </summary>
    Private photoMemoryStream As System.IO.MemoryStream
    Private photoImageData() As Byte

    Sub New()
        MyBase.New()
        'This call is required by the Windows Form Designer.
        InitializeComponent()
        'Add any initialization after the InitializeComponent() call.
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", System.Reflection.Assembly.GetExecutingAssembly())
        resStr.IgnoreCase = True
    End Sub

    ''' <summary>
    ''' Scans every row. The row whose f_No is 9 supplies the result, and a later match overrides an
    ''' earlier one. The result stays "1" when there is no such row or the query fails.
    ''' </summary>
    Private Function getDbVersion() As String
        Dim cn As OleDb.OleDbConnection
        Dim ret As String
        Dim rd As OleDb.OleDbDataReader
        ret = "1"
        Try
            Dim sql As String
            Dim strCnn As String
            strCnn = g_cnStrAcc
            sql = "SELECT * FROM t_a_SystemParam "

            cn = New OleDb.OleDbConnection(strCnn)
            cn.Open()
            Dim cmd As New OleDb.OleDbCommand(sql, cn)
            rd = cmd.ExecuteReader()
            While (rd.Read())
                If rd.Item("f_No") = 9 Then
                    ret = rd.Item("f_value")
                End If
                If rd.Item("f_No") = 12 Then
                    If rd.Item("f_Value") = "200405" Then
                        Me.Label3.Text = resStr.GetString("Registered")
                        ' Parameter 36 is added on its own line only when it is non-empty.
                        If getSystemParam(36, "") <> "" Then Me.Label3.Text = Me.Label3.Text + Chr(13) + Chr(10) + getSystemParam(36, "")
                        Me.Label3.Text = Me.Label3.Text + Chr(13) + Chr(10) + resStr.GetString("WelcomeToUse")
                        Me.btnRegister.Text = resStr.GetString("strRegisterAgain")
                    End If
                End If

            End While
            rd = Nothing
            cmd = Nothing
            cn.Close()
            cn.Dispose()

        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        Finally
            If Not cn Is Nothing Then cn.Close()
            ' Set in Finally, so the default "1" is still returned after an exception.
            getDbVersion = ret
        End Try
    End Function
    Private Sub dfrmAbout_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' Cleared first so the only text it can show is what getDbVersion writes.
            Me.Label3.Text = ""
            Me.Label2.Text = "Version: " & Application.ProductVersion
            Me.Label2.Text = Me.Label2.Text + Chr(13) + Chr(10) + "Database Version: " + getDbVersion()
            ' Reads the owner's caption, so the form must be shown with an owner; otherwise the
            ' catch skips the rest of the load.
            Me.Label1.Text = Me.Owner.Text

            ' Lets the form see key presses before the focused control, which the shortcuts in
            ' dfrmAbout_KeyDown depend on.
            Me.KeyPreview = True
            ' A relative path, so the file is looked up in the current working directory.
            ShowMyImage("aboutLogo.jpg")
            replaceStr4Control(Me, True)
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
    Public Sub ShowMyImage(ByVal fileToDisplay As String)
        Dim fs As System.IO.FileStream
        Try
            If Not IsNothing(fileToDisplay) Then
            Else
                Exit Sub
            End If

            If Not FileIsExisted(fileToDisplay) Then
            Else
                fs = New System.IO.FileStream(fileToDisplay, IO.FileMode.Open, IO.FileAccess.Read)
                ' ReDim takes the upper bound, so it is one less than the file's length.
                ReDim photoImageData(fs.Length - 1)
                fs.Read(photoImageData, 0, fs.Length)
                fs.Close()

                If Not Me.photoMemoryStream Is Nothing Then Me.photoMemoryStream = Nothing
                Me.photoMemoryStream = New System.IO.MemoryStream(Me.photoImageData)

                Me.PictureBox1.SizeMode = PictureBoxSizeMode.StretchImage

                Me.PictureBox1.Image = System.Drawing.Image.FromStream(Me.photoMemoryStream)
                ' Keeps the image's aspect ratio at the box's height. For example, a 200×100 image
                ' in an 80-high box gives a width of 80 × 2 = 160.
                Me.PictureBox1.Width = Me.PictureBox1.Height * (Me.PictureBox1.Image.Size.Width / Me.PictureBox1.Image.Height)
            End If

        Catch ex As Exception

        Finally
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
    End Sub

    Private Sub btnRegister_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRegister.Click
        Dim frmRegister As BrinoNix.dfrmRegister
        Try
            frmRegister = New dfrmRegister
            If frmRegister.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                Me.Label2.Text = "Version: " & Application.ProductVersion
                ' Calling getDbVersion again also refreshes the registration label and button text
                ' after a successful registration.
                Me.Label2.Text = Me.Label2.Text + Chr(13) + Chr(10) + "Database Version: " + getDbVersion()
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmAbout_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown

        ' Comparison binds tighter than And, so this reads Shift And Control And (KeyCode = 81).
        ' Asc("Q") is 81, which equals Keys.Q.
        If e.Shift And e.Control And e.KeyCode = Asc("Q") Then Me.Label4.Visible = True
        If e.Shift And e.Control And e.KeyCode = Asc("P") Then
            Me.Label4.Visible = True
            ' This appends the line again on every press.
            Me.Label5.Text = Me.Label5.Text & Chr(13) & Chr(10) & "Jordan Doe Program 王明 制作"
            Me.Label5.Visible = True
        End If
        If e.Shift And e.Control And e.KeyCode = Asc("R") Then
            ' This passes Nothing for the arguments, which the handler does not read.
            btnRegister_Click(Nothing, Nothing)
        End If
    End Sub
End Class
