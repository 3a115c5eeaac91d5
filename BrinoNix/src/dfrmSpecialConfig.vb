Imports System.Resources

''' <summary>
''' Special setup, opened from the options: the settings that the program reads from
''' iCCardCust.config and no other screen writes (registerCardMinNo, Delim, pccheck_com232).
''' </summary>
Public Class dfrmSpecialConfig
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The resource set supplies the strValWrong message shown on bad input.
    ''' </summary>
    Private resStr As ResourceManager

    Public Sub New()
        MyBase.New()

        InitializeComponent()

        resStr = New ResourceManager("BrinoNix." & Me.Name & "Str", System.Reflection.Assembly.GetExecutingAssembly)
        resStr.IgnoreCase = True
    End Sub

    Private Sub dfrmSpecialConfig_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' If any read fails, the error is logged and that box and the boxes after it stay
            ' empty.
            txtRegisterCardMinNo.Text = wgTools.GetKeyVal("registerCardMinNo")
            txtDelim.Text = wgTools.GetKeyVal("Delim")
            txtPCCheckCom.Text = wgTools.GetKeyVal("pccheck_com232")
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
        replaceStr4Control(Me, True)
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim minNo As Long
        txtRegisterCardMinNo.Text = txtRegisterCardMinNo.Text.Trim
        ' An empty value is allowed. Anything else must parse as a Long, so "12a" is rejected and
        ' focus returns to the box.
        If txtRegisterCardMinNo.Text <> "" AndAlso Not Long.TryParse(txtRegisterCardMinNo.Text, minNo) Then
            MsgBox(resStr.GetString("strValWrong"), MsgBoxStyle.Exclamation, MSGTITLE)
            txtRegisterCardMinNo.Focus()
            Exit Sub
        End If
        Try
            ' Keys are written in this order. If one fails, the earlier ones stay written and the
            ' dialog stays open. Delim is not trimmed, so a space delimiter is kept.
            UpdateKeyVal("registerCardMinNo", txtRegisterCardMinNo.Text)
            UpdateKeyVal("Delim", txtDelim.Text)
            UpdateKeyVal("pccheck_com232", txtPCCheckCom.Text.Trim)
            Me.DialogResult = DialogResult.OK
            Me.Close()
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()
    End Sub
End Class
