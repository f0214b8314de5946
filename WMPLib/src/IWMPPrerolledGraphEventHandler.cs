/*
 * Declares a callback interface whose four methods receive notifications about a graph in preroll:
 * a state change, readiness, stream end, and an error that carries major and minor codes, a
 * condition and an info string.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// InterfaceType 1 makes this interface IUnknown-based, so the methods are reached by vtable
    /// slot alone and their declared order must not change.
    /// </summary>
    [ComImport, Guid("F8E57B78-AA89-4CE1-9A11-37AE3405951B"), TypeLibType((short) 0x40), InterfaceType((short) 1)]
    public interface IWMPPrerolledGraphEventHandler
    {
        [DispId(0x203b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotifyPrerollGraphStateChange([In, ComAliasName("WMPLib.ULONG_PTR")] uint punkGraph, WMPGraphState wmpgs);
        [DispId(0x203c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotifyPrerollReady([In, ComAliasName("WMPLib.ULONG_PTR")] uint punkGraph);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x203d)]
        void NotifyPrerollStreamEnd([In, ComAliasName("WMPLib.ULONG_PTR")] uint punkGraph);
        [DispId(0x203e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotifyPrerollGraphError([In, ComAliasName("WMPLib.ULONG_PTR")] uint punkGraph, [In] int lErrMajor, [In] int lErrMinor, [In] eWMPErrorCondition eCondition, [In, MarshalAs(UnmanagedType.BStr)] string bstrInfo);
    }
}
