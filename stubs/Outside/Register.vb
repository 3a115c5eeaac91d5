' Stand-in for the maker's registration service, to which dfrmRegister reports a completed
' registration (sendRegisterInfo). Such a service is not rebuilt: this plain stand-in sends
' nothing and leaves the registration as the program recorded it.
Public Module Register
    Public Sub sendRegisterInfo()
    End Sub
End Module
