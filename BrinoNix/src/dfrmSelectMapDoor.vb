''' <summary>
''' Lets the user pick one door from either the unmapped or the mapped list box, which are kept
''' mutually exclusive so that at most one holds a selection. OK, or a double-click on either list,
''' copies the selected item into doorName and sets bAddDoor False when the item came from the
''' mapped list. The caller reads these fields after the dialog closes. Ctrl+F or F3 opens one
''' shared find window over a list box.
''' </summary>
Public Class dfrmSelectMapDoor
    Inherits System.Windows.Forms.Form

    Public doorName As String
    ''' <summary>
    ''' Only set False here, never back to True, so a reused instance keeps False.
    ''' </summary>
    Public bAddDoor As Boolean = True
    Dim dfrmFind1 As New dfrmFind

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#End Region

    Private Sub lstUnMappedDoors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUnMappedDoors.SelectedIndexChanged
        If lstUnMappedDoors.SelectedItems.Count > 0 Then
            ' This fires the other list's handler, but its SelectedItems.Count is then 0, so
            ' clearing stops there.
            lstMappedDoors.SelectedIndex = -1
        End If


    End Sub

    Private Sub lstMappedDoors_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMappedDoors.SelectedIndexChanged
        If lstMappedDoors.SelectedItems.Count > 0 Then
            lstUnMappedDoors.SelectedIndex = -1
        End If

    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        If lstUnMappedDoors.SelectedItems.Count > 0 Then
            doorName = lstUnMappedDoors.SelectedItem
            Me.DialogResult = DialogResult.OK
        ElseIf lstMappedDoors.SelectedItems.Count > 0 Then
            doorName = lstMappedDoors.SelectedItem
            bAddDoor = False
            Me.DialogResult = DialogResult.OK
        Else
            ' No selection in either list closes as Cancel, leaving doorName unchanged.
            Me.DialogResult = DialogResult.Cancel
        End If
    End Sub

    Private Sub lstUnMappedDoors_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstUnMappedDoors.DoubleClick
        btnOK.PerformClick()
    End Sub

    Private Sub lstMappedDoors_DoubleClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lstMappedDoors.DoubleClick
        btnOK.PerformClick()
    End Sub

    Private Sub dfrmSelectMapDoor_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The form sees key presses before the focused list box does.
        Me.KeyPreview = True
    End Sub

    Private Sub dfrmSelectMapDoor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles MyBase.KeyDown
        Try
            ' And binds tighter than OrElse, so this reads (Ctrl And F) OrElse F3.
            If e.Control And e.KeyCode = Keys.F OrElse e.KeyCode = Keys.F3 Then 'search
                If dfrmFind1 Is Nothing Then
                    dfrmFind1 = New dfrmFind()
                Else
                    ' A visible window is left alone rather than retargeted.
                    If dfrmFind1.Visible Then
                        Exit Sub
                    End If
                End If
                If TypeOf Me.ActiveControl Is ListBox Then
                    dfrmFind1.setObjtoFind(Me.ActiveControl)
                    dfrmFind1.Show()
                Else
                    ' Focus on a non-list control searches the unmapped list.
                    dfrmFind1.setObjtoFind(Me.lstUnMappedDoors)
                    dfrmFind1.Show()
                End If
            End If
        Catch ex As Exception
            wgDebugWrite(ex.ToString, EventLogEntryType.Error)
        End Try
    End Sub
End Class
