/*
 * Declares managed views of COM interfaces so that code can call remote-device, publishing,
 * regional-button and browser objects through runtime callable wrappers. Each interface carries
 * the IID that the runtime passes to QueryInterface when a wrapper is cast to that type. An object
 * handed back as a plain object by a member such as GetRemoteCore, FindService or createButton is
 * used by casting it to one of these types. Interfaces based on IUnknown, and dual interfaces, are
 * called through vtable slots in declaration order, while pure dispatch members are matched only
 * by DispId. No state is held here; all behaviour lives in the COM objects behind the wrappers.
 */
namespace WMPLib
{
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System;

    /// <summary>
    /// The GUID must equal the native IID exactly. If the object does not answer QueryInterface for
    /// it, casting a wrapper to this type throws InvalidCastException.
    /// </summary>
    [ComImport, GuidAttribute("9D2E5FB3-FE33-4C53-82BC-AED5DFD25188"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface IWMPRemoteCoreHelper
    {
        /// <summary>
        /// The result arrives as a bare IUnknown reference typed as object. To call it, cast it to
        /// a declared interface, which issues QueryInterface with that interface's GUID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IUnknown)]
        object GetRemoteCore();
    }

    /// <summary>
    /// No InterfaceType is given, so the runtime treats this ComImport interface as dual.
    /// Early-bound calls use vtable slots in declaration order, and late-bound callers use the
    /// DispIds, so reordering members or changing a DispId breaks one path or the other.
    /// </summary>
    [ComImport, GuidAttribute("76F13F00-6E17-4D98-BE2D-D2A84CFF5BFD"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPRemoteUPnPDevice
    {
        [DispId(0x2793), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string FriendlyName();
        /// <summary>
        /// PreserveSig is absent, so a failing HRESULT surfaces as COMException and the IDispatch
        /// result becomes the return value.
        /// </summary>
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x2794), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object FindService([In, MarshalAs(UnmanagedType.BStr)] string bstrService);
        /// <summary>
        /// ppDevice is in/out: the current reference is marshaled in as IUnknown and replaced by
        /// whatever reference the callee writes back.
        /// </summary>
        [DispId(0x2795), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetDevice([MarshalAs(UnmanagedType.IUnknown)] ref object ppDevice);
    }

    /// <summary>
    /// Only IUnknown-based, so members are reached solely through the vtable slots after IUnknown's
    /// three, in declaration order. Inserting or moving a method shifts every later call to the
    /// wrong slot.
    /// </summary>
    [ComImport, Guid("8237C566-9B45-4F30-A02C-3F9721713AB0"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPPublisherProvider
    {
        /// <summary>
        /// ppUnk is marshaled as one IUnknown pointer passed by reference. nObjects travels
        /// separately as an unsigned 32-bit value.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SetObjects([In] uint nObjects, [In, MarshalAs(UnmanagedType.IUnknown)] ref object ppUnk);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPEnumPublisher EnumPublishers();
        /// <summary>
        /// The callee receives the address of the ushort passed by reference.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        IWMPPublisher CreatePublisher([In] ref ushort pwszCanonicalName);
    }

    [ComImport, Guid("17E5DC63-E296-4EDE-B9CC-CF57D18ED10E"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPRemoteUPnPService
    {
        /// <summary>
        /// RegisterEvent pairs a state variable name with an IDispatch object, while
        /// UnregisterEvent takes only a variable name and no object.
        /// </summary>
        [DispId(0x2789), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RegisterEvent([In, MarshalAs(UnmanagedType.BStr)] string bstrVariableName, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispJScriptCode);
        [DispId(0x278a), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void UnregisterEvent([In, MarshalAs(UnmanagedType.BStr)] string bstrVariableName);
        [DispId(0x278b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string id();
        /// <summary>
        /// All four arguments are in-only and the method returns void. Any results can therefore
        /// come back only through the IDispatch objects passed as pdispOutArgs and pdispRetVals.
        /// </summary>
        [DispId(0x278c), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InvokeAction([In, MarshalAs(UnmanagedType.BStr)] string bstrActionName, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispInArgs, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispOutArgs, [In, MarshalAs(UnmanagedType.IDispatch)] object pdispRetVals);
        /// <summary>
        /// The native HRESULT is hidden. A failure throws COMException instead of yielding a status
        /// value.
        /// </summary>
        [DispId(0x278d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int LastTransportStatus();
        /// <summary>
        /// UnmanagedType.Struct on an object return means a VARIANT, which the marshaler converts
        /// to a managed object. For example, VT_I4 becomes a boxed int and VT_BSTR becomes a
        /// string.
        /// </summary>
        [DispId(0x278e), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Struct)]
        object QueryStateVariable([In, MarshalAs(UnmanagedType.BStr)] string bstrVariableName);
        [DispId(0x278f), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string ServiceTypeIdentifier();
    }

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("CBB92747-741F-44FE-AB5B-F1A48F3B2A59")]
    public interface IWMPRemoteMediaServices
    {
        /// <summary>
        /// The marshaler copies each out BSTR into a managed string and frees the native BSTR, so
        /// the caller has nothing to release.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetServiceType([MarshalAs(UnmanagedType.BStr)] out string pbstrType);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetApplicationName([MarshalAs(UnmanagedType.BStr)] out string pbstrName);
        /// <summary>
        /// Both outputs come back from one call: a name as a string and an IDispatch reference as
        /// object.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetScriptableObject([MarshalAs(UnmanagedType.BStr)] out string pbstrName, [MarshalAs(UnmanagedType.IDispatch)] out object ppDispatch);
    }

    /// <summary>
    /// Pure dispatch interface: every call goes through IDispatch::Invoke by DispId, so declaration
    /// order does not matter. The twelve DispIds, 0x14f0 to 0x14fb with one per member, must match
    /// the native ones.
    /// </summary>
    [ComImport, Guid("50FC8D31-67AC-11D3-BD4C-00C04F6EA5AE"), InterfaceType(ComInterfaceType.InterfaceIsIDispatch), TypeLibType(TypeLibTypeFlags.FDispatchable)]
    public interface IWMPRegionalButtonEvents
    {
        /// <summary>
        /// PreserveSig stops the runtime from turning a failure result into an exception, so a
        /// failing event call does not throw.
        /// </summary>
        [DispId(0x14f0), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onblur();
        [DispId(0x14f1), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onfocus();
        [DispId(0x14f2), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onclick();
        [DispId(0x14f3), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ondblclick();
        [DispId(0x14f4), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onmousedown();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14f5)]
        void onmouseup();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14f6)]
        void onmousemove();
        [DispId(0x14f7), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onmouseover();
        [DispId(0x14f8), MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void onmouseout();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14f9)]
        void onkeypress();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14fa)]
        void onkeydown();
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14fb)]
        void onkeyup();
    }

    [ComImport, Guid("58D507B1-2354-11D3-BD41-00C04F6EA5AE"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPRegionalButtonCtrl
    {
        [return: MarshalAs(UnmanagedType.IDispatch)]
        [DispId(0x14c0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        object createButton();
        /// <summary>
        /// getButton and click(int) both take an nButton parameter. IWMPRegionalButton.click, by
        /// contrast, is called on a button object itself and takes no argument.
        /// </summary>
        [DispId(0x14c1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object getButton([In] int nButton);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x14c2)]
        void click([In] int nButton);
    }

    [ComImport, TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable), Guid("58D507B2-2354-11D3-BD41-00C04F6EA5AE")]
    public interface IWMPRegionalButton
    {
        [DispId(0x14e0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void click();
    }

    [ComImport, Guid("88DA1BE7-80F1-492D-B7E3-D975DCE5DC4F"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface IWMPServiceMgr
    {
        /// <summary>
        /// riid is passed by reference, so the callee receives a pointer to the GUID. ppUnk is
        /// in/out and on return holds whatever IUnknown the callee writes, which must be cast
        /// before use.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void QueryService(ref Guid riid, [MarshalAs(UnmanagedType.IUnknown)] ref object ppUnk);
    }

    [ComImport, InterfaceType(ComInterfaceType.InterfaceIsIUnknown), Guid("04806107-3C85-4851-9BF1-D50231E6CADC")]
    public interface IWMPRemoteApp
    {
        /// <summary>
        /// Initialize takes a uint cookie and a BSTR name. GetCookie and GetName return their
        /// values directly, and any failing HRESULT is thrown as COMException.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Initialize([In] uint dwCookie, [In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        uint GetCookie();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string GetName();
    }

    [ComImport, Guid("15B2F536-8540-40C3-9BB9-792D0DB36D4A"), ComConversionLoss, InterfaceType(ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPPublisher
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetName([MarshalAs(UnmanagedType.BStr)] out string pbstrPublishName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetDescription([MarshalAs(UnmanagedType.BStr)] out string pbstrDescription);
        /// <summary>
        /// The icon comes back as a 32-bit int, not an IntPtr.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetIcon(out int phIcon);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void HasPropertyPages(out bool pBoolProps);
        /// <summary>
        /// ppUnknowns is an IntPtr passed by value, so the callee can only write into the memory it
        /// addresses, which must be read back through Marshal. pcUnks returns a count alongside it.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetSpecifyPropertyPages([MarshalAs(UnmanagedType.Interface)] out ISpecifyPropertyPages ppSpecifyPropPages, [Out] IntPtr ppUnknowns, out uint pcUnks);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddPages([In] IntPtr lpfnAddPage, [In, ComAliasName("WMPLib.LONG_PTR")] int lParam);
        /// <summary>
        /// The amount is a 64-bit value split into two 32-bit halves, rebuilt as ((ulong)high
        /// &lt;&lt; 32) | low. For example, high 2 and low 5 give 8589934592 + 5 = 8589934597.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetTotalSpace(out uint pdwHighSpace, out uint pdwLowSpace);
        /// <summary>
        /// Split into halves exactly as in GetTotalSpace.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetAvailableSpace(out uint pdwHighSpace, out uint pdwLowSpace);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetPlaylist([MarshalAs(UnmanagedType.Interface)] out IWMPPlaylist ppPlaylist);
        /// <summary>
        /// Takes the playlist, a media item, a progress object and a window handle, which is passed
        /// as a 32-bit int. The call returns void, so an error is reported only as an exception.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Publish([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pPublishPlaylist, [In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pCopyToMedia, [In, MarshalAs(UnmanagedType.Interface)] IWMPPublishProgress pProgress, [In] int hwndUI);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetSupportsFolders(out bool pBoolFolders);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetCanonicalDeviceName([MarshalAs(UnmanagedType.BStr)] out string pbstrCanonicalDeviceName);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetPublishFormat(out PublishFormat pFormat);
    }

    [ComImport, Guid("91BB7427-3AD2-4C9A-A0B4-66325C4C1FA3"), InterfaceType(ComInterfaceType.InterfaceIsIUnknown), TypeLibType(TypeLibTypeFlags.FOleAutomation)]
    public interface IWMPRemoteEventSink
    {
        /// <summary>
        /// The event is identified only by a plain int dispatch ID.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void NotifyRemoteEvent([In] int dispidEvent);
    }

    /// <summary>
    /// The DispIds here are not contiguous. Each must still equal the native value, because
    /// late-bound callers look members up by DispId.
    /// </summary>
    [ComImport, Guid("968F36CA-CB43-4F6A-A03B-66A9C05A93EE"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPRemoteDeviceController
    {
        [DispId(0x2775), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void FindServiceProviders([In, MarshalAs(UnmanagedType.BStr)] string bstrServiceURN);
        /// <summary>
        /// The script function is passed in as an IDispatch reference.
        /// </summary>
        [DispId(0x2776), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RegisterDeviceSwitch([In, MarshalAs(UnmanagedType.IDispatch)] object pdispJScriptFunction);
        [DispId(0x2777), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SyncDeviceList();
        [DispId(0x2779), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        object GetDevice([In] int lIndex);
        /// <summary>
        /// The device is passed in as an IDispatch reference.
        /// </summary>
        [DispId(0x277b), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SwitchUIToMatchDevice([In, MarshalAs(UnmanagedType.IDispatch)] object pdispDevice);
    }

    [ComImport, Guid("EF870383-83AB-4EA9-BE48-56FA4251AF10"), TypeLibType(TypeLibTypeFlags.FDual | TypeLibTypeFlags.FDispatchable)]
    public interface IWMPSafeBrowser
    {
        /// <summary>
        /// Getter and setter share DispId 0x20d0. IDispatch tells them apart by the propget and
        /// propput invoke flags, and in the vtable they occupy two consecutive slots, get before
        /// set.
        /// </summary>
        [DispId(0x20d0)]
        string URL
        {
            [DispId(0x20d0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
            [DispId(0x20d0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [param: In, MarshalAs(UnmanagedType.BStr)]
            set;
        }
        /// <summary>
        /// Has a getter only, so it occupies one vtable slot and cannot be assigned from managed
        /// code.
        /// </summary>
        [DispId(0x20d1)]
        int status { [DispId(0x20d1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
        /// <summary>
        /// Read-only in the same way as status.
        /// </summary>
        [DispId(0x20d2)]
        int pendingDownloads { [DispId(0x20d2), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
    }
}
