' Stand-in for the HIK network-camera SDK (HCNetSDK and its .NET structures). A camera is a
' device and is not rebuilt: this plain stand-in logs in to any address and keeps, for each
' address, the configuration structures it was given, handing them back when read. A device
' never written answers with zeroed structures that carry its own address; after a reboot it
' answers at the address its network settings were given.
Imports System.Runtime.InteropServices

Namespace HIK

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_DEVICEINFO
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=48)> Public sSerialNumber() As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_DEVICECFG
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=48)> Public sSerialNumber() As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_ETHERNET
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public sDVRIP() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public sDVRIPMask() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6)> Public byMACAddr() As Byte
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_NETCFG
        Public struEtherNet As NET_DVR_ETHERNET
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public sGatewayIP() As Char
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=32)> Public sPPPoEUser() As Byte
        <MarshalAs(UnmanagedType.ByValArray, SizeConst:=16)> Public sPPPoEPassword() As Char
    End Structure

    <StructLayout(LayoutKind.Sequential)>
    Public Structure NET_DVR_TIME
        Public dwYear As UInteger
        Public dwMonth As UInteger
        Public dwDay As UInteger
        Public dwHour As UInteger
        Public dwMinute As UInteger
        Public dwSecond As UInteger
    End Structure

    Public Class Hik_HCNetSDK
        Private Shared ReadOnly logins As New List(Of String)
        Private Shared ReadOnly configs As New Dictionary(Of String, Object)

        Public Shared Function NET_DVR_Init() As Boolean
            Return True
        End Function

        Public Shared Function NET_DVR_Cleanup() As Boolean
            Return True
        End Function

        ''' <summary>
        ''' User name and password are not checked, and lpDeviceInfo is left untouched, whereas the
        ''' SDK fills in the device's details, such as its serial number.
        ''' </summary>
        Public Function NET_DVR_Login(ByVal sDVRIP As String, ByVal wDVRPort As UShort, ByVal sUserName As String, ByVal sPassword As String, ByRef lpDeviceInfo As NET_DVR_DEVICEINFO) As Integer
            SyncLock logins
                logins.Add(sDVRIP & ":" & wDVRPort)
                Return logins.Count - 1
            End SyncLock
        End Function

        Public Function NET_DVR_Logout(ByVal lUserID As Integer) As Boolean
            ' Nothing is released: the ID still passes LoggedIn afterwards, so reads and writes
            ' keep working, whereas the SDK invalidates a logged-out ID.
            Return LoggedIn(lUserID)
        End Function

        Private Shared Function LoggedIn(ByVal lUserID As Integer) As Boolean
            SyncLock logins
                Return lUserID >= 0 AndAlso lUserID < logins.Count
            End SyncLock
        End Function

        ' A write command is its read command plus one (103 writes what 102 reads, 119 what 118 reads).
        Private Shared Function Key(ByVal lUserID As Integer, ByVal dwCommand As UInteger) As String
            Return logins(lUserID) & "/" & (dwCommand And Not 1UI)
        End Function

        Public Function NET_DVR_GetDVRConfig(Of T)(ByVal lUserID As Integer, ByVal dwCommand As UInteger, ByVal lChannel As Integer, ByRef lpOutBuffer As T, ByVal dwOutBufferSize As UInteger, ByRef lpBytesReturned As UInteger) As Boolean
            If Not LoggedIn(lUserID) Then Return False
            Dim kept As Object = Nothing
            SyncLock configs
                ' lChannel is not part of the key, so every channel shares one stored structure
                ' for each pair of read and write commands.
                If Not configs.TryGetValue(Key(lUserID, dwCommand), kept) OrElse Not TypeOf kept Is T Then
                    Dim p As IntPtr = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(T)))
                    For i As Integer = 0 To Marshal.SizeOf(GetType(T)) - 1
                        Marshal.WriteByte(p, i, 0)
                    Next
                    kept = Marshal.PtrToStructure(p, GetType(T))
                    Marshal.FreeHGlobal(p)
                    If TypeOf kept Is NET_DVR_NETCFG Then
                        Dim net As NET_DVR_NETCFG = CType(kept, NET_DVR_NETCFG)
                        net.struEtherNet.sDVRIP = logins(lUserID).Split(":"c)(0).PadRight(16, Chr(0)).ToCharArray(0, 16)
                        kept = net
                    End If
                End If
                lpOutBuffer = CType(kept, T)
            End SyncLock
            lpBytesReturned = dwOutBufferSize
            Return True
        End Function

        Public Function NET_DVR_SetDVRConfig(Of T)(ByVal lUserID As Integer, ByVal dwCommand As UInteger, ByVal lChannel As Integer, ByVal lpInBuffer As T, ByVal dwInBufferSize As UInteger) As Boolean
            If Not LoggedIn(lUserID) Then Return False
            SyncLock configs
                configs(Key(lUserID, dwCommand)) = lpInBuffer
            End SyncLock
            Return True
        End Function

        ' The device restarts at the address its network settings hold, keeping what it was given.
        Public Function NET_DVR_RebootDVR(ByVal lUserID As Integer) As Boolean
            If Not LoggedIn(lUserID) Then Return False
            SyncLock configs
                Dim kept As Object = Nothing
                If Not configs.TryGetValue(Key(lUserID, 102), kept) Then Return True
                Dim newIP As String = New String(CType(kept, NET_DVR_NETCFG).struEtherNet.sDVRIP).TrimEnd(Chr(0))
                Dim oldAddr As String = logins(lUserID)
                Dim newAddr As String = newIP & oldAddr.Substring(oldAddr.IndexOf(":"c))
                If newIP = "" OrElse newAddr = oldAddr Then Return True
                For Each k As String In New List(Of String)(configs.Keys)
                    If k.StartsWith(oldAddr & "/") Then
                        configs(newAddr & k.Substring(oldAddr.Length)) = configs(k)
                        configs.Remove(k)
                    End If
                Next
            End SyncLock
            Return True
        End Function
    End Class

End Namespace
