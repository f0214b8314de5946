/*
 * Declares the managed view of a COM dual interface for a visualization component. The runtime
 * routes each call through the native object's vtable in the order the methods are listed, and a
 * failing HRESULT surfaces as an exception. The methods cover attaching a player core, reporting
 * the title, capabilities and presets, creating and destroying a window under a parent handle,
 * receiving media format and window messages, and drawing either into a window or into a supplied
 * device context and rectangle.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// ComImport with this Guid binds the interface to the native IID. The vtable is built from
    /// declaration order, so moving, adding or removing a member shifts every later slot.
    /// </summary>
    [Guid("695386EC-AA3C-4618-A5E1-DD9A8B987632"), InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FDual)]
    [ComImport]
    public interface IWMPVisualization {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCore([In, MarshalAs(UnmanagedType.Interface)] IWMPCore pPlayer);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCapabilities([Out] out uint pdwCapabilities);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTitle([Out, MarshalAs(UnmanagedType.BStr)] out string bstrTitle);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetPresetTitle([In] int nPreset, [Out, MarshalAs(UnmanagedType.BStr)] out string bstrPresetTitle);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetPresetCount([Out] out int pnPresetCount);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetCurrentPreset([In] int nPreset);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCurrentPreset([Out] out int pnPreset);
        
        /// <summary>
        /// ComAliasName only records the type library's name for the handle type. The value itself
        /// travels as a _RemotableHandle passed by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DisplayPropertyPage([In, ComAliasName("WMPLib.wireHWND")] ref _RemotableHandle hwndOwner);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Create([In, ComAliasName("WMPLib.wireHWND")] ref _RemotableHandle hwndParent);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Destroy();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GoFullscreen([In] int fFullScreen);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void MediaInfo([In] int lChannelCount, [In] int lSampleRate, [In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pMedia);
        
        /// <summary>
        /// wparam and lParam are declared as fixed 32-bit values. plResultParam is passed by
        /// reference so the callee can write a result back into the caller's variable.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnWindowMessage([In] uint msg, [In, ComAliasName("WMPLib.UINT_PTR")] uint wparam, [In, ComAliasName("WMPLib.LONG_PTR")] int lParam, [In, ComAliasName("WMPLib.LONG_PTR")] ref int plResultParam);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RenderWindowed([In] ref tagWMPVisualizationRenderData pData, [In] int fRequiredRender);
        
        /// <summary>
        /// Both render methods take the render data by reference, giving the native side the
        /// address of the caller's struct. The windowless form adds a device context and a
        /// rectangle to draw into.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RenderWindowless([In] ref tagWMPVisualizationRenderData pData, [In, ComAliasName("WMPLib.wireHDC")] ref _RemotableHandle hdc, [In] ref tagRECT prc, [In] int fRequiredRender);
    }
}
