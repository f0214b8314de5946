/*
 * Declares managed views of two COM dual interfaces: a download manager that hands out download
 * collections by id or creates new ones, and a single download item that reports its source, size,
 * type, progress and state and can be paused, resumed or cancelled.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// For a ComImport interface, members must stay in the COM vtable order, since early-bound
    /// calls go by slot position rather than by name or DispId.
    /// </summary>
    [ComImport, Guid("C9470E8E-3F6B-46A9-A0A9-452815C34297"), TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IWMPDownloadItem
    {
        [DispId(0x4e3)]
        string sourceURL { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e3)][return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x4e4)]
        int size { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e4)] get; }
        [DispId(0x4e5)]
        string type { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e5)][return: MarshalAs(UnmanagedType.BStr)] get; }
        [DispId(0x4e6)]
        int Progress { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e6)] get; }
        [DispId(0x4e7)]
        WMPSubscriptionDownloadState downloadState { [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e7)] get; }
        /// <summary>
        /// The COM object carries out the call.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e8)]
        void pause();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4e9)]
        void resume();
        [MethodImpl(MethodImplOptions.InternalCall), DispId(0x4ea)]
        void cancel();
    }

    [Guid("E15E9AD1-8F20-4CC4-9EC7-1A328CA86A0D"), ComImport, TypeLibType(TypeLibTypeFlags.FDispatchable | TypeLibTypeFlags.FDual)]
    public interface IWMPDownloadManager
    {
        [DispId(0x47f), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        WMPLib.IWMPDownloadCollection getDownloadCollection([In] int lCollectionId);
        [DispId(0x480), MethodImpl(MethodImplOptions.InternalCall)][return: MarshalAs(UnmanagedType.Interface)]
        WMPLib.IWMPDownloadCollection createDownloadCollection();
    }
}
