Public Module mdlGlobalComm
    ''' <summary>
    ''' Tells udp_get and tcpip_get whether to wait for a reply after sending. Every command the
    ''' program builds (8110, 8210, 0111, 0711, 0811, and 8C10, F810, F910 through comm_get) is
    ''' answered by the controller, and its callers read that reply or its status, so each one
    ''' waits; returning 0 without a reply would report success for a command that was never
    ''' answered.
    ''' </summary>
    Public Function isWaitBack(ByVal command As String) As Boolean
        Return True
    End Function
End Module
