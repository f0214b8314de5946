/*
 * Wraps a COM video-settings control that exposes only reset, an extern call forwarded to the COM
 * object under DispId 5904.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("AE7BFAFE-DCC8-4A73-92C8-CC300CA88859")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPVideoSettingsCtrlClass : IWMPVideoSettingsCtrl, WMPVideoSettingsCtrl
    {
        [DispId(5904)]
        public virtual extern void reset();
    }
}
