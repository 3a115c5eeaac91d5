/*
 * Wraps a natively implemented COM object so managed code can call it early-bound. Every property
 * accessor and method is an extern InternalCall stub, so the runtime forwards each call to the
 * native object through the COM interfaces the class lists, and no member body runs in managed
 * code. The Guid names the native class the runtime creates. ClassInterfaceType.None stops the
 * runtime from generating its own class interface. ComSourceInterfaces names the outgoing
 * interface whose events reach .NET handlers through _DJpgViewEvents_Event. The class keeps no
 * managed fields, so all state lives on the native object.
 */
#pragma warning disable CS1591

namespace JPGVIEWLib
{
    using System.Runtime.InteropServices;

    [global::System.Runtime.InteropServices.ComImportAttribute()]
    [global::System.Runtime.InteropServices.GuidAttribute("C6A03519-BA6F-438E-AF3A-878F11521CA5")]
    [global::System.Runtime.InteropServices.ComSourceInterfacesAttribute("JPGVIEWLib._DJpgViewEvents\0\0")]
    [global::System.Runtime.InteropServices.TypeLibTypeAttribute(((short)(34)))]
    [global::System.Runtime.InteropServices.ClassInterfaceAttribute(global::System.Runtime.InteropServices.ClassInterfaceType.None)]
    public partial class JpgViewClass : _DJpgView, JpgView, _DJpgViewEvents_Event
    {
        /// <summary>
        /// Dispatch ID 1. Each DispId here must equal the number the native type library gives that
        /// member, because late-bound callers bind by number; renumbering or reusing one sends
        /// calls to a different member. The string crosses as a BSTR in both directions, and the
        /// getter returns a fresh managed copy.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(1)]
        public virtual extern string filename { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// The setter passes the text to the native object unchanged, and no managed code checks
        /// its format. Reading it back returns whatever the native object holds at that moment,
        /// which need not be the last value set.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(2)]
        public virtual extern string strIpAddr { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// Marshaled like the other string properties: as a BSTR, copied into a new managed string
        /// on each get.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(3)]
        public virtual extern string strUserName { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// An ordinary string property with DispId 4. The value is handed to the native object as a
        /// BSTR with no managed-side processing.
        /// </summary>
        [global::System.Runtime.InteropServices.DispIdAttribute(4)]
        public virtual extern string strPassword { [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] get; [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)] set; }
        /// <summary>
        /// PreserveSig makes the declared bool the real return value instead of reading the native
        /// return as an HRESULT. A native failure is therefore not thrown as an exception, and
        /// callers must test the result. The angle is a 16-bit short, so arguments are limited to
        /// -32768..32767.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(5)]
        public virtual extern bool SetRevAngle(short angle);

        /// <summary>
        /// In COM interop a bool return is marshaled from VARIANT_BOOL by default, where the native
        /// -1 arrives as true and 0 as false.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(6)]
        public virtual extern bool SetRadio(short nRadio);

        /// <summary>
        /// filename is an object passed by reference with UnmanagedType.Struct, so it crosses as a
        /// VARIANT and the native side may replace its contents. A string boxed into it reaches
        /// native code as a VARIANT holding a BSTR. fps is a short, and the three fcc arguments are
        /// plain 32-bit ints passed unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(7)]
        public virtual extern bool SetAVIParam([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] ref object filename, short fps, int fccType, int fccHandler, int compfccHandler);

        /// <summary>
        /// Takes no arguments, so any context it needs must already be held by the native object.
        /// The bool outcome is returned directly and is never raised as an exception.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(8)]
        public virtual extern bool CloseAVI();

        /// <summary>
        /// The address travels as one 32-bit int rather than a string, so its packing and byte
        /// order are whatever the native side expects. port is a full int, while nCamera is a
        /// short.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(9)]
        public virtual extern bool SetIPAddr(int ipAddr, int port, short nCamera);

        /// <summary>
        /// The short comes straight from the native call. No separate HRESULT distinguishes a
        /// failure from a legitimate value.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(10)]
        public virtual extern short GetStreamFps();

        /// <summary>
        /// Both arguments are 16-bit shorts passed by value, and the result is a plain bool with no
        /// exception path.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(11)]
        public virtual extern bool SetCamCmd(short nParam, short cmdLen);

        /// <summary>
        /// The BStr return attribute makes the runtime copy the native BSTR into a managed string
        /// and free the native one, so callers never release it. A null native BSTR comes back as
        /// null.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(12)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetDriverStr(short nDriver);

        /// <summary>
        /// Returns a 16-bit short, so whatever the native side reports is confined to
        /// -32768..32767.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(13)]
        public virtual extern short GetDriverNum();

        /// <summary>
        /// nSerial is a short passed by value. Only the bool result reports how the native object
        /// handled it.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(14)]
        public virtual extern bool SetAviSerial(short nSerial);

        /// <summary>
        /// nState is passed through as a raw short, and no managed code restricts which values may
        /// be sent.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(15)]
        public virtual extern bool SetImageState(short nState);

        /// <summary>
        /// Unlike SetIPAddr, this takes no address argument, only port and nCamera. Any address it
        /// uses must already be held by the native object.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(16)]
        public virtual extern bool SetIPAddrStr(int port, short nCamera);

        /// <summary>
        /// Returns a BSTR copied into a managed string. It takes no arguments, so the path reflects
        /// the native object's current state.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(17)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetFilePathAndName();

        /// <summary>
        /// nDelay is a short, so delays above 32767 units cannot be expressed through this
        /// signature.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(18)]
        public virtual extern bool SetDelayTime(short nDelay);

        /// <summary>
        /// nSense is a raw short, and the bool result is the only feedback.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(19)]
        public virtual extern bool SetSense(short nSense);

        /// <summary>
        /// A no-argument query. The bool is computed by the native object from its own state at
        /// call time.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(20)]
        public virtual extern bool IsMoveJpg();

        /// <summary>
        /// Both coordinates are shorts, so a value such as (short)40000 reaches the native side as
        /// -25536. Values must stay within -32768..32767 to arrive as intended.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(21)]
        public virtual extern bool SetLeftTop(short nLeft, short nTop);

        /// <summary>
        /// Returns a raw int. Its possible values are set by the native object, and no managed enum
        /// constrains them.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(22)]
        public virtual extern int GetConnectStatus();

        /// <summary>
        /// Returns a BSTR converted to a managed string. The string's layout is produced entirely
        /// by the native object.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(23)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetCamPosition();

        /// <summary>
        /// A no-argument bool query, with the value marshaled from VARIANT_BOOL.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(24)]
        public virtual extern bool GetAutoStatus();

        /// <summary>
        /// Returns a 32-bit int straight from the native object, with no HRESULT wrapping.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(25)]
        public virtual extern int GetConnectionCount();

        /// <summary>
        /// The bool argument goes out as a COM boolean, with true sent as -1 and false as 0. The
        /// bool result comes back the same way.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(26)]
        public virtual extern bool RefreshDraw(bool bDraw);

        /// <summary>
        /// Returns a raw int. PreserveSig means a native failure surfaces only through this value.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(27)]
        public virtual extern int GetHVImgStatus();

        /// <summary>
        /// Lower-case name as declared. It returns an int, while the setter-style members here
        /// mostly take shorts.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(28)]
        public virtual extern int getMirror();

        /// <summary>
        /// Returns an int, while SetRevAngle takes its angle as a short. A value read here can
        /// exceed what that setter accepts.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(29)]
        public virtual extern int getAngle();

        /// <summary>
        /// The window handle is declared as a 32-bit int. A managed IntPtr handle such as
        /// Control.Handle must be narrowed first, for example with IntPtr.ToInt32(), which throws
        /// OverflowException if the value does not fit in 32 bits.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(30)]
        public virtual extern int SetParentWnd(int HWND);

        /// <summary>
        /// Returns void under PreserveSig, so the caller gets neither a result nor an exception.
        /// The three string arguments cross as BSTRs, and nPort is a full int.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(31)]
        public virtual extern void SetStunParamter([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szAddr, int nPort, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szUserID, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szPasswd);

        /// <summary>
        /// A void call with one BSTR argument. Nothing reports whether the native object accepted
        /// szCamerID.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(32)]
        public virtual extern void SetCameraID([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szCamerID);

        /// <summary>
        /// Takes and returns a COM boolean. Only the returned bool shows the outcome.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(33)]
        public virtual extern bool EnableStun(bool bStun);

        /// <summary>
        /// Returns the address as a 32-bit int, the same type SetIPAddr takes for ipAddr, rather
        /// than as a string.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(34)]
        public virtual extern int GetNatMapAddr();

        /// <summary>
        /// The port comes back as a signed short, so ports above 32767 read as negative. For
        /// example, 40000 arrives as -25536, and casting it through ushort gives back 40000.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(35)]
        public virtual extern short GetNatMapPort();

        /// <summary>
        /// Returns an int straight from the native object. No managed caching occurs, so each call
        /// asks the native side again.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(36)]
        public virtual extern int GetImageWidth();

        /// <summary>
        /// The height counterpart of GetImageWidth, declared under the name GetImageHeigh. A
        /// late-bound caller reaches it by DispId 37, not by that name.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(37)]
        public virtual extern int GetImageHeigh();

        /// <summary>
        /// Void, taking four ints passed as given. No managed code checks that offsets and sizes
        /// are positive or fit the image.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(38)]
        public virtual extern void SetImageRange(int xOffSet, int yOffSet, int xWidth, int yHeight);

        /// <summary>
        /// nStep is a signed short, so the type allows negative steps. The int result is returned
        /// raw.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(39)]
        public virtual extern int ChangeFocus(short nStep);

        /// <summary>
        /// nD is a raw short, and the int result is whatever the native call returns.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(40)]
        public virtual extern int SetDefinition(short nD);

        /// <summary>
        /// bMode is an int, not a bool, so any integer is passed through unchanged rather than
        /// being reduced to 0 or 1.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(41)]
        public virtual extern int SetImagePosition(int lefttopx, int lefttopy, int imageW, int imageH, int bMode);

        /// <summary>
        /// b640 is an int here, while SetImageSizeMode takes an argument of the same name as a
        /// short.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(42)]
        public virtual extern int RestoreFullImage(int b640);

        /// <summary>
        /// bDrag is an int flag passed unchanged, and the result is an int rather than a bool.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(43)]
        public virtual extern int EnableDragImage(int bDrag);

        /// <summary>
        /// Returns an int read from the native object at call time. It pairs by name with
        /// GetImageY.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(44)]
        public virtual extern int GetImageX();

        /// <summary>
        /// Returns an int with no managed-side bounds or caching.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(45)]
        public virtual extern int GetImageY();

        /// <summary>
        /// A no-argument int query answered entirely by the native object.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(46)]
        public virtual extern int GetImageLevel();

        /// <summary>
        /// Returns a raw int. No managed enum names its possible values.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(47)]
        public virtual extern int GetSensorMode();

        /// <summary>
        /// b640 is a short here. Passing a value from an int variable needs an explicit cast, which
        /// keeps only the low 16 bits.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(48)]
        public virtual extern int SetImageSizeMode(short b640);

        /// <summary>
        /// Returns an int, not a bool, so the caller receives the native value as produced and must
        /// decide how to read it.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(49)]
        public virtual extern int Is3003Suported();

        /// <summary>
        /// Takes no arguments and returns an int, with nothing on the managed side limiting when it
        /// may be called.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(50)]
        public virtual extern int MoveImageOutOfRange();

        /// <summary>
        /// Both flags are ints passed unchanged. The int result is the only report of how the
        /// native object handled them.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(51)]
        public virtual extern int SetMotionEnable(int bEnable, int bRedBlock);

        /// <summary>
        /// bTrack is an int, so values other than 0 and 1 reach the native side as they are.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(52)]
        public virtual extern int SetTrackEnable(int bTrack);

        /// <summary>
        /// Takes a 32-bit float and returns nothing. A ratio the native side rejects produces no
        /// managed error.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(53)]
        public virtual extern void SetMotionObjectSize(float fRatio);

        /// <summary>
        /// Void, with one int argument, under the name SetShowTimeEnbale. Late-bound callers reach
        /// it by DispId 54.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(54)]
        public virtual extern void SetShowTimeEnbale(int bEnableShow);

        /// <summary>
        /// bWMV is a short rather than a bool or int, unlike most flag arguments in this class.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(55)]
        public virtual extern int SetWMVEnable(short bWMV);

        /// <summary>
        /// bConnect is a raw int passed by value, and the int result is returned without
        /// translation.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(56)]
        public virtual extern int SetImageDisconnect(int bConnect);

        /// <summary>
        /// bAdd is an int flag passed unchanged, and the outcome is an int.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(57)]
        public virtual extern int AddDuration2FName(int bAdd);

        /// <summary>
        /// The three metadata strings cross as BSTRs, and the int result comes back unchanged. The
        /// name SeTMediaFileMetaData is as declared, and DispId 58 is what late binding uses.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(58)]
        public virtual extern int SeTMediaFileMetaData([global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szTitle, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szCopyRight, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)] string szAuthor);

        /// <summary>
        /// Both selectors are shorts, and the position comes back as an int. No managed code checks
        /// that nHotSpot or nSide are in range.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(59)]
        public virtual extern int GetHotSpotCoorPos(short nHotSpot, short nSide);

        /// <summary>
        /// nDirection is a short here but an int in GetCAM03PatrolSpeed. A short argument widens to
        /// int implicitly, but not the other way round.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(60)]
        public virtual extern int GetCamScope(short nDirection);

        /// <summary>
        /// A no-argument int query answered by the native object.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(61)]
        public virtual extern int GetCAM03PatrolMethod();

        /// <summary>
        /// nDirection is declared as an int, so callers may pass a short variable without a cast.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(62)]
        public virtual extern int GetCAM03PatrolSpeed(int nDirection);

        /// <summary>
        /// nDirection is a short, and the result is an int. It shares the direction argument style
        /// of GetCamScope.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(63)]
        public virtual extern int GetCurrentPos(short nDirection);

        /// <summary>
        /// Both coordinates are shorts, so they are limited to -32768..32767. The int result is
        /// returned raw.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(64)]
        public virtual extern int SetCurrentCoor(short nX, short nY);

        /// <summary>
        /// nHotSpot, nX and nY are all shorts passed by value, and no managed code checks the
        /// index.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(65)]
        public virtual extern int SetHotSpotCoor(short nHotSpot, short nX, short nY);

        /// <summary>
        /// The hot spot index is a short. The int result is the only feedback from the native call.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(66)]
        public virtual extern int GoToHotSpot(short nHotSpot);

        /// <summary>
        /// Seven shorts whose scope order is left, bottom, right, top. That differs from the left,
        /// top, right, bottom order of SetPatrolBoundary, so swapping the middle pair is an easy
        /// mistake.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(67)]
        public virtual extern int SetCamCoorInfo(short nPatrolMethod, short nPatrolXSpeed, short nPatrolYSpeed, short nScopeLeft, short nScopeBottom, short nScopeRight, short nScopeTop);

        /// <summary>
        /// varDesc is an object with UnmanagedType.Struct passed by value, so it crosses as a
        /// VARIANT. A boxed string becomes a VARIANT holding a BSTR, and the native side cannot
        /// change the caller's value. The call returns void.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(68)]
        public virtual extern void SetHotSpotDesc(short nIndex, [global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.Struct)] object varDesc);

        /// <summary>
        /// Takes no arguments and returns a COM boolean, so anything it sends must come from state
        /// already held by the native object.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(69)]
        public virtual extern bool SendHotSpotDesc2Device();

        /// <summary>
        /// Returns a short, while GetCamScope returns an int for its direction argument.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(70)]
        public virtual extern short GetPatrolBoundary(short nDirection);

        /// <summary>
        /// Returns an int rather than a bool. The raw native value is handed back to the caller.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(71)]
        public virtual extern int IsCM03Plus();

        /// <summary>
        /// The four bounds are shorts in left, top, right, bottom order, and the int result is
        /// returned unchanged.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(72)]
        public virtual extern int SetPatrolBoundary(short nLeft, short nTop, short nRight, short nBottom);

        /// <summary>
        /// Both the direction argument and the result are 16-bit shorts.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(73)]
        public virtual extern short GetAxis(short nDirection);

        /// <summary>
        /// Returns a BSTR copied into a managed string, while SetHotSpotDesc takes its description
        /// as a VARIANT. The two directions use different COM types.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(74)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetHotSpotDesc(short nIndex);

        /// <summary>
        /// nIndex is a short, and the returned BSTR is copied and freed by the runtime like the
        /// other string results.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(75)]
        [return: global::System.Runtime.InteropServices.MarshalAsAttribute(global::System.Runtime.InteropServices.UnmanagedType.BStr)]
        public virtual extern string GetiCAMviewManuInfo(short nIndex);

        /// <summary>
        /// DispId -552 is the standard OLE dispatch ID for AboutBox. Containers that invoke that ID
        /// reach this method whatever it is named.
        /// </summary>
        [global::System.Runtime.InteropServices.PreserveSigAttribute()]
        [global::System.Runtime.CompilerServices.MethodImplAttribute(global::System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [global::System.Runtime.InteropServices.DispIdAttribute(-552)]
        public virtual extern void AboutBox();
    }
}
#pragma warning restore CS1591
