/*
 * Declares three COM interfaces that let managed code talk to a native media player's slider
 * events, spectrum analyzer and string collections. The runtime implements every member, so no
 * managed bodies exist, and each call is marshaled to the COM object behind the interface. The
 * slider events interface is reached only through IDispatch, so its DispIds must match. The
 * analyzer interface is IUnknown-based, so its method order must match. The string collection is
 * dual, so both apply.
 */
namespace WMPLib
{
    /// <summary>
    /// Because this interface is IDispatch-only, the event source invokes handlers by DispId, so
    /// changing 5430, 5431 or 5432 would stop the matching handler from being called.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("CDAC14D2-8BE4-11D3-BB48-00A0C93CA73A")]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIDispatch)]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable)]
    public interface IWMPSliderCtrlEvents
    {
        /// <summary>
        /// PreserveSig keeps the signature as declared instead of translating a failing HRESULT
        /// into a managed exception.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute((System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        [System.Runtime.InteropServices.DispIdAttribute(5430)]
        void ondragbegin();

        [System.Runtime.CompilerServices.MethodImplAttribute((System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        [System.Runtime.InteropServices.DispIdAttribute(5431)]
        void ondragend();

        [System.Runtime.CompilerServices.MethodImplAttribute((System.Runtime.CompilerServices.MethodImplOptions.PreserveSig | System.Runtime.CompilerServices.MethodImplOptions.InternalCall))]
        [System.Runtime.InteropServices.DispIdAttribute(5432)]
        void onpositionchange();
    }
    
    /// <summary>
    /// With InterfaceIsIUnknown, calls bind by vtable slot, so members must stay in this exact
    /// order; inserting or reordering one shifts every later slot and calls the wrong native
    /// method.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("E8C2EE1C-CAA0-11D2-B3FC-00C04F6EA46A")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute(System.Runtime.InteropServices.TypeLibTypeFlags.FOleAutomation)]
    [System.Runtime.InteropServices.InterfaceTypeAttribute(System.Runtime.InteropServices.ComInterfaceType.InterfaceIsIUnknown)]
    public interface IWMPSpectrumAnalyzer
    {
        /// <summary>
        /// The flag is passed as a plain int rather than a bool, and the tagTimedLevel struct is
        /// returned by value.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        tagTimedLevel get_Levels([System.Runtime.InteropServices.In()] int fFixedFreqStep);

        /// <summary>
        /// Accessors are separate methods, not a C# property, and the setter precedes the getter
        /// because that is the slot order.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void set_StreamTimeOffset([System.Runtime.InteropServices.In()] int nOffset);
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int get_StreamTimeOffset();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int get_Bypass();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int get_ChannelCount();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        int get_SamplesPerSecond();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void AddListener();
        
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        void RemoveListener();
    }

    /// <summary>
    /// With no InterfaceType attribute, a ComImport interface defaults to dual, so both vtable
    /// order and DispIds must stay fixed.
    /// </summary>
    [System.Runtime.InteropServices.ComImportAttribute()]
    [System.Runtime.InteropServices.GuidAttribute("4A976298-8C0D-11D3-B389-00C04F68574B")]
    [System.Runtime.InteropServices.TypeLibTypeAttribute((System.Runtime.InteropServices.TypeLibTypeFlags.FDispatchable | System.Runtime.InteropServices.TypeLibTypeFlags.FDual))]
    public interface IWMPStringCollection
    {
        [System.Runtime.InteropServices.DispIdAttribute(401)]
        int count { [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
            [System.Runtime.InteropServices.DispIdAttribute(401)]
            get; }
        
        /// <summary>
        /// The BStr marshaling converts the native BSTR result into a managed string.
        /// </summary>
        [System.Runtime.CompilerServices.MethodImplAttribute(System.Runtime.CompilerServices.MethodImplOptions.InternalCall)]
        [return: System.Runtime.InteropServices.MarshalAs(System.Runtime.InteropServices.UnmanagedType.BStr)]
        [System.Runtime.InteropServices.DispIdAttribute(402)]
        string Item([System.Runtime.InteropServices.In()] int lIndex);
    }
}
