Imports System.Reflection
Imports System.Threading

' The tests change the working folder, so none runs beside another.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Base of the tests of the two tools. Each test gets a fresh working folder holding the settings
''' (iCCardCust.config) and the scripts, as the tool's own folder holds them, and runs the tool on a
''' thread of its own, where a timer answers each message box (its texts are kept in Messages),
''' answers the input box with a wrong register code, and takes the steps given for each form.
''' </summary>
Public MustInherit Class ToolTest
    Implements IDisposable

    Protected ReadOnly WorkFolder As String = Path.Combine(Path.GetTempPath(), "dbTools.Tests." & Guid.NewGuid.ToString("N"))
    Protected ReadOnly Messages As New List(Of String)
    Private ReadOnly steps As New Queue(Of KeyValuePair(Of Type, Action(Of Form)))
    Private deadline As Date
    Private failure As Exception

    Public Sub New()
        Directory.CreateDirectory(Path.Combine(WorkFolder, "backup"))
        Dim bin As String = AppDomain.CurrentDomain.BaseDirectory
        For Each f As String In Directory.GetFiles(bin, "*.sql").Concat({Path.Combine(bin, "iCCardCust.config")})
            File.Copy(f, Path.Combine(WorkFolder, Path.GetFileName(f)))
        Next
        ChDir(WorkFolder)
    End Sub

    ''' <summary>Takes the action on the next form of type T that comes to the top.</summary>
    Protected Sub Add(Of T As Form)(ByVal action As Action(Of T))
        steps.Enqueue(New KeyValuePair(Of Type, Action(Of Form))(GetType(T), Sub(f) action(CType(f, T))))
    End Sub

    ''' <summary>Runs start on a thread of its own; after 60 seconds closes whatever is open.</summary>
    Protected Sub Run(ByVal start As Action)
        Dim ui As New Thread(Sub()
                                 Dim t As New Windows.Forms.Timer With {.Interval = 100}
                                 AddHandler t.Tick, AddressOf tick
                                 t.Start()
                                 Try
                                     start()
                                 Catch ex As Exception
                                     failure = ex
                                 End Try
                                 t.Dispose()
                             End Sub)
        deadline = Now.AddSeconds(60)
        ui.SetApartmentState(ApartmentState.STA)
        ui.IsBackground = True
        ui.Start()
        Assert.True(ui.Join(TimeSpan.FromSeconds(90)), "the tool did not return")
        If failure IsNot Nothing Then Throw New Exception("the tool or a step failed", failure)
        Assert.True(steps.Count = 0, "not reached: " & String.Join(", ", steps.Select(Function(s) s.Key.Name)))
    End Sub

    Private Sub tick(ByVal sender As Object, ByVal e As EventArgs)
        Dim forms As Form() = Application.OpenForms.Cast(Of Form).ToArray
        If forms.Length = 0 Then Return
        Dim top As Form = forms.Last
        If Now > deadline Then
            For Each f As Form In forms.Reverse
                f.Close()
            Next
        ElseIf top.GetType.Name.Contains("MessageBox") Then
            Messages.Add(String.Join("|", From fi In top.GetType.GetFields(BindingFlags.Instance Or BindingFlags.NonPublic)
                                          Where fi.FieldType Is GetType(String) Select CStr(fi.GetValue(top))))
            top.DialogResult = DialogResult.OK
        ElseIf top.GetType Is GetType(Form) Then
            ' The input box of the register code, a plain form of the VB runtime.
            Messages.Add("input box")
            top.Controls.OfType(Of TextBox).First.Text = "1234"
            top.DialogResult = DialogResult.OK
        ElseIf steps.Count > 0 AndAlso steps.Peek.Key Is top.GetType Then
            Dim st As Action(Of Form) = steps.Dequeue.Value
            top.BeginInvoke(Sub()
                                Try
                                    st(top)
                                Catch ex As Exception
                                    failure = ex
                                    deadline = Now
                                End Try
                            End Sub)
        End If
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        ChDir(AppDomain.CurrentDomain.BaseDirectory)
        Try
            Directory.Delete(WorkFolder, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
