/*
 * Wraps a COM control whose buttons are addressed by int index. createButton and getButton return
 * late-bound IDispatch objects typed as object, so callers reach their members through dynamic or
 * reflection.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("AE3B6831-25A9-11D3-BD41-00C04F6EA5AE")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPRegionalButtonCtrlClass : IWMPRegionalButtonCtrl, WMPRegionalButtonCtrl
    {
        [DispId(5312)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object createButton();

        [DispId(5313)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object getButton([In] int nButton);

        [DispId(5314)]
        public virtual extern void click([In] int nButton);
    }
}
