' Start and end of the camera SDK for the video-device forms.
Module mdlHKVideo
    Public Function NET_DVR_Init() As Boolean
        Return HIK.Hik_HCNetSDK.NET_DVR_Init()
    End Function

    Public Function NET_DVR_Cleanup() As Boolean
        Return HIK.Hik_HCNetSDK.NET_DVR_Cleanup()
    End Function
End Module
