/*
 * Declares COM interop interfaces that let .NET code call Windows Media Player objects: an edit
 * control, visualization effects and their controls, an equalizer preset control, a publisher
 * enumerator, and an error queue with its items, sinks and manager. None of them contains code.
 * The runtime asks a COM object for each interface by its Guid and routes calls either through
 * vtable slots in declaration order or by dispatch ID. The error types refer to one another: the
 * manager hands out error items and takes event sinks, and IWMPErrorBase passes a manager in and
 * out.
 */
namespace WMPLib
{
    using System;
    using System.Reflection;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;
    using System.Security;

    /// <summary>
    /// TypeLibType 0x1040 marks the interface as dual and dispatchable. With no InterfaceType
    /// attribute the runtime also treats it as dual, so the member order below fixes the vtable
    /// slots that follow IDispatch.
    /// </summary>
    [ComImport, Guid("70E1217C-C617-4CFD-BD8A-69CA2043E70B"), TypeLibType(0x1040), DefaultMember("value")]
    public interface IWMPEditCtrl
    {
        /// <summary>
        /// The returned BSTR is turned into a managed string by the marshaller, which also frees
        /// the native copy.
        /// </summary>
        [DispId(0x177c)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getLine([In] int @nIndex);

        /// <summary>
        /// ComImport methods don't preserve signatures, so a failing HRESULT from any call here is
        /// thrown as an exception rather than returned.
        /// </summary>
        [DispId(0x177d)]
        int getSelectionStart();

        [DispId(0x177e)]
        int getSelectionEnd();

        [DispId(0x177f)]
        void setSelection([In] int @nStart, [In] int @nEnd);

        [DispId(0x1780)]
        void replaceSelection([In, MarshalAs(UnmanagedType.BStr)] string @newVal);

        [DispId(0x1781)]
        int getLineIndex([In] int @nIndex);

        [DispId(0x1782)]
        int getLineFromChar([In] int @nPosition);
    }


    /// <summary>
    /// InterfaceType(1) is InterfaceIsIUnknown, so calls go only through the vtable, and the eleven
    /// methods keep their native slot order after the IUnknown methods.
    /// </summary>
    [ComImport, Guid("D3984C13-C3CB-48E2-8BE5-5168340B4F35"), TypeLibType(0x100), InterfaceType(1)]
    public interface IWMPEffects
    {
        /// <summary>
        /// Each ref struct is passed as a pointer. ComAliasName only records a type alias in
        /// metadata and does not change the marshalling.
        /// </summary>
        void Render([In] ref tagTimedLevel @pLevels, [In, ComAliasName("WMPLib.wireHDC")] ref _RemotableHandle @hdc, [In] ref WMPLib.tagRECT @prc);
        void MediaInfo([In] int @lChannelCount, [In] int @lSampleRate, [In, MarshalAs(UnmanagedType.BStr)] string @bstrTitle);
        /// <summary>
        /// These methods return void, so results come back through out parameters while the runtime
        /// checks the HRESULT.
        /// </summary>
        void GetCapabilities(out uint @pdwCapabilities);
        void GetTitle([MarshalAs(UnmanagedType.BStr)] out string @bstrTitle);
        void GetPresetTitle([In] int @nPreset, [MarshalAs(UnmanagedType.BStr)] out string @bstrPresetTitle);
        void GetPresetCount(out int @pnPresetCount);
        void SetCurrentPreset([In] int @nPreset);
        void GetCurrentPreset(out int @pnPreset);
        void DisplayPropertyPage([In, ComAliasName("WMPLib.wireHWND")] ref _RemotableHandle @hwndOwner);
        /// <summary>
        /// The full-screen flag is declared as an int, so the native side receives a 32-bit value,
        /// not a marshalled bool.
        /// </summary>
        void GoFullscreen([In] int @fFullScreen);
        void RenderFullScreen([In] ref tagTimedLevel @pLevels);
    }

