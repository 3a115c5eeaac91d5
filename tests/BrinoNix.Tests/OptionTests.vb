Imports System.Linq
Imports System.Windows.Forms
Imports BrinoNix

' Tools > Extended Function, behind its password, switches an option on through the
' option grid and OK; after the restart the main window shows the option's menu.
<Collection(TestDb.Collection)>
Public Class OptionTests
    Inherits TestDb
    Implements IDisposable

    ''' <summary>
    ''' The test drives the main window through Tools &gt; Extended Function. The Dialog delegate
    ''' answers, in order, the password prompt and then the option dialog that the menu opens. The
    ''' test sets two program globals: the password, and gbControlTimeSegEnabled, which segmentsWere
    ''' captures when the test is constructed and cleanUp puts back.
    ''' </summary>
    Private ReadOnly ui As New Answerer
    Private ReadOnly segmentsWere As Boolean = gbControlTimeSegEnabled

    Private Sub cleanUp() Implements IDisposable.Dispose
        ui.Dispose()
        gbControlTimeSegEnabled = segmentsWere
        MyBase.Dispose()
    End Sub

    <Fact>
    Public Sub ExtendedFunction_SwitchesControlSegmentsOnThroughTheGrid_AndTheMenuShowsAfterTheRestart()
        ' The prompt accepts 5678 because it is compared with this global.
        gExtendFunctionPassword = "5678"
        Dim main As New frmMainMj
        main.Show()
        Dim name As String = ""
        ' Answers the question boxes with No, so the test itself does the restart below by closing
        ' the window and making a new frmMainMj.
        ui.Button = "No"
        ui.Dialog = Sub(f As Form)
                        If TypeOf f Is dfrmInputPassword Then
                            CType(f, dfrmInputPassword).txtInput.Text = "5678"
                            CType(f, dfrmInputPassword).btnOK.PerformClick()
                            Return
                        End If
                        Dim opt As dfrmOption = CType(f, dfrmOption)
                        ' Tab 4 holds the function-option grid.
                        opt.C1DockingTab1.SelectedIndex = 4
                        Dim g As DataGridView = opt.C1TrueDBGrid5
                        Dim no As DataGridViewColumn = g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "f_No")
                        ' Row 20 is found by its f_No value, not by its position.
                        Dim row As Integer = g.Rows.Cast(Of DataGridViewRow).First(Function(r) CStr(r.Cells(no.Index).Value) = "20").Index
                        ' Kept so it can be compared with the strFunc20 resource after the dialog
                        ' closes.
                        name = Convert.ToString(g.Rows(row).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "f_Name").Index).Value)
                        g.CurrentCell = g.Rows(row).Cells(g.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.DataPropertyName = "f_Value").Index)
                        ' BeginEdit gives False on a read-only cell; the value then stays
                        ' unchanged and the database check below fails.
                        If g.BeginEdit(True) Then
                            g.EditingControl.Text = "1"
                            g.EndEdit()
                        End If
                        opt.btnOK.PerformClick()
                    End Sub
        main.mnuExtendedFunction.PerformClick()
        ' Waits for the message that OK shows once the option has been saved.
        Assert.True(ui.Until(Function() ui.Seen.Count > 0), "OK asked nothing")
        Dim resStr As New Resources.ResourceManager("BrinoNix.dfrmOptionStr", GetType(dfrmOption).Assembly)
        Assert.Equal({resStr.GetString("strFunc20"), resStr.GetString("strUpdateSuccessfully")}, {name, ui.Seen(0)})
        ' CStr gives "1" whether f_Value comes back as text or as a number.
        Assert.Equal("1", CStr(Sql("SELECT f_Value FROM t_s_FunctionOption WHERE f_No = 20")))

        main.Close()
        Dim restarted As New frmMainMj
        restarted.Show()
        ' The new main window reads the option as it starts, so the menu appears only after the
        ' restart.
        Assert.True(restarted.mnuControlSeg.Visible)
    End Sub
End Class
