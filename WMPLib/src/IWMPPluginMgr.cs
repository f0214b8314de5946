/*
 * Declares a COM interface for managing plug-ins and locations. It adds, removes or clears
 * plug-ins, registers a remote location for a uint result and unregisters by uint ID. It also
 * selects the current location by ID, asks whether a location has a display, and flushes pending
 * work.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("D658392C-E872-11D2-83C2-00C04F8EDCC4"), ComImport, TypeLibType((short) 0x1040)]
    public interface IWMPPluginMgr
    {
        /// <summary>
        /// The plug-in arrives as a plain object marshaled as IUnknown, so this layer accepts any
        /// COM-visible object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x2009)]
        void add([In, MarshalAs(UnmanagedType.IUnknown)] object pPlugin);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x200a)]
        void remove([In, MarshalAs(UnmanagedType.IUnknown)] object pPlugin);
        [DispId(0x200b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void removeAll();
        /// <summary>
        /// The uint returned here has the same type that unregisterRemoteLocation,
        /// setCurrentLocation and hasDisplay take as their ID.
        /// </summary>
        [DispId(0x200c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        uint registerRemoteLocation([In, MarshalAs(UnmanagedType.IUnknown)] object punkRemoteLocation);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x200d)]
        void unregisterRemoteLocation([In] uint dwRemoteLocationID);
        [DispId(0x200e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setCurrentLocation([In] uint dwLocationID);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x200f)]
        bool hasDisplay([In] uint dwLocationID);
        [DispId(0x2010), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void finishPendingWork();
    }
}
