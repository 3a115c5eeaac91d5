' Stand-in for the user32.dll window-menu functions that dfrmRegister calls (GetSystemMenu,
' GetMenuItemCount, RemoveMenu, DrawMenuBar). Windows DLLs are not to be had here; the window
' manager is the host's, so this plain stand-in reports no system menu and the caller skips
' the menu edit.
Public Module User32
    Public Const MF_BYPOSITION As Integer = &H400
    Public Const MF_REMOVE As Integer = &H1000

    Public Function GetSystemMenu(ByVal hWnd As Integer, ByVal bRevert As Integer) As Integer
        Return 0
    End Function

    Public Function GetMenuItemCount(ByVal hMenu As Integer) As Integer
        Return 0
    End Function

    Public Function RemoveMenu(ByVal hMenu As Integer, ByVal nPosition As Integer, ByVal wFlags As Integer) As Integer
        Return 0
    End Function

    Public Function DrawMenuBar(ByVal hWnd As Integer) As Integer
        Return 0
    End Function
End Module
