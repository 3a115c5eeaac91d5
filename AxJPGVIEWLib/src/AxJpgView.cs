/*
 * Hosts a COM camera-image viewer control inside Windows Forms and exposes its properties, methods
 * and events as .NET members. AttachInterfaces casts the created COM object to its dispatch
 * interface and stores it in ocx. Every property and public method first checks that ocx is set,
 * throwing InvalidActiveXStateException if not, and then forwards its arguments unchanged to the
 * same-named COM member. CreateSink connects an event sink to the control's event interface and
 * keeps the connection cookie, which DetachSink later disconnects. Incoming COM events reach
 * callers through the internal RaiseOn methods, which invoke the matching public .NET events.
 */
namespace AxJPGVIEWLib
{
    using System;
    using System.ComponentModel;
    using System.Runtime.InteropServices;
    using System.Windows.Forms;

    /// <summary>
    /// DefaultEvent makes ImageFactorChange the event the Forms designer wires up on a
    /// double-click. ClsidAttribute names the COM class that AxHost hosts. DesignTimeVisible lets
    /// the control appear in the designer toolbox.
    /// </summary>
    [DefaultEvent("ImageFactorChange"), AxHost.ClsidAttribute("{c6a03519-ba6f-438e-af3a-878f11521ca5}"), DesignTimeVisible(true)]
    public class AxJpgView : AxHost
    {
        /// <summary>
        /// Typed COM interface of the hosted control. It stays null until AttachInterfaces
        /// succeeds, and each forwarding member tests it before making a call.
        /// </summary>
        private JPGVIEWLib._DJpgView ocx;
        /// <summary>
        /// Sink object handed to the connection point in CreateSink. Holding it in a field keeps it
        /// referenced for as long as the connection exists.
        /// </summary>
        private AxJpgViewEventMulticaster eventMulticaster;
        /// <summary>
        /// Connection handle kept only so that DetachSink can call Disconnect on the same
        /// connection that CreateSink opened.
        /// </summary>
        private AxHost.ConnectionPointCookie cookie;

        /// <summary>
        /// The CLSID string must match the one in ClsidAttribute, because AxHost creates the COM
        /// instance from the string passed to this base constructor.
        /// </summary>
        public AxJpgView() : base("c6a03519-ba6f-438e-af3a-878f11521ca5")
        {
            // Registers AboutBox with AxHost so the host can show the control's about dialog;
            // calling it before ocx is attached throws like any other member.
            base.SetAboutBoxDelegate(new AxHost.AboutBoxDelegate(AboutBox));
        }

        /// <summary>
        /// Hidden serialization stops the designer from writing this value into generated
        /// initialization code, so callers set it at run time once the control exists. DispId 1 is
        /// the dispatch id of the COM property.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(1)]
        public virtual string filename
        {
            get
            {
                // ocx is null before AttachInterfaces has run, or if its cast failed; in either
                // case the getter fails here instead of making a COM call.
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("filename", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                // Nothing is cached on the .NET side: each read is a fresh call into the COM
                // object.
                return ocx.filename;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("filename", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.filename = value;
            }
        }

        /// <summary>
        /// Same guard-and-forward pattern with DispId 2. The value exists only on the COM object,
        /// so reading it back after a set asks the control again.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(2)]
        public virtual string strIpAddr
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strIpAddr", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.strIpAddr;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strIpAddr", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.strIpAddr = value;
            }
        }

        /// <summary>
        /// DispId 3. The value is hidden from designer serialization like the other string
        /// properties, so it is never written into generated form code.
        /// </summary>
        [DispId(3), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public virtual string strUserName
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strUserName", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.strUserName;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strUserName", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.strUserName = value;
            }
        }