    [ComImport, Guid("A9EFAB80-0A60-4C3F-BBD1-4558DD2A9769"), TypeLibType(0x1040)]
    public interface IWMPEffectsCtrl
    {
        [DispId(0x157e)]
        void next();
        [DispId(0x157f)]
        void previous();
        [DispId(0x1580)]
        void settings();
        [DispId(0x1585)]
        void nextEffect();
        [DispId(0x1586)]
        void previousEffect();
        [DispId(0x1587)]
        void nextPreset();
        [DispId(0x1588)]
        void previousPreset();
        /// <summary>
        /// SpecialName with a get_ prefix exposes an indexed property getter as a plain method,
        /// because C# can't declare a named property that takes an argument.
        /// </summary>
        [SpecialName, DispId(0x1592)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_effectType([In] int @index);
    }

    [ComImport, Guid("2F249886-6E31-41AC-8964-1B31AB3CAB91"), InterfaceType(1)]
    public interface IWMPEnumPublisher
    {
        /// <summary>
        /// celt sets how many items are asked for, but only one publisher pointer comes back, and
        /// pceltFetched is passed by reference in both directions.
        /// </summary>
        void next([In] uint @celt, [MarshalAs(UnmanagedType.Interface)] out WMPLib.IWMPPublisher @ppPublisher, ref uint @pceltFetched);
        void reset();
        void Skip([In] uint @celt);
        void Clone([MarshalAs(UnmanagedType.Interface)] out WMPLib.IWMPEnumPublisher @ppPublisher);
    }

    [ComImport, Guid("2BD3716F-A914-49FB-8655-996D5F495498"), TypeLibType(0x1040)]
    public interface IWMPEqualizerSettingsCtrl
    {
        [DispId(0x16b6)]
        void reset();
        [DispId(0x16b8)]
        void nextPreset();
        [DispId(0x16b9)]
        void previousPreset();
        [SpecialName, DispId(0x16c4)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_presetTitle([In] int @iIndex);
    }

    [ComImport, Guid("A12DCF7D-14AB-4C1B-A8CD-63909F06025B"), TypeLibType(0x1040)]
    public interface IWMPError
    {
        [DispId(0x353)]
        void clearErrorQueue();
        /// <summary>
        /// The indexer's getter is dispatched through ID 0x355 and returns the item at dwIndex as
        /// an interface pointer.
        /// </summary>
        [DispId(0x355)]
        IWMPErrorItem this[[In] int dwIndex] { [DispId(0x355)] [return: MarshalAs(UnmanagedType.Interface)] get; }
        [DispId(0x356)]
        void webHelp();
    }

    [ComImport, Guid("6894C950-4D9E-4A9F-A6E7-7B77BCB6FD91"), InterfaceType(1), TypeLibType(0x100)]
    public interface IWMPErrorBase
    {
        /// <summary>
        /// UnmanagedType.Interface passes the manager's interface pointer directly rather than
        /// wrapping it in a VARIANT.
        /// </summary>
        void SetErrorManager([In, MarshalAs(UnmanagedType.Interface)] IWMPErrorManager @pErrorMgr);
        void GetErrorManager([MarshalAs(UnmanagedType.Interface)] out IWMPErrorManager @ppErrorMgr);
    }

    [ComImport, Guid("A53CD8E6-384B-4E80-A5E0-9E869716440E"), TypeLibType(0x100), InterfaceType(1)]
    public interface IWMPErrorEventSink
    {
        void OnErrorEvent();
    }

    /// <summary>
    /// The vtable slots of a ComImport interface come only from the members declared in it, in
    /// their listed order.
    /// </summary>
    [ComImport, Guid("F75CCEC0-C67C-475C-931E-8719870BEE7D"), TypeLibType(0x1040)]
    public interface IWMPErrorItem2 : IWMPErrorItem
    {
        [DispId(0x385)]
        int errorCode { [DispId(0x385)] get; }
        [DispId(0x386)]
        string errorDescription { [DispId(0x386)] [return: MarshalAs(UnmanagedType.BStr)] get; }
        /// <summary>
        /// UnmanagedType.Struct marshals the context as a VARIANT, so the managed object's type
        /// follows the variant's type.
        /// </summary>
        [DispId(0x387)]
        object errorContext { [DispId(0x387)] [return: MarshalAs(UnmanagedType.Struct)] get; }
        [DispId(0x388)]
        int remedy { [DispId(0x388)] get; }
        [DispId(0x389)]
        string customUrl { [DispId(0x389)] [return: MarshalAs(UnmanagedType.BStr)] get; }
    }

