/*
 * Declares a COM interface for reading and writing host properties by name. Names are passed as
 * BSTRs and values as VARIANTs (UnmanagedType.Struct on object), so any automation type can cross.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((short) 0x1040), ComImport, Guid("5D0AD945-289E-45C5-A9C6-F301F0152108")]
    public interface IWMPPluginUIHost
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x183b)][return: MarshalAs(UnmanagedType.Struct)]
        object getProperty([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x183c)]
        void setProperty([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.Struct)] object newVal);
    }
}
