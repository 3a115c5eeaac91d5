/*
 * Declares the .NET view of a COM ActiveX control's dispatch interface and its event interface, so
 * managed code can call the control and receive its notifications. Calls on _DJpgView go
 * late-bound through IDispatch::Invoke and are picked by each member's DispId, not by position;
 * arguments cross as VARIANTs built from shorts, ints, floats, bools, BSTRs and plain objects. The
 * control raises events by invoking _DJpgViewEvents members on connected sinks, again by DispId,
 * and the delegate types at the end copy several of those event signatures so managed handlers can
 * be attached. Nothing here holds state, so any behaviour or call order belongs to the COM object
 * behind the interfaces.
 */
namespace JPGVIEWLib {
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Runtime.InteropServices.ComTypes;
    using System.Security;
    
    
    /// <summary>
    /// ComImport tells the runtime that no managed implementation exists and that the Guid is the
    /// interface ID used when the object is queried. InterfaceIsIDispatch sends every call through
    /// IDispatch::Invoke with the member's DispId, so reordering members changes nothing, but
    /// editing a DispId makes a call reach a different member or fail. FHidden only hides the type
    /// from type-library browsers.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FHidden | TypeLibTypeFlags.FDispatchable)]
    [Guid("BDAC5C42-20BB-4006-95D9-C419131E8781")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DJpgView {
        
        /// <summary>
        /// Each string property has one DispId for both accessors: the getter is invoked as a
        /// property get and the setter as a property put. Both accessors must therefore keep the
        /// same number.
        /// </summary>
        [DispId(1)]
        string filename { get; set; }
        
        [DispId(2)]
        string strIpAddr { get; set; }
        
        [DispId(3)]
        string strUserName { get; set; }
        
        [DispId(4)]
        string strPassword { get; set; }
        
        /// <summary>
        /// PreserveSig with InternalCall marks the member as carried out by the runtime's COM call
        /// path. The declared return type is the call's result, so this bool comes back converted
        /// from the VARIANT the control returns.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        bool SetRevAngle(short angle);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        bool SetRadio(short nRadio);
        
        /// <summary>
        /// Struct on an object parameter marshals it as a VARIANT. Because it is passed by ref, the
        /// control can replace the value, and the caller's variable holds the new object after the
        /// call. The four trailing numbers cross as 16-bit and 32-bit integer VARIANTs.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(7)]
        bool SetAVIParam([MarshalAs(UnmanagedType.Struct)] ref object filename, short fps, int fccType, int fccHandler, int compfccHandler);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(8)]
        bool CloseAVI();
        
        /// <summary>
        /// SetIPAddr takes its first argument as a single 32-bit int. SetIPAddrStr at DispId 16
        /// takes only a port and a camera number, so any address it uses cannot come from its own
        /// arguments.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(9)]
        bool SetIPAddr(int ipAddr, int port, short nCamera);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(10)]
        short GetStreamFps();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(11)]
        bool SetCamCmd(short nParam, short cmdLen);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(12)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetDriverStr(short nDriver);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(13)]
        short GetDriverNum();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(14)]
        bool SetAviSerial(short nSerial);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(15)]
        bool SetImageState(short nState);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(16)]
        bool SetIPAddrStr(int port, short nCamera);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(17)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetFilePathAndName();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(18)]
        bool SetDelayTime(short nDelay);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(19)]
        bool SetSense(short nSense);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(20)]
        bool IsMoveJpg();
        
        /// <summary>
        /// Both coordinates are shorts, so they are limited to -32768 through 32767. An int such as
        /// 40000 does not convert implicitly and needs an explicit cast, which wraps it to -25536.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(21)]
        bool SetLeftTop(short nLeft, short nTop);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(22)]
        int GetConnectStatus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(23)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetCamPosition();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(24)]
        bool GetAutoStatus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(25)]
        int GetConnectionCount();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(26)]
        bool RefreshDraw(bool bDraw);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(27)]
        int GetHVImgStatus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(28)]
        int getMirror();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(29)]
        int getAngle();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(30)]
        int SetParentWnd(int HWND);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(31)]
        void SetStunParamter([MarshalAs(UnmanagedType.BStr)] string szAddr, int nPort, [MarshalAs(UnmanagedType.BStr)] string szUserID, [MarshalAs(UnmanagedType.BStr)] string szPasswd);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(32)]
        void SetCameraID([MarshalAs(UnmanagedType.BStr)] string szCamerID);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(33)]
        bool EnableStun(bool bStun);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(34)]
        int GetNatMapAddr();
        
        /// <summary>
        /// A short holds -32768 to 32767. If the control sends an unsigned 16-bit value such as
        /// 50000, it arrives as -15536, and casting the result to ushort recovers 50000.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(35)]
        short GetNatMapPort();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(36)]
        int GetImageWidth();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(37)]
        int GetImageHeigh();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(38)]
        void SetImageRange(int xOffSet, int yOffSet, int xWidth, int yHeight);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(39)]
        int ChangeFocus(short nStep);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(40)]
        int SetDefinition(short nD);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(41)]
        int SetImagePosition(int lefttopx, int lefttopy, int imageW, int imageH, int bMode);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(42)]
        int RestoreFullImage(int b640);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(43)]
        int EnableDragImage(int bDrag);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(44)]
        int GetImageX();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(45)]
        int GetImageY();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(46)]
        int GetImageLevel();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(47)]
        int GetSensorMode();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(48)]
        int SetImageSizeMode(short b640);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(49)]
        int Is3003Suported();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(50)]
        int MoveImageOutOfRange();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(51)]
        int SetMotionEnable(int bEnable, int bRedBlock);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(52)]
        int SetTrackEnable(int bTrack);
        
        /// <summary>
        /// The float crosses as a single-precision VARIANT, so a double argument must be narrowed
        /// first. For example, 0.1 becomes the nearest float, about 0.100000001.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(53)]
        void SetMotionObjectSize(float fRatio);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(54)]
        void SetShowTimeEnbale(int bEnableShow);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(55)]
        int SetWMVEnable(short bWMV);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(56)]
        int SetImageDisconnect(int bConnect);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(57)]
        int AddDuration2FName(int bAdd);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(58)]
        int SeTMediaFileMetaData([MarshalAs(UnmanagedType.BStr)] string szTitle, [MarshalAs(UnmanagedType.BStr)] string szCopyRight, [MarshalAs(UnmanagedType.BStr)] string szAuthor);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(59)]
        int GetHotSpotCoorPos(short nHotSpot, short nSide);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(60)]
        int GetCamScope(short nDirection);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(61)]
        int GetCAM03PatrolMethod();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(62)]
        int GetCAM03PatrolSpeed(int nDirection);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(63)]
        int GetCurrentPos(short nDirection);
        
        /// <summary>
        /// Like SetLeftTop, both coordinates are shorts and share the same signed 16-bit range.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(64)]
        int SetCurrentCoor(short nX, short nY);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(65)]
        int SetHotSpotCoor(short nHotSpot, short nX, short nY);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(66)]
        int GoToHotSpot(short nHotSpot);
        
        /// <summary>
        /// All seven arguments are shorts, and IDispatch matches them only by position. Swapping
        /// two of them still compiles but sends each value to the wrong slot, for example scope
        /// right and top.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(67)]
        int SetCamCoorInfo(short nPatrolMethod, short nPatrolXSpeed, short nPatrolYSpeed, short nScopeLeft, short nScopeBottom, short nScopeRight, short nScopeTop);
        
        /// <summary>
        /// This VARIANT is passed by value, unlike SetAVIParam's ref parameter, so changes the
        /// control makes are not seen by the caller. Any object the marshaller can place in a
        /// VARIANT compiles here; for example, a string becomes a BSTR variant.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(68)]
        void SetHotSpotDesc(short nIndex, [MarshalAs(UnmanagedType.Struct)] object varDesc);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(69)]
        bool SendHotSpotDesc2Device();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(70)]
        short GetPatrolBoundary(short nDirection);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(71)]
        int IsCM03Plus();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(72)]
        int SetPatrolBoundary(short nLeft, short nTop, short nRight, short nBottom);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(73)]
        short GetAxis(short nDirection);
        
        /// <summary>
        /// GetHotSpotDesc returns a BSTR string, while SetHotSpotDesc accepts any VARIANT, so the
        /// value stored and the value read back can differ in type.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(74)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetHotSpotDesc(short nIndex);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(75)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetiCAMviewManuInfo(short nIndex);

        /// <summary>
        /// -552 is the standard OLE DISPID for AboutBox, the number containers use to show a
        /// control's About dialog. OLE fixes this number; it is not chosen by this interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-552)]
        void AboutBox();
    }
    
    /// <summary>
    /// _DJpgViewEvents is the outgoing interface: the control calls these members on each connected
    /// sink through IDispatch::Invoke, and the Guid names the connection point a sink subscribes
    /// to. Its DispIds 1 to 6 form a separate numbering from _DJpgView's, so their overlap with the
    /// property and method numbers above has no effect. Without FHidden, the interface stays
    /// visible in browsers.
    /// </summary>
    [ComImport]
    [TypeLibType(TypeLibTypeFlags.FDispatchable)]
    [Guid("3B709544-07F6-466A-BA84-0C59B709EBF5")]
    [InterfaceType(ComInterfaceType.InterfaceIsIDispatch)]
    public interface _DJpgViewEvents {

        /// <summary>
        /// -600 and -601 are the standard OLE DISPIDs for click and double-click. The -605, -606
        /// and -607 below are the stock numbers for mouse down, move and up, so containers can
        /// recognise these events without reading a type library. The members appear out of numeric
        /// order, which dispatch ignores.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-600)]
        void Click();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-601)]
        void DblClick();
        
        /// <summary>
        /// Button and Shift arrive as 16-bit values. x and y carry the stdole OLE_XPOS_PIXELS and
        /// OLE_YPOS_PIXELS aliases, which mark them as pixel coordinates, though they cross as
        /// plain 32-bit ints.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-606)]
        void MouseMove(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-605)]
        void MouseDown(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(-607)]
        void MouseUp(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(1)]
        void ImageFactorChange();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(2)]
        void ImageComming();
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(3)]
        void SomeParamterChange();
        
        /// <summary>
        /// The result flag is an int, not a bool, so a handler compares it against zero itself.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(4)]
        void CreateAVIStatus(int bOK);
        
        /// <summary>
        /// One call delivers both an int flag and a BSTR name, so a handler gets the outcome and
        /// the file together. A null BSTR from the control reaches the handler as a null string.
        /// </summary>
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5)]
        void CreateAVIFileStatus(int bAviOK, [MarshalAs(UnmanagedType.BStr)] string szFileName);
        
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(6)]
        void AddDurationOK(int bOK, [MarshalAs(UnmanagedType.BStr)] string szFName);
    }
    
    /// <summary>
    /// ComVisible(false) keeps the delegate out of COM exports, so only managed code uses it. Its
    /// parameters mirror AddDurationOK exactly, including the BStr marshalling, so event arguments
    /// can be forwarded unchanged; any handler must match this shape.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_AddDurationOKEventHandler(int bOK, [MarshalAs(UnmanagedType.BStr)] string szFName);
    
    /// <summary>
    /// Click, DblClick, ImageComming and ImageFactorChange carry no data, so their delegates take
    /// no parameters. A handler learns only that the event fired and can call _DJpgView getters for
    /// any state it needs.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_ClickEventHandler();
    
    /// <summary>
    /// This delegate matches CreateAVIFileStatus parameter for parameter. The int flag and the BSTR
    /// name arrive in the same order the control fires them.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_CreateAVIFileStatusEventHandler(int bAviOK, [MarshalAs(UnmanagedType.BStr)] string szFileName);
    
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_CreateAVIStatusEventHandler(int bOK);
    
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_DblClickEventHandler();
    
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_ImageCommingEventHandler();
    
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_ImageFactorChangeEventHandler();
    
    /// <summary>
    /// The MouseDown delegate keeps the event's four parameters, their order Button, Shift, x, y,
    /// and the pixel aliases. Swapping x and y in a handler still compiles, because both are ints,
    /// but it reads the wrong axis.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_MouseDownEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
}
