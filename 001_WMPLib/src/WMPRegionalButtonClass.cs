using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// Also exposes events; the ComSourceInterfaces string is double-NUL terminated as the
    /// attribute requires.
    /// </summary>
    [ComImport]
    [Guid("09AEFF11-69EF-11D3-BD4D-00C04F6EA5AE")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("WMPLib.IWMPRegionalButtonEvents\0\0")]
    public class WMPRegionalButtonClass : IWMPRegionalButton, WMPRegionalButton, IWMPRegionalButtonEvents_Event
    {
        [DispId(5344)]
        public virtual extern void click();
    }
}
