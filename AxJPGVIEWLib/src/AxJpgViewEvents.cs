/*
 * Pairs each relayed control event with a delegate and an argument class; each class has one
 * constructor that copies its parameters into public fields in the same order, and nothing here
 * checks or converts the values.
 */
namespace AxJPGVIEWLib
{
    // The event arguments and handlers of the AxJpgView wrapper's relayed control events.
    public delegate void _DJpgViewEvents_AddDurationOKEventHandler(object sender, _DJpgViewEvents_AddDurationOKEvent e);
    public delegate void _DJpgViewEvents_CreateAVIFileStatusEventHandler(object sender, _DJpgViewEvents_CreateAVIFileStatusEvent e);
    public delegate void _DJpgViewEvents_CreateAVIStatusEventHandler(object sender, _DJpgViewEvents_CreateAVIStatusEvent e);
    public delegate void _DJpgViewEvents_MouseUpEventHandler(object sender, _DJpgViewEvents_MouseUpEvent e);
    public delegate void _DJpgViewEvents_MouseDownEventHandler(object sender, _DJpgViewEvents_MouseDownEvent e);
    public delegate void _DJpgViewEvents_MouseMoveEventHandler(object sender, _DJpgViewEvents_MouseMoveEvent e);

    public class _DJpgViewEvents_AddDurationOKEvent
    {
        /// <summary>
        /// The status arrives as an int, not a bool, so it cannot serve directly as a condition and
        /// must be compared explicitly.
        /// </summary>
        public int bOK;
        public string szFName;
        public _DJpgViewEvents_AddDurationOKEvent(int bOK, string szFName) { this.bOK = bOK; this.szFName = szFName; }
    }

    public class _DJpgViewEvents_CreateAVIFileStatusEvent
    {
        /// <summary>
        /// This is the same kind of int status as bOK, under a different field name, with the file
        /// name passed second to the constructor.
        /// </summary>
        public int bAviOK;
        public string szFileName;
        public _DJpgViewEvents_CreateAVIFileStatusEvent(int bAviOK, string szFileName) { this.bAviOK = bAviOK; this.szFileName = szFileName; }
    }

    public class _DJpgViewEvents_CreateAVIStatusEvent
    {
        public int bOK;
        /// <summary>
        /// This carries only the int status, with no file name, unlike the AVI file status event.
        /// </summary>
        public _DJpgViewEvents_CreateAVIStatusEvent(int bOK) { this.bOK = bOK; }
    }

    public class _DJpgViewEvents_MouseUpEvent
    {
        /// <summary>
        /// Button and shift are 16-bit shorts while x and y are ints, and the constructor takes
        /// them in the order button, shift, x, y.
        /// </summary>
        public short button, shift;
        public int x, y;
        public _DJpgViewEvents_MouseUpEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }

    public class _DJpgViewEvents_MouseDownEvent
    {
        public short button, shift;
        public int x, y;
        public _DJpgViewEvents_MouseDownEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }

    public class _DJpgViewEvents_MouseMoveEvent
    {
        public short button, shift;
        public int x, y;
        public _DJpgViewEvents_MouseMoveEvent(short button, short shift, int x, int y) { this.button = button; this.shift = shift; this.x = x; this.y = y; }
    }
}
