' Stand-in for ADODB (ActiveX Data Objects): the connection object only carries the connection string
' that the data-link dialog (MSDASC.vb) builds.
Namespace ADODB

    Public Class Connection
        Public Property ConnectionString As String = ""
    End Class

End Namespace
