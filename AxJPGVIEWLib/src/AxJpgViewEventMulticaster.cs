/*
 * Forwards events from the JPGVIEWLib viewer control to the AxJpgView wrapper that owns this
 * object. It does so by implementing the _DJpgViewEvents interface. Each method packs its
 * arguments into an event-args object, then calls the matching Raise method on the parent, passing
 * the parent as sender. Events with arguments get their generated event class, and events without
 * arguments get a plain EventArgs.
 */
namespace AxJPGVIEWLib
{
    public class AxJpgViewEventMulticaster : JPGVIEWLib._DJpgViewEvents
    {

        /// <summary>
        /// Set once in the constructor and dereferenced by every forwarding method, so a null
        /// parent makes the first event throw.
        /// </summary>
        private AxJpgView parent;

        public AxJpgViewEventMulticaster(AxJpgView parent)
        {
            this.parent = parent;
        }

         public virtual void AddDurationOK(int bOK, string szFName)
        {
            // The int flag is passed on as received, not turned into a bool.
            AxJPGVIEWLib._DJpgViewEvents_AddDurationOKEvent e = new AxJPGVIEWLib._DJpgViewEvents_AddDurationOKEvent(bOK, szFName);
			parent.RaiseOnAddDurationOK(parent, e);
        }

         public virtual void CreateAVIFileStatus(int bAviOK, string szFileName)
        {
            AxJPGVIEWLib._DJpgViewEvents_CreateAVIFileStatusEvent e = new AxJPGVIEWLib._DJpgViewEvents_CreateAVIFileStatusEvent(bAviOK, szFileName);
			parent.RaiseOnCreateAVIFileStatus(parent, e);
        }

         public virtual void CreateAVIStatus(int bOK)
        {
            AxJPGVIEWLib._DJpgViewEvents_CreateAVIStatusEvent e = new AxJPGVIEWLib._DJpgViewEvents_CreateAVIStatusEvent(bOK);
			parent.RaiseOnCreateAVIStatus(parent, e);
        }

         public virtual void SomeParamterChange()
        {
            // Events without arguments create a new EventArgs on each call.
            System.EventArgs e = new System.EventArgs();
			parent.RaiseOnSomeParamterChange(parent, e);
        }

         public virtual void ImageComming()
        {
            System.EventArgs e = new System.EventArgs();
			parent.RaiseOnImageComming(parent, e);
        }

         public virtual void ImageFactorChange()
        {
            System.EventArgs e = new System.EventArgs();
			parent.RaiseOnImageFactorChange(parent, e);
        }

         public virtual void MouseUp(short button, short shift, int x, int y)
        {
            // Button, shift and coordinate values are forwarded unchanged, with no scaling or
            // conversion here.
            AxJPGVIEWLib._DJpgViewEvents_MouseUpEvent e = new AxJPGVIEWLib._DJpgViewEvents_MouseUpEvent(button, shift, x, y);
			parent.RaiseOnMouseUpEvent(parent, e);
        }

         public virtual void MouseDown(short button, short shift, int x, int y)
        {
            AxJPGVIEWLib._DJpgViewEvents_MouseDownEvent e = new AxJPGVIEWLib._DJpgViewEvents_MouseDownEvent(button, shift, x, y);
			parent.RaiseOnMouseDownEvent(parent, e);
        }

         public virtual void MouseMove(short button, short shift, int x, int y)
        {
            AxJPGVIEWLib._DJpgViewEvents_MouseMoveEvent e = new AxJPGVIEWLib._DJpgViewEvents_MouseMoveEvent(button, shift, x, y);
			parent.RaiseOnMouseMoveEvent(parent, e);
        }

         public virtual void DblClick()
        {
            System.EventArgs e = new System.EventArgs();
			parent.RaiseOnDblClick(parent, e);
        }

         public virtual void Click()
        {
            System.EventArgs e = new System.EventArgs();
			parent.RaiseOnClickEvent(parent, e);
        }
    }
}
