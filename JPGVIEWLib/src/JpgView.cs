namespace JPGVIEWLib
{
    using System.Runtime.InteropServices;

    // The coclass interface of the control, and its event interface; the events reach the
    // wrapper through _DJpgViewEvents_EventProvider's add_/remove_ methods, so this stays empty.
    [ComImport, Guid("BDAC5C42-20BB-4006-95D9-C419131E8781"), CoClass(typeof(JpgViewClass))]
    public interface JpgView : _DJpgView, _DJpgViewEvents_Event
    {
    }

    [ComEventInterface(typeof(_DJpgViewEvents), typeof(_DJpgViewEvents_EventProvider))]
    public interface _DJpgViewEvents_Event
    {
    }
}
