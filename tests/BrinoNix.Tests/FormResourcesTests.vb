Imports System.Reflection
Imports System.Resources
Imports BrinoNix

' Every form of the main program reads its layout and texts from its resources when it is built.
<Collection(TestDb.Collection)>
Public Class FormResourcesTests
    Inherits TestDb

    <Fact>
    Public Sub EveryForm_IsBuiltFromItsResources()
        Dim failed As New System.Collections.Generic.List(Of String)
        For Each t As Type In GetType(frmMainMj).Assembly.GetTypes()
            If Not GetType(System.Windows.Forms.Form).IsAssignableFrom(t) OrElse t.IsAbstract OrElse t.GetConstructor(Type.EmptyTypes) Is Nothing Then Continue For
            Try
                CType(Activator.CreateInstance(t), System.Windows.Forms.Form).Dispose()
            Catch ex As TargetInvocationException
                failed.Add(t.Name & ": " & ex.InnerException.GetType().Name & " " & ex.InnerException.Message)
            End Try
        Next
        Assert.Empty(failed)
    End Sub
End Class
