/*
 * Declares managed views of COM interfaces and event delegates so .NET code can drive the player's
 * settings, UI plug-in and video objects through runtime-callable wrappers. Every interface is
 * ComImport with InternalCall members, so no managed bodies exist and the runtime forwards each
 * call to the native object: by vtable slot for IUnknown and dual interfaces, and by DispId for
 * the dispatch-only event interface. The video node and filter host interfaces take each other as
 * parameters, so the two can be wired together in both directions. Parameterless delegates mirror
 * the slider and video event methods and are kept out of COM.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;


    /// <summary>
    /// TypeLibType 4160 is 0x1040, the FDispatchable and FDual flags, so this interface is dual: it
    /// can be called early-bound through its vtable or late-bound through the DispIds. For vtable
    /// calls the declaration order below fixes each member's slot, so members must not be
    /// reordered, inserted or removed.
    /// </summary>
    [TypeLibType((short)4160), ComImport, Guid("FDA937A4-EECE-4DA5-A0B6-39BF89ADE2C2")]
    public interface IWMPSettings2 : IWMPSettings
    {
        /// <summary>
        /// IndexerName exposes this indexer to COM as the property isAvailable instead of the
        /// default Item; C# callers still read it as settings["name"], with the key marshaled as a
        /// BSTR.
        /// </summary>
        [IndexerName("isAvailable"), DispId(0x71)]
        bool this[[In, MarshalAs(UnmanagedType.BStr)] string bstrItem] { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x71)] get; }

        [DispId(0x65)]
        bool autoStart { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x65)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x65)] [param: In] set; }

        [DispId(0x6c)]
        string baseURL { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6c)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6c)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(0x6d)]
        string defaultFrame { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6d)] [return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6d)] [param: In, MarshalAs(UnmanagedType.BStr)] set; }

        [DispId(0x67)]
        bool invokeURLs { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x67)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x67)] [param: In] set; }

        [DispId(0x68)]
        bool mute { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x68)] [param: In] set; }

        [DispId(0x69)]
        int playCount { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x69)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x69)] [param: In] set; }

        [DispId(0x6a)]
        double rate { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6a)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6a)] [param: In] set; }

        [DispId(0x66)]
        int balance { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x66)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x66)] [param: In] set; }

        [DispId(0x6b)]
        int volume { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6b)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6b)] [param: In] set; }

        /// <summary>
        /// DispId 110 is 0x6E in decimal form, which fills the gap between defaultFrame at 0x6D and
        /// setMode at 0x6F.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(110)]
        bool getMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode);

        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x6f)]
        void setMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode, [In] bool varfMode);

        [DispId(0x70)]
        bool enableErrorDialogs { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x70)] get; [MethodImpl(MethodImplOptions.InternalCall), DispId(0x70)] [param: In] set; }

        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x74)]
        bool requestMediaAccessRights([In, MarshalAs(UnmanagedType.BStr)] string bstrDesiredAccess);
    }

    /// <summary>
    /// Parameterless handler types matching the slider control's event methods; ComVisible(false)
    /// keeps these managed-only delegates out of any exported type library.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPSliderCtrlEvents_ondragbeginEventHandler();

    [ComVisible(false)]
    public delegate void IWMPSliderCtrlEvents_ondragendEventHandler();

    [ComVisible(false)]
    public delegate void IWMPSliderCtrlEvents_onpositionchangeEventHandler();

    /// <summary>
    /// TypeLibType 256 is FOleAutomation; because the interface is IUnknown-only it carries no
    /// DispIds, and calls go purely by vtable slot in declaration order.
    /// </summary>
    [ComImport, Guid("7BE509C9-34EC-47DC-93A8-03266FCF3725"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((short)256)]
    public interface IWMPUINodePlugin
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetPrimaryIID(out Guid pMainIID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetServiceIID(out Guid pServiceIID);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ConnectNode([In, MarshalAs(UnmanagedType.IUnknown)] object pNode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisconnectNode();
        /// <summary>
        /// The node is passed by reference as a single IUnknown while cNodes carries a count
        /// separately, so the marshaler itself handles only one object, not an array.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ConnectServiceNodes([In, MarshalAs(UnmanagedType.IUnknown)] ref object ppNode, [In] uint cNodes);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisconnectServiceNodes();
    }

    [ComImport, TypeLibType((short)256), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("AEA0A1A1-0423-11D3-BD3F-00C04F6EA5AE")]
    public interface IWMPUIPluginEvents
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void FireStateChange([In] int dispid);
        /// <summary>
        /// pdwCookie receives a value that is later handed to WMPUnadvise, the only method here
        /// that takes a cookie.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void WMPAdvise([In, MarshalAs(UnmanagedType.IUnknown)] object pUnknown, out uint pdwCookie);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void WMPUnadvise([In] uint dwCookie);
    }

    [ComImport, TypeLibType((short)256), Guid("AEA0A1A0-0423-11D3-BD3F-00C04F6EA5AE"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPUIPluginNotify
    {
        /// <summary>
        /// UnmanagedType.Struct marshals varParam as a VARIANT, so any boxed value the marshaler
        /// can convert to a VARIANT can be passed.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Notify([In] int nType, [In] int dispidProperty, [In, MarshalAs(UnmanagedType.Struct)] object varParam);
    }

    /// <summary>
    /// InterfaceIsIDispatch makes this a pure dispinterface, so calls resolve by DispId 0x1658
    /// (5720) and 0x1659 (5721) rather than by slot. PreserveSig stops HRESULTs from being turned
    /// into exceptions, and with a void return the caller never sees the result code.
    /// </summary>
    [ComImport, Guid("A85C0477-714C-4A06-B9F6-7C8CA38B45DC"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType((short)4096)]
    public interface IWMPVideoCtrlEvents
    {
        [DispId(0x1658), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void onvideostart();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall), DispId(0x1659)]
        void onvideoend();
    }

    /// <summary>
    /// Handler types for the two video events above; their order here does not matter because
    /// delegates occupy no interface slots.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPVideoCtrlEvents_onvideoendEventHandler();

    [ComVisible(false)]
    public delegate void IWMPVideoCtrlEvents_onvideostartEventHandler();

    /// <summary>
    /// Both methods take the node interface, while the node's ConnectHost and DisconnectHost take
    /// this host interface, so each side can hold a reference to the other across the COM boundary.
    /// </summary>
    [ComImport, Guid("DE340422-1DE0-11D3-A1D0-005004602752"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType((short)256)]
    public interface IWMPVideoFilterHost
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnHostActive([MarshalAs(UnmanagedType.Interface)] IWMPVideoNodeInternal pNode);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void OnHostInactive([MarshalAs(UnmanagedType.Interface)] IWMPVideoNodeInternal Node);
    }

    [ComImport, Guid("095CAB33-2B11-46F7-8107-6B67D4065CD6"), TypeLibType((short)256), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPVideoNodeInternal
    {
        [MethodImpl(MethodImplOptions.InternalCall)]
        void Shutdown();
        /// <summary>
        /// fAllowed is passed as a raw 32-bit int rather than marshaled from bool, so callers
        /// supply the numeric value themselves; GraphIsDVD takes its flag the same way.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetVisibilityAllowed(int fAllowed);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ConnectHost([MarshalAs(UnmanagedType.Interface)] IWMPVideoFilterHost __MIDL_0026);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void DisconnectHost([MarshalAs(UnmanagedType.Interface)] IWMPVideoFilterHost __MIDL_0027);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetFramesDroppedInCodec(uint dwDroppedFrames);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AttachToFilter([MarshalAs(UnmanagedType.Interface)] IBaseFilter pFilter);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetMessageHandlerInGraph([MarshalAs(UnmanagedType.Interface)] IWMPWindowMessageSink __MIDL_0028);
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GraphIsDVD(int fDVD);
        /// <summary>
        /// Each argument is a single byte, so every component of the ratio is limited to 0 through
        /// 255.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetPixelAspectRatio(byte __MIDL_0029, byte __MIDL_0030);
    }

    /// <summary>
    /// Flags 0x1040 make this dual like IWMPSettings2; its one method sits at DispId 0x1710, which
    /// is 5904.
    /// </summary>
    [ComImport, TypeLibType((short)4160), Guid("07EC23DA-EF73-4BDE-A40F-F269E0B7AFD6")]
    public interface IWMPVideoSettingsCtrl
    {
        [DispId(0x1710), MethodImpl(MethodImplOptions.InternalCall)]
        void reset();
    }
}
