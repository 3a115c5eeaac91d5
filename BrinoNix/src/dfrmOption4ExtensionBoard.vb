''' <summary>
''' Option dialog that returns OK or Cancel to its caller and keeps two sets of checkboxes mutually
''' exclusive, so at most one box per set is checked but none is required. A hidden group of
''' interlink options appears only when a Ctrl+Shift key chord is caught at form level.
''' </summary>
Public Class dfrmOption4ExtensionBoard
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' Setting DialogResult before Close lets a caller of ShowDialog read OK afterwards.
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub btnExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub dfrmOption4ExtensionBoard_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' KeyPreview sends key presses to the form's KeyDown before the focused control, so the
        ' chord works wherever focus sits.
        KeyPreview = True
    End Sub

    Private Sub dfrmOption4ExtensionBoard_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        ' Needs Shift and Control held with key code 81; nothing here hides the group again once
        ' shown.
        If e.Shift And e.Control And e.KeyCode = 81 Then
            grpInterLink.Visible = True
            Exit Sub
        End If
    End Sub

    Private Sub chkInterLink1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInterLink1.CheckedChanged
        ' Unchecking the other boxes re-enters their handlers, but those do nothing for an
        ' unchecked box, so no loop occurs.
        If chkInterLink1.Checked Then
            chkInterLink2.Checked = False
            chkInterLink3.Checked = False
        End If
    End Sub

    Private Sub chkInterLink2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInterLink2.CheckedChanged
        If chkInterLink2.Checked Then
            chkInterLink1.Checked = False
            chkInterLink3.Checked = False
        End If
    End Sub

    Private Sub chkInterLink3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkInterLink3.CheckedChanged
        If chkInterLink3.Checked Then
            chkInterLink1.Checked = False
            chkInterLink2.Checked = False
        End If
    End Sub


    Private Sub chk2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk2.CheckedChanged
        ' Same exclusion for the pair chk2 and chk3.
        If chk2.Checked Then chk3.Checked = False
    End Sub

    Private Sub chk3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chk3.CheckedChanged
        If chk3.Checked Then chk2.Checked = False
    End Sub
End Class
