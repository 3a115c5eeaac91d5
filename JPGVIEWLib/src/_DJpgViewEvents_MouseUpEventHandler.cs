/*
 * Handler signature for mouse-up notifications, with the same parameter shape as the mouse-move
 * handler.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace JPGVIEWLib
{
    /// <summary>
    /// ComAliasName only relabels x and y as OLE pixel types; they still marshal as plain ints.
    /// </summary>
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_MouseUpEventHandler(short Button, short Shift, [ComAliasName("stdole.OLE_XPOS_PIXELS")] int x, [ComAliasName("stdole.OLE_YPOS_PIXELS")] int y);
}
