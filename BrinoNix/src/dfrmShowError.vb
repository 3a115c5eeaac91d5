' Error dialog that shows a detail text box and copies that text to the clipboard. The detail
' button grows the form, hides itself and shows the copy button, then copies the text as the copy
' button does. Clipboard failures are written to the debug log.
Imports System.Windows
Public Class dfrmShowError
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()

        '此為 Windows Form 設計工具所需的呼叫。
        InitializeComponent()

    End Sub

    Private Sub btnDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDetail.Click
        ' Growing to 256 pixels reveals the detail area; hiding btnDetail means this path runs
        ' only once per display.
        Me.Height = 256
        btnDetail.Visible = False
        btnCopyDetail.Visible = True
        '----- 複製錯誤資料至剪貼簿
        Try
            Dim str As String = txtErrorDetail.Text
            ' False keeps the text on the clipboard only while this application runs.
            Clipboard.SetDataObject(str, False)
            btnDetail.Enabled = False   '  只要你按過一次我就把你 Disable 掉
        Catch ex As Exception
            ' A clipboard failure is only logged, so the dialog stays open.
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub dfrmShowError_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Close()
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCopyDetail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyDetail.Click
        '----- 複製錯誤資料至剪貼簿
        Try
            Dim str As String = txtErrorDetail.Text
            Clipboard.SetDataObject(str, False)
            btnDetail.Enabled = False   '  只要你按過一次我就把你 Disable 掉
        Catch ex As Exception
            iCCardGlobal.wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
