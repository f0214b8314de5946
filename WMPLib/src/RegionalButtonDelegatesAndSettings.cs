using System;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib {
    /// <summary>
    /// Kept out of COM type info so these delegates serve only as .NET-side handler signatures;
    /// each takes no arguments, so a handler learns only which event fired, not its details.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onblurEventHandler();
    /// <summary>
    /// Like the other button delegates, this signature must stay parameterless to match its event.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onclickEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_ondblclickEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onfocusEventHandler();
    /// <summary>
    /// Key handlers get no key code through this signature.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onkeydownEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onkeypressEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onkeyupEventHandler();
    /// <summary>
    /// Mouse handlers get no coordinates or button state through this signature.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onmousedownEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onmousemoveEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onmouseoutEventHandler();
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onmouseoverEventHandler();
    /// <summary>
    /// Last of the parameterless button event signatures.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPRegionalButtonEvents_onmouseupEventHandler();
    //
    // Summary:
    //     Use the IWMPSettings interface to get and set the values of the Windows Media
    //     Player settings.
    [ComImport]
    [Guid("9104D1AB-80C9-4fed-ABF0-2E6417A6DF14")]
    [TypeLibType((short)4160)]
    public interface IWMPSettings {
        // Summary:
        //     Gets values from the Windows Media Player settings. Call isAvailable to query
        //     for different values.
        //
        // Parameters:
        //   bstrItem:
        //     Name of the preference to be queried from Windows Media Player.
        [DispId(113)]
        [IndexerName("isAvailable")]
        bool this[[In] [MarshalAs(UnmanagedType.BStr)] string bstrItem] { [DispId(113)] get; }

        // Summary:
        //     Gets a Windows Media Player setting that is mode related.
        //
        // Parameters:
        //   bstrMode:
        //     Name of the mode to query.
        //
        // Returns:
        //     true when the mode is set; otherwise false.
        [DispId(110)]
        bool getMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode);
        //
        // Summary:
        //     Sets a Windows Media Player setting that is mode related.
        //
        // Parameters:
        //   bstrMode:
        //     Name of the mode to set.
        //
        //   varfMode:
        //     true sets the mode, false clears the mode.
        [DispId(111)]
        void setMode([In, MarshalAs(UnmanagedType.BStr)] string bstrMode, [In] bool varfMode);
    }
}
