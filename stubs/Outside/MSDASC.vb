' Stand-in for MSDASC (the OLE DB "Data Link Properties" dialog): a small window in which the
' connection string is typed.
Imports System.Drawing
Imports System.Windows.Forms

Namespace MSDASC

    Public Class DataLinks
        ''' <summary>Returns an ADODB.Connection holding the typed connection string, or Nothing when cancelled.</summary>
        Public Function PromptNew() As Object
            Using dlg As New Form, txt As New TextBox, ok As New Button, cancel As New Button
                dlg.Text = "Data Link Properties"
                dlg.ClientSize = New Size(420, 80)
                dlg.FormBorderStyle = FormBorderStyle.FixedDialog
                dlg.StartPosition = FormStartPosition.CenterScreen
                txt.SetBounds(10, 12, 400, 20)
                ok.Text = "OK"
                ok.DialogResult = DialogResult.OK
                ok.SetBounds(250, 45, 75, 25)
                cancel.Text = "Cancel"
                cancel.DialogResult = DialogResult.Cancel
                cancel.SetBounds(335, 45, 75, 25)
                dlg.Controls.AddRange(New Control() {txt, ok, cancel})
                dlg.AcceptButton = ok
                dlg.CancelButton = cancel
                If dlg.ShowDialog() <> DialogResult.OK Then Return Nothing
                Dim cnn As New ADODB.Connection
                cnn.ConnectionString = txt.Text
                Return cnn
            End Using
        End Function
    End Class

End Namespace
