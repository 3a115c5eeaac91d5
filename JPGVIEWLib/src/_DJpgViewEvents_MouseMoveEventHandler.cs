/*
 * Handler signature for mouse-move notifications: button and shift state as shorts, plus x and y
 * tagged as OLE pixel positions.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace JPGVIEWLib
{
    /// <summary>
    /// ComVisible(false) keeps this delegate out of the COM-visible type surface.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_MouseMoveEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
}
