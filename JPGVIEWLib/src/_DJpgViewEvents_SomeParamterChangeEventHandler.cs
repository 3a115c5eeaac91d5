/*
 * Parameterless handler signature for the SomeParamterChange event, which passes no data.
 */
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace JPGVIEWLib
{
    [ComVisible(false)]
    public delegate void _DJpgViewEvents_SomeParamterChangeEventHandler();
}
