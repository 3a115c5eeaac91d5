''' <summary>
''' Lets the user edit three stored settings: an enable flag, an XML folder and a system code. Load
''' copies each key from wgTools.GetKeyVal into its control. OK writes the values back with
''' UpdateKeyVal and then closes the form; the message it shows says the new values apply only after
''' the program is restarted.
''' </summary>
Public Class dfrmHireParamSet

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.Close()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Try
            ' The dialog starts at the current folder only when FileIsExisted accepts the text.
            ' The inner Try swallows a rejected path so the dialog still opens.
            If FileIsExisted(txtHireXmlDirectory.Text) Then
                Try
                    FolderBrowserDialog1.SelectedPath = txtHireXmlDirectory.Text
                Catch ex As Exception
                End Try

            End If
            FolderBrowserDialog1.ShowNewFolderButton = False
            If FolderBrowserDialog1.ShowDialog(Me) = Windows.Forms.DialogResult.OK Then
                txtHireXmlDirectory.Text = FolderBrowserDialog1.SelectedPath
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub


    Private Sub dfrmHireParamSet_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Only the exact value "1" ticks the box; any other value leaves the box as the designer
        ' set it.
        If wgTools.GetKeyVal("HIRE_ENABLE") = "1" Then
            chkLocalPCSendData.Checked = True
        End If

        txtHireXmlDirectory.Text = wgTools.GetKeyVal("HIRE_XML_DIRECTORY")
        txtHireSystemCode.Text = wgTools.GetKeyVal("HIRE_SYSTEM_CODE")

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            If chkLocalPCSendData.Checked Then
                UpdateKeyVal("HIRE_ENABLE", "1")
            Else
                UpdateKeyVal("HIRE_ENABLE", "0")
            End If
            ' Text is trimmed on save but not on load, so stray spaces typed by the user are never
            ' stored.
            UpdateKeyVal("HIRE_XML_DIRECTORY", txtHireXmlDirectory.Text.Trim)
            UpdateKeyVal("HIRE_SYSTEM_CODE", txtHireSystemCode.Text.Trim)
            MsgBox("操作成功。 用户必须退出此软件，重新进入后新的设置才生效！", MsgBoxStyle.Information, MSGTITLE)
            Me.Close()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub
End Class