        /// <summary>
        /// DispId 4. The setter hands the string straight to the COM object; this wrapper keeps no
        /// field holding it.
        /// </summary>
        [DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden), DispId(4)]
        public virtual string strPassword
        {
            get
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strPassword", AxHost.ActiveXInvokeKind.PropertyGet);
                }
                return ocx.strPassword;
            }
            set
            {
                if (ocx == null)
                {
                    throw new AxHost.InvalidActiveXStateException("strPassword", AxHost.ActiveXInvokeKind.PropertySet);
                }
                ocx.strPassword = value;
            }
        }

        /// <summary>
        /// Events with their own delegate types carry event-specific argument objects. The
        /// EventHandler events carry only EventArgs and no data.
        /// </summary>
        public event _DJpgViewEvents_AddDurationOKEventHandler AddDurationOK;
        public event _DJpgViewEvents_CreateAVIFileStatusEventHandler CreateAVIFileStatus;
        public event _DJpgViewEvents_CreateAVIStatusEventHandler CreateAVIStatus;
        public event EventHandler SomeParamterChange;
        public event EventHandler ImageComming;
        public event EventHandler ImageFactorChange;
        /// <summary>
        /// Control already declares Click, MouseUp, MouseDown and MouseMove, so the COM control's
        /// events use distinct names. They are separate from the inherited Windows Forms events and
        /// are raised only through the RaiseOn methods.
        /// </summary>
        public event _DJpgViewEvents_MouseUpEventHandler MouseUpEvent;
        public event _DJpgViewEvents_MouseDownEventHandler MouseDownEvent;
        public event _DJpgViewEvents_MouseMoveEventHandler MouseMoveEvent;
        public event EventHandler DblClick;
        public event EventHandler ClickEvent;

        /// <summary>
        /// Shows the COM control's own about dialog; it is also the target of the delegate
        /// registered in the constructor.
        /// </summary>
        public virtual void AboutBox()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AboutBox", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.AboutBox();
        }

        /// <summary>
        /// Returns the string that the COM control gives for nIndex; this wrapper checks neither
        /// the index range nor a null result.
        /// </summary>
        public virtual string GetiCAMviewManuInfo(short nIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetiCAMviewManuInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetiCAMviewManuInfo(nIndex);
        }

        public virtual string GetHotSpotDesc(short nIndex)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetHotSpotDesc", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetHotSpotDesc(nIndex);
        }

        /// <summary>
        /// nDirection chooses which axis value is returned, and the control defines its meaning.
        /// The short result is passed through unchanged.
        /// </summary>
        public virtual short GetAxis(short nDirection)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAxis", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetAxis(nDirection);
        }

        /// <summary>
        /// Sends all four edges in one call, in the order left, top, right, bottom. The int status
        /// from the COM call is returned without interpretation.
        /// </summary>
        public virtual int SetPatrolBoundary(short nLeft, short nTop, short nRight, short nBottom)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetPatrolBoundary", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetPatrolBoundary(nLeft, nTop, nRight, nBottom);
        }

        public virtual int IsCM03Plus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsCM03Plus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IsCM03Plus();
        }

        /// <summary>
        /// Reads one value per call, selected by nDirection, whereas SetPatrolBoundary writes all
        /// four edges at once.
        /// </summary>
        public virtual short GetPatrolBoundary(short nDirection)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetPatrolBoundary", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetPatrolBoundary(nDirection);
        }

        /// <summary>
        /// Takes no arguments; the bool result is the COM method's own return value.
        /// </summary>
        public virtual bool SendHotSpotDesc2Device()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SendHotSpotDesc2Device", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SendHotSpotDesc2Device();
        }

        /// <summary>
        /// varDesc is typed object and travels to COM as a VARIANT. The wrapper does not check what
        /// type the caller passes.
        /// </summary>
        public virtual void SetHotSpotDesc(short nIndex, object varDesc)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetHotSpotDesc", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetHotSpotDesc(nIndex, varDesc);
        }

        /// <summary>
        /// The scope edges come in the order left, bottom, right, top, unlike SetPatrolBoundary's
        /// left, top, right, bottom, so callers must match this argument order.
        /// </summary>
        public virtual int SetCamCoorInfo(short nPatrolMethod, short nPatrolXSpeed, short nPatrolYSpeed, short nScopeLeft, short nScopeBottom, short nScopeRight, short nScopeTop)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCamCoorInfo", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCamCoorInfo(nPatrolMethod, nPatrolXSpeed, nPatrolYSpeed, nScopeLeft, nScopeBottom, nScopeRight, nScopeTop);
        }

        /// <summary>
        /// The hot-spot number is a short, so only values from -32768 to 32767 can be passed.
        /// </summary>
        public virtual int GoToHotSpot(short nHotSpot)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GoToHotSpot", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GoToHotSpot(nHotSpot);
        }

        /// <summary>
        /// Sets the X and Y for one hot spot; GetHotSpotCoorPos reads them back one side at a time.
        /// </summary>
        public virtual int SetHotSpotCoor(short nHotSpot, short nX, short nY)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetHotSpotCoor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetHotSpotCoor(nHotSpot, nX, nY);
        }

        /// <summary>
        /// Coordinates are shorts here, while GetCurrentPos returns an int for a single direction.
        /// </summary>
        public virtual int SetCurrentCoor(short nX, short nY)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCurrentCoor", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCurrentCoor(nX, nY);
        }

        /// <summary>
        /// Takes a short direction selector but returns an int, unlike GetAxis, which returns a
        /// short.
        /// </summary>
        public virtual int GetCurrentPos(short nDirection)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCurrentPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCurrentPos(nDirection);
        }

        /// <summary>
        /// This direction selector is an int rather than the short used by the other getters, so
        /// callers pass an int argument here.
        /// </summary>
        public virtual int GetCAM03PatrolSpeed(int nDirection)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCAM03PatrolSpeed", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCAM03PatrolSpeed(nDirection);
        }

        public virtual int GetCAM03PatrolMethod()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCAM03PatrolMethod", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCAM03PatrolMethod();
        }

        /// <summary>
        /// Returns one scope value per call; SetCamCoorInfo is the member that sets all four scope
        /// edges together.
        /// </summary>
        public virtual int GetCamScope(short nDirection)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCamScope", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCamScope(nDirection);
        }

        /// <summary>
        /// Two selectors, the hot spot and a side, pick the single coordinate that is returned.
        /// </summary>
        public virtual int GetHotSpotCoorPos(short nHotSpot, short nSide)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetHotSpotCoorPos", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetHotSpotCoorPos(nHotSpot, nSide);
        }

        /// <summary>
        /// The name must stay spelled as it is, because the call forwards to the identically named
        /// member of the COM interface.
        /// </summary>
        public virtual int SeTMediaFileMetaData(string szTitle, string szCopyRight, string szAuthor)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SeTMediaFileMetaData", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SeTMediaFileMetaData(szTitle, szCopyRight, szAuthor);
        }

        /// <summary>
        /// The flag is an int rather than a bool; the wrapper passes it unchanged and does no
        /// conversion.
        /// </summary>
        public virtual int AddDuration2FName(int bAdd)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("AddDuration2FName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.AddDuration2FName(bAdd);
        }

        /// <summary>
        /// The int argument and the int result both pass through untouched.
        /// </summary>
        public virtual int SetImageDisconnect(int bConnect)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetImageDisconnect", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetImageDisconnect(bConnect);
        }

        /// <summary>
        /// This flag is a short, while the other enable calls take ints, so callers must pass the
        /// matching type.
        /// </summary>
        public virtual int SetWMVEnable(short bWMV)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetWMVEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetWMVEnable(bWMV);
        }

        /// <summary>
        /// Returns void, so unlike most setters here it gives the caller no status. The name
        /// matches the COM member and must not be changed.
        /// </summary>
        public virtual void SetShowTimeEnbale(int bEnableShow)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetShowTimeEnbale", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetShowTimeEnbale(bEnableShow);
        }

        /// <summary>
        /// fRatio is passed as a single-precision float with no range check.
        /// </summary>
        public virtual void SetMotionObjectSize(float fRatio)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetMotionObjectSize", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetMotionObjectSize(fRatio);
        }

        /// <summary>
        /// Passes one int flag and returns the control's int result.
        /// </summary>
        public virtual int SetTrackEnable(int bTrack)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetTrackEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetTrackEnable(bTrack);
        }

        /// <summary>
        /// Two independent int flags go to the control in one call.
        /// </summary>
        public virtual int SetMotionEnable(int bEnable, int bRedBlock)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetMotionEnable", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetMotionEnable(bEnable, bRedBlock);
        }

        /// <summary>
        /// Takes no arguments and returns the control's int result as is.
        /// </summary>
        public virtual int MoveImageOutOfRange()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("MoveImageOutOfRange", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.MoveImageOutOfRange();
        }

        public virtual int Is3003Suported()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("Is3003Suported", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.Is3003Suported();
        }

        /// <summary>
        /// b640 is a short here, but the same-named parameter of RestoreFullImage is an int.
        /// </summary>
        public virtual int SetImageSizeMode(short b640)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetImageSizeMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetImageSizeMode(b640);
        }

        /// <summary>
        /// Returns whatever int the control reports; this class defines no named values for it.
        /// </summary>
        public virtual int GetSensorMode()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetSensorMode", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetSensorMode();
        }

        public virtual int GetImageLevel()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetImageLevel", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetImageLevel();
        }

        /// <summary>
        /// GetImageX and GetImageY are separate COM calls, so a pair read with them may not come
        /// from the same moment.
        /// </summary>
        public virtual int GetImageY()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetImageY", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetImageY();
        }

        public virtual int GetImageX()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetImageX", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetImageX();
        }

        /// <summary>
        /// Dragging is enabled or disabled through an int flag; the int result is returned
        /// untouched.
        /// </summary>
        public virtual int EnableDragImage(int bDrag)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EnableDragImage", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.EnableDragImage(bDrag);
        }

        /// <summary>
        /// The int form of b640, as opposed to the short taken by SetImageSizeMode.
        /// </summary>
        public virtual int RestoreFullImage(int b640)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RestoreFullImage", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.RestoreFullImage(b640);
        }

        /// <summary>
        /// Takes an origin, a size and a mode as five ints and returns the int status.
        /// </summary>
        public virtual int SetImagePosition(int lefttopx, int lefttopy, int imageW, int imageH, int bMode)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetImagePosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetImagePosition(lefttopx, lefttopy, imageW, imageH, bMode);
        }

        /// <summary>
        /// nD is a short passed without any range check.
        /// </summary>
        public virtual int SetDefinition(short nD)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetDefinition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetDefinition(nD);
        }

        /// <summary>
        /// nStep is a signed short, so negative steps can be passed.
        /// </summary>
        public virtual int ChangeFocus(short nStep)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("ChangeFocus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.ChangeFocus(nStep);
        }

        /// <summary>
        /// Returns void, unlike SetImagePosition, so no status comes back from this call.
        /// </summary>
        public virtual void SetImageRange(int xOffSet, int yOffSet, int xWidth, int yHeight)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetImageRange", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetImageRange(xOffSet, yOffSet, xWidth, yHeight);
        }

        /// <summary>
        /// The name must match the COM member, since the call forwards to it.
        /// </summary>
        public virtual int GetImageHeigh()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetImageHeigh", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetImageHeigh();
        }

        public virtual int GetImageWidth()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetImageWidth", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetImageWidth();
        }

        /// <summary>
        /// The port comes back as a signed 16-bit short. If the control reports a value above
        /// 32767, it arrives negative; casting to ushort restores it, for example -25536 becomes
        /// 40000.
        /// </summary>
        public virtual short GetNatMapPort()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetNatMapPort", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetNatMapPort();
        }

        /// <summary>
        /// The address is returned as a raw int; this class does no byte-order conversion or
        /// formatting.
        /// </summary>
        public virtual int GetNatMapAddr()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetNatMapAddr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetNatMapAddr();
        }

        /// <summary>
        /// The bool argument and the bool result are marshalled as COM booleans by the interop
        /// layer.
        /// </summary>
        public virtual bool EnableStun(bool bStun)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("EnableStun", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.EnableStun(bStun);
        }

        /// <summary>
        /// Forwards the ID string unchanged.
        /// </summary>
        public virtual void SetCameraID(string szCamerID)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCameraID", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetCameraID(szCamerID);
        }

        /// <summary>
        /// The address, port, user ID and password go to the control as plain arguments in a single
        /// call.
        /// </summary>
        public virtual void SetStunParamter(string szAddr, int nPort, string szUserID, string szPasswd)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetStunParamter", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            ocx.SetStunParamter(szAddr, nPort, szUserID, szPasswd);
        }

        /// <summary>
        /// The window handle is passed as a 32-bit int, so a caller holding an IntPtr must convert
        /// it first.
        /// </summary>
        public virtual int SetParentWnd(int hWND)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetParentWnd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetParentWnd(hWND);
        }

        public virtual int getAngle()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("getAngle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.getAngle();
        }

        public virtual int getMirror()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("getMirror", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.getMirror();
        }

        public virtual int GetHVImgStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetHVImgStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetHVImgStatus();
        }

        /// <summary>
        /// The bool argument passes in and the control's bool result comes back.
        /// </summary>
        public virtual bool RefreshDraw(bool bDraw)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("RefreshDraw", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.RefreshDraw(bDraw);
        }

        /// <summary>
        /// Returns the count as the control reports it, with no caching.
        /// </summary>
        public virtual int GetConnectionCount()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetConnectionCount", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetConnectionCount();
        }

        public virtual bool GetAutoStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetAutoStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetAutoStatus();
        }

        public virtual string GetCamPosition()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetCamPosition", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetCamPosition();
        }

        /// <summary>
        /// Returns the control's int status unchanged.
        /// </summary>
        public virtual int GetConnectStatus()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetConnectStatus", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetConnectStatus();
        }

        /// <summary>
        /// Both coordinates are shorts, and the result is a bool rather than an int status.
        /// </summary>
        public virtual bool SetLeftTop(short nLeft, short nTop)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetLeftTop", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetLeftTop(nLeft, nTop);
        }

        public virtual bool IsMoveJpg()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("IsMoveJpg", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.IsMoveJpg();
        }

        public virtual bool SetSense(short nSense)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetSense", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetSense(nSense);
        }

        public virtual bool SetDelayTime(short nDelay)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetDelayTime", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetDelayTime(nDelay);
        }

        /// <summary>
        /// Returns the string from the control as is.
        /// </summary>
        public virtual string GetFilePathAndName()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetFilePathAndName", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetFilePathAndName();
        }

        /// <summary>
        /// Takes only a port and a camera number, with no address parameter.
        /// </summary>
        public virtual bool SetIPAddrStr(int port, short nCamera)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetIPAddrStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetIPAddrStr(port, nCamera);
        }

        public virtual bool SetImageState(short nState)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetImageState", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetImageState(nState);
        }

        public virtual bool SetAviSerial(short nSerial)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAviSerial", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetAviSerial(nSerial);
        }

        /// <summary>
        /// Returns the count as a short; GetDriverStr takes an index of the same type.
        /// </summary>
        public virtual short GetDriverNum()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDriverNum", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetDriverNum();
        }

        public virtual string GetDriverStr(short nDriver)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetDriverStr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetDriverStr(nDriver);
        }

        /// <summary>
        /// Both the parameter and the length are shorts and are forwarded unchanged.
        /// </summary>
        public virtual bool SetCamCmd(short nParam, short cmdLen)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetCamCmd", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetCamCmd(nParam, cmdLen);
        }

        public virtual short GetStreamFps()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("GetStreamFps", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.GetStreamFps();
        }

        /// <summary>
        /// The address goes in as a single int along with the port and camera number.
        /// </summary>
        public virtual bool SetIPAddr(int ipAddr, int port, short nCamera)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetIPAddr", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetIPAddr(ipAddr, port, nCamera);
        }

        /// <summary>
        /// Takes no arguments and returns the control's bool result.
        /// </summary>
        public virtual bool CloseAVI()
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("CloseAVI", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.CloseAVI();
        }

        /// <summary>
        /// filename is passed by ref as a VARIANT, so the caller must supply a variable, and any
        /// value the COM method writes back is visible to the caller afterwards.
        /// </summary>
        public virtual bool SetAVIParam(ref object filename, short fps, int fccType, int fccHandler, int compfccHandler)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetAVIParam", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetAVIParam(ref filename, fps, fccType, fccHandler, compfccHandler);
        }

        /// <summary>
        /// nRadio is a short forwarded with no range check.
        /// </summary>
        public virtual bool SetRadio(short nRadio)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetRadio", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetRadio(nRadio);
        }

        /// <summary>
        /// The angle is a short, limiting values to -32768 through 32767.
        /// </summary>
        public virtual bool SetRevAngle(short angle)
        {
            if (ocx == null)
            {
                throw new AxHost.InvalidActiveXStateException("SetRevAngle", AxHost.ActiveXInvokeKind.MethodInvoke);
            }
            return ocx.SetRevAngle(angle);
        }

        /// <summary>
        /// AxHost calls this to subscribe to the COM control's events. It depends on ocx already
        /// being set by AttachInterfaces, because ocx is the connection-point source.
        /// </summary>
        protected override void CreateSink()
        {
            try
            {
                // The multicaster receives a reference to this control, giving it access to the
                // internal RaiseOn methods.
                this.eventMulticaster = new AxJpgViewEventMulticaster(this);
                // Connects the sink to the control's event interface; the returned cookie is the
                // only handle DetachSink has for undoing the connection.
                this.cookie = new AxHost.ConnectionPointCookie(this.ocx, this.eventMulticaster, typeof(JPGVIEWLib._DJpgViewEvents));
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this when tearing down event handling. Any exception from Disconnect is
        /// caught here, so teardown continues.
        /// </summary>
        protected override void DetachSink()
        {
            try
            {
                cookie.Disconnect();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// AxHost calls this once the COM object exists, and it is where ocx is assigned.
        /// </summary>
        protected override void AttachInterfaces()
        {
            try
            {
                // If GetOcx or the cast throws, the exception is caught, ocx stays null, and every
                // forwarding member then throws InvalidActiveXStateException.
                ocx = (JPGVIEWLib._DJpgView)GetOcx();
            }
            catch (Exception)
            {
            }
        }

        /// <summary>
        /// The RaiseOn methods are internal, so only code in this assembly can call them. Each one
        /// invokes its public event only when a handler is subscribed; otherwise the COM event is
        /// dropped.
        /// </summary>
        internal void RaiseOnAddDurationOK(object sender, _DJpgViewEvents_AddDurationOKEvent e)
        {
            if (AddDurationOK != null)
            {
                // sender and the argument object are passed on unchanged, so handlers see whatever
                // object raised the COM event.
                AddDurationOK(sender, e);
            }
        }

        internal void RaiseOnCreateAVIFileStatus(object sender, _DJpgViewEvents_CreateAVIFileStatusEvent e)
        {
            if (CreateAVIFileStatus != null)
            {
                CreateAVIFileStatus(sender, e);
            }
        }

        internal void RaiseOnCreateAVIStatus(object sender, _DJpgViewEvents_CreateAVIStatusEvent e)
        {
            if (CreateAVIStatus != null)
            {
                CreateAVIStatus(sender, e);
            }
        }

        /// <summary>
        /// Raises a data-less event: e is a plain EventArgs.
        /// </summary>
        internal void RaiseOnSomeParamterChange(object sender, EventArgs e)
        {
            if (SomeParamterChange != null)
            {
                SomeParamterChange(sender, e);
            }
        }

        internal void RaiseOnImageComming(object sender, EventArgs e)
        {
            if (ImageComming != null)
            {
                ImageComming(sender, e);
            }
        }

        /// <summary>
        /// ImageFactorChange is the default event named in the class attributes.
        /// </summary>
        internal void RaiseOnImageFactorChange(object sender, EventArgs e)
        {
            if (ImageFactorChange != null)
            {
                ImageFactorChange(sender, e);
            }
        }

        /// <summary>
        /// Raises MouseUpEvent rather than the inherited MouseUp event, so handlers attached to
        /// Control.MouseUp do not see it.
        /// </summary>
        internal void RaiseOnMouseUpEvent(object sender, _DJpgViewEvents_MouseUpEvent e)
        {
            if (MouseUpEvent != null)
            {
                MouseUpEvent(sender, e);
            }
        }

        internal void RaiseOnMouseDownEvent(object sender, _DJpgViewEvents_MouseDownEvent e)
        {
            if (MouseDownEvent != null)
            {
                MouseDownEvent(sender, e);
            }
        }

        internal void RaiseOnMouseMoveEvent(object sender, _DJpgViewEvents_MouseMoveEvent e)
        {
            if (MouseMoveEvent != null)
            {
                MouseMoveEvent(sender, e);
            }
        }

        internal void RaiseOnDblClick(object sender, EventArgs e)
        {
            if (DblClick != null)
            {
                DblClick(sender, e);
            }
        }

        /// <summary>
        /// Raises ClickEvent, which is separate from the inherited Control.Click event.
        /// </summary>
        internal void RaiseOnClickEvent(object sender, EventArgs e)
        {
            if (ClickEvent != null)
            {
                ClickEvent(sender, e);
            }
        }
    }
}