    [ComImport, Guid("12664C8E-FF07-447D-A272-BF6706795267"), InterfaceType(1)]
    public interface IWMPErrorItemInternal
    {
        /// <summary>
        /// UnmanagedType.Error marks hr as an HRESULT, and pvarContext travels as a pointer to a
        /// VARIANT.
        /// </summary>
        void SetError([In, MarshalAs(UnmanagedType.Error)] int @hr, [In] WMPLib.eWMPErrorCondition @eCondition, [In, MarshalAs(UnmanagedType.BStr)] string @bstrDescription, [In, MarshalAs(UnmanagedType.Struct)] ref object @pvarContext, [In, MarshalAs(UnmanagedType.BStr)] string @bstrCustomUrl);
        void GetErrorCodeInternal(out int @phr);
        void GetErrorDescriptionInternal([MarshalAs(UnmanagedType.BStr)] out string @pbstrDescription);
        void GetWebHelpURL([MarshalAs(UnmanagedType.BStr)] out string @pbstrURL);
    }

    [ComImport, Guid("A2440E4D-75EF-43E5-86CA-0C2EFE4CCAF3"), InterfaceType(1), TypeLibType(0x100)]
    public interface IWMPErrorManager
    {
        /// <summary>
        /// The errorCount getter is declared first, so it takes the first slot after IUnknown. On
        /// this IUnknown-only interface its DispId plays no part in calls.
        /// </summary>
        [DispId(0x60010000)]
        int errorCount { get; }
        /// <summary>
        /// vbQuiet has no MarshalAs, so it uses the COM interop default for bool, which is a
        /// VARIANT_BOOL.
        /// </summary>
        void SetError([In, MarshalAs(UnmanagedType.Error)] int @hr, [In] WMPLib.eWMPErrorCondition @eCondition, [In, MarshalAs(UnmanagedType.BStr)] string @bstrDescription, [In, MarshalAs(UnmanagedType.Struct)] ref object @pvarContext, [In] bool @vbQuiet);
        void SetErrorWithCustomUrl([In, MarshalAs(UnmanagedType.Error)] int @hr, [In] WMPLib.eWMPErrorCondition @eCondition, [In, MarshalAs(UnmanagedType.BStr)] string @bstrDescription, [In, MarshalAs(UnmanagedType.Struct)] ref object @pvarContext, [In] bool @vbQuiet, [In, MarshalAs(UnmanagedType.BStr)] string @bstrCustomUrl);
        void Item([In] uint @dwIndex, [MarshalAs(UnmanagedType.Interface)] out WMPLib.IWMPErrorItem @ppErrorItem);
        void RegisterErrorSink([In, MarshalAs(UnmanagedType.Interface)] WMPLib.IWMPErrorEventSink @pEventSink);
        void UnregisterErrorSink([In, MarshalAs(UnmanagedType.Interface)] WMPLib.IWMPErrorEventSink @pEventSink);
        void SuspendErrorEvents();
        void ResumeErrorEvents();
        void GetWebHelpURL([MarshalAs(UnmanagedType.BStr)] out string @pbstrURL, [In] WMPLib.eErrorManagerCaller @eCaller);
        void clearErrorQueue();
        void FireEventIfErrors();
        void GetErrorDescription([In, MarshalAs(UnmanagedType.Error)] int @hr, [In] WMPLib.eWMPErrorCondition @eCondition, [MarshalAs(UnmanagedType.BStr)] out string @pbstrURL);
        /// <summary>
        /// The new item is returned through its IWMPErrorItemInternal interface rather than
        /// IWMPErrorItem.
        /// </summary>
        void CreateErrorItem([MarshalAs(UnmanagedType.Interface)] out WMPLib.IWMPErrorItemInternal @pErrorItemInternal);
    }
}
