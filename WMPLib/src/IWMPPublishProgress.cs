/*
 * Declares a COM interface that reports progress of work bracketed by Begin and End. Progress
 * carries the media, a status string, a percent and an error code for each item, while other calls
 * report overall percent with seconds remaining and a timed sweep between two percents. The
 * interface also handles UI locking, cancel polling and cancel state, and message or error
 * display.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [TypeLibType((short) 0x1040), Guid("4CF5D394-CFB3-4C87-95C3-00998BA4BDE9"), ComImport]
    public interface IWMPPublishProgress
    {
        /// <summary>
        /// The cancel flag comes back through an out parameter instead of the return value. As with
        /// every member here, a failing HRESULT is raised as an exception.
        /// </summary>
        [DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void QueryCancel(out bool pfCancel);
        [DispId(0x60020001), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Begin();
        [DispId(0x60020002), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void LockUI([In] bool fLockUI);
        [DispId(0x60020003), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void Progress([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pMedia, [In, MarshalAs(UnmanagedType.BStr)] string pszStatus, [In] int nPercent, [In] int hrError, [In] bool fUpdateDisplay);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020004)]
        void TotalProgress([In] int nPercent, [In] int nSecondsRemaining);
        [DispId(0x60020005), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void TotalProgressOnTimer([In] int nStartingPercent, [In] int nEndingPercent, [In] int nEstimatedSeconds);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020006)]
        void End();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020007)]
        void SetCancelState([In] bool fCancelQuietly, [In] int IDS);
        [DispId(0x60020008), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void DisplayMessageBox([In, MarshalAs(UnmanagedType.BStr)] string bstrMessage, [In] int mbFlags, out int plResult);
        /// <summary>
        /// UnmanagedType.Error marshals the int as an HRESULT, so a failure code can be passed in
        /// unchanged.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x60020009)]
        void ShowErrorMessage([In, MarshalAs(UnmanagedType.Error)] int hrError, [In] eWMPErrorCondition eCondition);
    }
}
