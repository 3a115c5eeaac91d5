/*
 * Receives callbacks through the _DJpgViewEvents interface and passes each one to a matching
 * public delegate field, so the events can be handled by ordinary .NET delegates. Each callback
 * method checks its own field first and does nothing when that field is null, so an event with no
 * attached handler is dropped. The fields are public, so other code assigns and clears handlers
 * after construction.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Runtime.InteropServices.ComTypes;

namespace JPGVIEWLib
{
    /// <summary>
    /// ClassInterfaceType.None stops COM from generating a class interface, so COM callers reach
    /// this object only through the interfaces it implements, here _DJpgViewEvents.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    public sealed class _DJpgViewEvents_SinkHelper : _DJpgViewEvents
    {
        /// <summary>
        /// Set to zero in the constructor, and nothing in this class changes it, so any other value
        /// comes from code that writes the public field.
        /// </summary>
        public int m_dwCookie;
        /// <summary>
        /// Each delegate field pairs with one interface method of the same base name. If a combined
        /// delegate is assigned, that method calls every handler in it, in order.
        /// </summary>
        public _DJpgViewEvents_AddDurationOKEventHandler m_AddDurationOKDelegate;
        public _DJpgViewEvents_CreateAVIFileStatusEventHandler m_CreateAVIFileStatusDelegate;
        public _DJpgViewEvents_CreateAVIStatusEventHandler m_CreateAVIStatusDelegate;
        public _DJpgViewEvents_SomeParamterChangeEventHandler m_SomeParamterChangeDelegate;
        public _DJpgViewEvents_ImageCommingEventHandler m_ImageCommingDelegate;
        public _DJpgViewEvents_ImageFactorChangeEventHandler m_ImageFactorChangeDelegate;
        public _DJpgViewEvents_MouseUpEventHandler m_MouseUpDelegate;
        public _DJpgViewEvents_MouseDownEventHandler m_MouseDownDelegate;
        public _DJpgViewEvents_MouseMoveEventHandler m_MouseMoveDelegate;
        public _DJpgViewEvents_DblClickEventHandler m_DblClickDelegate;
        public _DJpgViewEvents_ClickEventHandler m_ClickDelegate;
        /// <summary>
        /// Arguments pass through unchanged. The int flag bOK is not converted to bool, so handlers
        /// see the raw value.
        /// </summary>
        public void AddDurationOK(int bOK, string szFName)
        {
            if (m_AddDurationOKDelegate != null)
            {
                m_AddDurationOKDelegate(bOK, szFName);
                return;
            }
        }

        public void CreateAVIFileStatus(int bAviOK, string szFileName)
        {
            if (m_CreateAVIFileStatusDelegate != null)
            {
                m_CreateAVIFileStatusDelegate(bAviOK, szFileName);
                return;
            }
        }

        public void CreateAVIStatus(int bOK)
        {
            if (m_CreateAVIStatusDelegate != null)
            {
                m_CreateAVIStatusDelegate(bOK);
                return;
            }
        }

        /// <summary>
        /// Takes no arguments, so a handler learns only that the event fired and must query
        /// elsewhere for details.
        /// </summary>
        public void SomeParamterChange()
        {
            if (m_SomeParamterChangeDelegate != null)
            {
                m_SomeParamterChangeDelegate();
                return;
            }
        }

        public void ImageComming()
        {
            if (m_ImageCommingDelegate != null)
            {
                m_ImageCommingDelegate();
                return;
            }
        }

        public void ImageFactorChange()
        {
            if (m_ImageFactorChangeDelegate != null)
            {
                m_ImageFactorChangeDelegate();
                return;
            }
        }

        /// <summary>
        /// Button, Shift and the x and y coordinates are forwarded exactly as received, with no
        /// scaling or range check.
        /// </summary>
        public void MouseUp(short Button, short Shift, int x, int y)
        {
            if (m_MouseUpDelegate != null)
            {
                m_MouseUpDelegate(Button, Shift, x, y);
                return;
            }
        }

        public void MouseDown(short Button, short Shift, int x, int y)
        {
            if (m_MouseDownDelegate != null)
            {
                m_MouseDownDelegate(Button, Shift, x, y);
                return;
            }
        }

        public void MouseMove(short Button, short Shift, int x, int y)
        {
            if (m_MouseMoveDelegate != null)
            {
                m_MouseMoveDelegate(Button, Shift, x, y);
                return;
            }
        }

        public void DblClick()
        {
            if (m_DblClickDelegate != null)
            {
                m_DblClickDelegate();
                return;
            }
        }

        public void Click()
        {
            if (m_ClickDelegate != null)
            {
                m_ClickDelegate();
                return;
            }
        }

        /// <summary>
        /// Being internal, only code in this assembly can create the helper. With every delegate
        /// null, each callback is ignored until a handler is assigned.
        /// </summary>
        internal _DJpgViewEvents_SinkHelper()
        {
            m_dwCookie = 0;
            m_AddDurationOKDelegate = null;
            m_CreateAVIFileStatusDelegate = null;
            m_CreateAVIStatusDelegate = null;
            m_SomeParamterChangeDelegate = null;
            m_ImageCommingDelegate = null;
            m_ImageFactorChangeDelegate = null;
            m_MouseUpDelegate = null;
            m_MouseDownDelegate = null;
            m_MouseMoveDelegate = null;
            m_DblClickDelegate = null;
            m_ClickDelegate = null;
        }
    }
}
