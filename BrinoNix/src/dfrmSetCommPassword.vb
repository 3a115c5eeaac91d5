' A dialog that checks and records numeric communication passwords. The OK path trims four text
' boxes and checks that both confirmation pairs match and stay under a numeric limit. It then
' verifies the current password with checkCommPassword, keeping a shared failure count, and copies
' both values into global Int64 fields before closing with OK. The Save path handles only the
' current password: it stores it encrypted under "CommCurrent", refreshes a REPORT config copy
' from a Style default and writes the key there too, then reloads the global current password from
' the stored value.
Option Strict Off
Option Explicit On

Public Class dfrmSetCommPassword
    Inherits System.Windows.Forms.Form
    Public newPassword As String
    Public operatorID As Integer
    ''' <summary>
    ''' Built in the constructor and used for every message and label text, so no handler may run
    ''' before construction completes.
    ''' </summary>
    Dim resStr As System.Resources.ResourceManager

    ''' <summary>
    ''' InitializeComponent must run first because it sets Me.Name, which forms the resource base
    ''' name "BrinoNix.dfrmSetCommPasswordStr".
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        ' Instantiate a new ResourceManager.
        resStr = New System.Resources.ResourceManager("BrinoNix." + Me.Name + "Str", _
                System.Reflection.Assembly.GetExecutingAssembly)
        ' Lets message keys match whatever their case.
        resStr.IgnoreCase = True

    End Sub
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Setting DialogResult before Close lets a caller using ShowDialog read Cancel.
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Returns True when the key already exists, and its value is then replaced by keyVal. Returns
    ''' False when the file is missing or any step throws.
    ''' </summary>
    Public Function InsertKeyValSpecial4CommPassword(ByVal key As String, ByVal keyVal As String) As Boolean
        Dim xmlCustDoc As Xml.XmlDocument = New Xml.XmlDocument
        ' The bare name is joined to the REPORT folder under the current directory, so the path
        ' depends on CurDir at call time.
        Dim customFileName As String = customConfigureFileName
        Dim bSuccess As Boolean = False
        Dim keyElement As Xml.XmlElement

        Try
            customFileName = CurDir() & "\REPORT\" & customFileName
            ' load the customer-style config file if it is exist
            If FileIsExisted(customFileName) Then
                ' Clearing the resolver keeps Load from fetching external references such as DTDs.
                xmlCustDoc.XmlResolver = Nothing
                xmlCustDoc.Load(customFileName)
                ' Each indexer returns the first child element with that name; if either is absent
                ' the loop throws and the function returns False.
                For Each xmlCustNode As Xml.XmlNode In xmlCustDoc("configuration")("appSettings")
                    ' Only the first matching "add" is updated. An "add" with no key attribute
                    ' makes GetNamedItem return Nothing and throws.
                    If xmlCustNode.Name = "add" AndAlso xmlCustNode.Attributes.GetNamedItem("key").Value = key Then
                        CType(xmlCustNode, Xml.XmlElement).SetAttribute("value", keyVal)
                        xmlCustDoc.Save(customFileName)
                        bSuccess = True
                        Exit For
                    End If
                Next

                ' No match, so a new add element with key and value is appended at the end of
                ' appSettings.
                If bSuccess = False Then
                    keyElement = xmlCustDoc.CreateElement("add")
                    Dim xmlAttr As Xml.XmlAttribute
                    xmlAttr = xmlCustDoc.CreateAttribute("key")
                    xmlAttr.Value = key
                    Dim xmlAttr1 As Xml.XmlAttribute = xmlCustDoc.CreateAttribute("value")
                    xmlAttr1.Value = keyVal
                    keyElement.Attributes.SetNamedItem(xmlAttr)
                    keyElement.Attributes.SetNamedItem(xmlAttr1)

                    xmlCustDoc("configuration")("appSettings").AppendChild(keyElement)
                    xmlCustDoc.Save(customFileName)
                    bSuccess = True
                End If
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString(), EventLogEntryType.Error)
        Finally
            ' Assigning in Finally makes the result bSuccess on both the normal and the exception
            ' path.
            InsertKeyValSpecial4CommPassword = bSuccess
        End Try

    End Function

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            ' The trimmed text is written back, so the boxes show exactly what is compared.
            txtCurrentPassword.Text = txtCurrentPassword.Text.Trim
            txtCurrentPasswordConfirm.Text = txtCurrentPasswordConfirm.Text.Trim


            txtPasswordNew.Text = txtPasswordNew.Text.Trim
            txtPasswordNewConfirm.Text = txtPasswordNewConfirm.Text.Trim

            ' Checks run in order: both confirmations, the limit on each non-empty value, then
            ' verification. The first failure shows a message and leaves the dialog open.
            If txtPasswordNew.Text <> txtPasswordNewConfirm.Text Then
                MsgBox(resStr.GetString("strNotSamePwd"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            ElseIf txtCurrentPassword.Text <> txtCurrentPasswordConfirm.Text Then
                MsgBox(resStr.GetString("strNotSamePwd"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            ElseIf txtPasswordNew.Text <> "" AndAlso Val(txtPasswordNew.Text) >= 281474976710655.0# Then
                MsgBox(resStr.GetString("strPwdMustLessThan"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            ElseIf txtCurrentPassword.Text <> "" AndAlso Val(txtCurrentPassword.Text) >= 281474976710655.0# Then
                MsgBox(resStr.GetString("strPwdMustLessThan"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            ElseIf checkCommPassword(txtCurrentPassword.Text) = False Then
                gInputCommPasswordErrTimes += 1
                ' Ten or more failures close the dialog.
                If gInputCommPasswordErrTimes >= 10 Then
                    MsgBox(resStr.GetString("strMoreErrors"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                    Me.Close()
                End If
                MsgBox(resStr.GetString("strNewPwdNotAsSameInSystem"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            Else
                ' Empty maps to -1, otherwise the digits convert to Int64. The new-password box
                ' goes into gNetControlOldPassword and the current-password box into
                ' gNetControlCurrentPassword.
                If SetObjToStr(txtPasswordNew.Text) = "" Then
                    gNetControlOldPassword = -1
                Else
                    gNetControlOldPassword = CType(txtPasswordNew.Text, Int64)
                End If
                If SetObjToStr(txtCurrentPassword.Text) = "" Then
                    gNetControlCurrentPassword = -1
                Else
                    gNetControlCurrentPassword = CType(txtCurrentPassword.Text, Int64)
                End If
                Call wgLog(".setComm_", EventLogEntryType.Information, Nothing)

                Me.DialogResult = Windows.Forms.DialogResult.OK

                Me.Close()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString(), EventLogEntryType.Error)
            MsgBox(exp.Message, MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
        End Try
    End Sub

    Private Sub dfrmSetPassword_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Each box takes at most ten characters. Upper casing only affects letters, which the
        ' KeyPress filter already blocks.
        txtPasswordNew.CharacterCasing = CharacterCasing.Upper
        txtPasswordNewConfirm.CharacterCasing = CharacterCasing.Upper
        txtCurrentPassword.MaxLength = 10
        txtCurrentPasswordConfirm.MaxLength = 10
        txtPasswordNew.MaxLength = 10
        txtPasswordNewConfirm.MaxLength = 10
        replaceStr4Control(Me, True)
        ' KeyPreview routes keys to the form's KeyDown and KeyPress handlers before the focused
        ' text box, so the digit filter covers every box.
        Me.KeyPreview = True
    End Sub

    Private Sub dfrmSetCommPassword_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        ' Ctrl+F9 without Shift, while OK is visible, relabels OK and sets the form to 736 by 216.
        If e.Control = True AndAlso e.KeyCode = System.Windows.Forms.Keys.F9 AndAlso e.Shift = False AndAlso btnOk.Visible = True Then
            btnOk.Text = resStr.GetString("strChangePwd")
            Me.Size = New System.Drawing.Size(New System.Drawing.Point(736, 216))
        End If
    End Sub

    Private Sub dfrmSetCommPassword_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles Me.KeyPress
        ' Any key outside 0-9 except backspace (8) is marked handled and dropped.
        If e.KeyChar < "0"c OrElse e.KeyChar > "9"c Then
            If e.KeyChar <> ChrW(8) Then
                e.Handled = True
            End If
        End If
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Try
            txtCurrentPassword.Text = txtCurrentPassword.Text.Trim
            txtCurrentPasswordConfirm.Text = txtCurrentPasswordConfirm.Text.Trim

            If txtCurrentPassword.Text <> txtCurrentPasswordConfirm.Text Then
                MsgBox(resStr.GetString("strNotSamePwd"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            ElseIf txtCurrentPassword.Text <> "" AndAlso Val(txtCurrentPassword.Text) >= 281474976710655.0# Then
                MsgBox(resStr.GetString("strPwdMustLessThan"), MsgBoxStyle.ApplicationModal + MsgBoxStyle.Exclamation, MSGTITLE)
                Exit Sub
            Else

                ' Stores the encrypted current password under "CommCurrent"; the same value is
                ' written to the config copy below.
                UpdateKeyVal("CommCurrent", encrytPassword(txtCurrentPassword.Text, "C"c))

                ' Relative paths resolve against the current directory. The copy overwrites any
                ' existing file, and setting Attributes to Archive alone replaces flags such as
                ' ReadOnly.
                Dim fInfo As New System.IO.FileInfo(".\Style\iCCardCust_default.config")
                If fInfo.Exists Then
                    fInfo.CopyTo(".\REPORT\iCCardCust.config", True)
                    fInfo = New System.IO.FileInfo(".\REPORT\iCCardCust.config")
                    fInfo.Attributes = IO.FileAttributes.Archive
                End If

                ' The Boolean result is ignored, so a missing file or a failed save leaves no
                ' message.
                InsertKeyValSpecial4CommPassword("CommCurrent", encrytPassword(txtCurrentPassword.Text, "C"c))

                ' Logging and reloading each have their own Try, so a failure in one does not skip
                ' the other or the final OK.
                Try
                    wgLog(".pCurr_", EventLogEntryType.Information, Nothing)
                Catch exp As Exception
                    wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                End Try
                Try
                    ' Both globals reset to -1, and only the current one is reloaded. A numeric
                    ' stored value is used directly; otherwise it is decrypted with the same "C"
                    ' key character.
                    gNetControlOldPassword = -1
                    gNetControlCurrentPassword = -1

                    If GetKeyVal("CommCurrent") <> "" Then
                        If IsNumeric(GetKeyVal("CommCurrent")) Then
                            gNetControlCurrentPassword = CType(GetKeyVal("CommCurrent"), Int64)
                        Else
                            gNetControlCurrentPassword = decrytPassword(GetKeyVal("CommCurrent"), "C"c)
                        End If
                    End If
                Catch exp As Exception
                    wgDebugWrite(exp.ToString, EventLogEntryType.Error)
                End Try
                ' DialogResult is set before the confirmation box, so the caller sees OK once
                ' Close runs.
                Me.DialogResult = Windows.Forms.DialogResult.OK
                MsgBox(btnSave.Text & "   " & "OK", MsgBoxStyle.ApplicationModal + MsgBoxStyle.Information, MSGTITLE)
                Me.Close()
            End If
        Catch exp As Exception
            wgDebugWrite(exp.ToString(), EventLogEntryType.Error)
        End Try
    End Sub
End Class
