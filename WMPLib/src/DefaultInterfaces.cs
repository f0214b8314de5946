/*
 * Declares the default interfaces that the coclass interfaces in CoClassInterfaces.cs extend, so a
 * value typed by a coclass name such as WMPMenuCtrl exposes exactly these members. The list box
 * and menu controls give each member a fixed DispId; the task center, now-playing helper and
 * stream members carry none. Every string parameter and return here is marked BStr. The file holds
 * only signatures, with no state or code, and an implementing class must match them.
 */
namespace WMPLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The task center control's interface, as TaskCntrCtrlClass implements it.
    /// </summary>
    public interface ITaskCntrCtrl
    {
        void Activate();
    }

    /// <summary>
    /// The list box control's interface, as WMPListBoxCtrlClass implements it.
    /// </summary>
    public interface IWMPListBoxCtrl
    {
        /// <summary>
        /// Declaration order and DispIds differ: show and dismiss come first but carry 6123 and
        /// 6124. Dispatch calls go by these numbers, while a vtable goes by declaration order, so
        /// reordering or renumbering changes one of the two.
        /// </summary>
        [DispId(6123)]
        void show();
        [DispId(6124)]
        void dismiss();
        [DispId(6111)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string getItem([In] int nPos);
        [DispId(6112)]
        void insertItem([In] int nPos, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6113)]
        void appendItem([In] [MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6114)]
        void replaceItem([In] int nPos, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6115)]
        void deleteItem([In] int nPos);
        [DispId(6116)]
        void deleteAll();
        [DispId(6117)]
        int findItem([In] int nStartIndex, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);
        [DispId(6118)]
        int getNextSelectedItem([In] int nStartIndex);
        /// <summary>
        /// vbSelected is a plain bool with no MarshalAs, so it takes the runtime's default boolean
        /// marshaling, unlike the strings beside it.
        /// </summary>
        [DispId(6122)]
        void setSelectedState([In] int nPos, [In] bool vbSelected);
    }

    /// <summary>
    /// The menu control's interface, as WMPMenuCtrlClass implements it.
    /// </summary>
    public interface IWMPMenuCtrl
    {
        /// <summary>
        /// showEx is declared first but numbered 6309, after show's 6308, so here too dispatch goes
        /// by number rather than by position.
        /// </summary>
        [DispId(6309)]
        void showEx([In] int nID);
        [DispId(6301)]
        void deleteAllItems();
        [DispId(6302)]
        void appendItem([In] int nID, [In] [MarshalAs(UnmanagedType.BStr)] string bstrItem);
        [DispId(6303)]
        void appendSeparator();
        [DispId(6304)]
        void enableItem([In] int nID, [In] bool newVal);
        [DispId(6305)]
        void checkItem([In] int nID, [In] bool newVal);
        [DispId(6306)]
        void checkRadioItem([In] int nID, [In] bool newVal);
        [DispId(6308)]
        int show();
    }

    /// <summary>
    /// The now-playing helper's interface, as WMPNowPlayingHelperClass implements it.
    /// </summary>
    public interface IWMPNowPlayingHelperDispatch
    {
        /// <summary>
        /// The get_ names are ordinary methods here, not C# properties, so callers invoke them with
        /// parentheses and arguments.
        /// </summary>
        int get_viewPresetCount([In] [MarshalAs(UnmanagedType.BStr)] string bstrView);
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_viewPresetName([In] [MarshalAs(UnmanagedType.BStr)] string bstrView, [In] int nPresetIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_effectFriendlyName([In] [MarshalAs(UnmanagedType.BStr)] string bstrEffect);
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_effectPresetName([In] [MarshalAs(UnmanagedType.BStr)] string bstrEffect, [In] int nPresetIndex);
        [return: MarshalAs(UnmanagedType.BStr)]
        string resolveDisplayView([In] bool fSafe);
        bool isValidDisplayView([In] [MarshalAs(UnmanagedType.BStr)] string bstrView);
        [return: MarshalAs(UnmanagedType.BStr)]
        string getSkinFile();
        bool hasDetailsURL();
        [return: MarshalAs(UnmanagedType.BStr)]
        string getDetailsURL();
        bool hasEditURL();
        [return: MarshalAs(UnmanagedType.BStr)]
        string getEditURL();
    }

    /// <summary>
    /// The stream interface with the remote signatures, as WMPComponentStreamClass implements it.
    /// </summary>
    public interface IStream
    {
        /// <summary>
        /// The stream members use the remote signatures. pv is passed by reference as a single byte
        /// that stands for the start of a cb-byte buffer, and pcbRead or pcbWritten reports how
        /// many bytes moved.
        /// </summary>
        void RemoteRead(out byte pv, [In] uint cb, out uint pcbRead);
        void RemoteWrite([In] ref byte pv, [In] uint cb, out uint pcbWritten);
        void RemoteSeek([In] _LARGE_INTEGER dlibMove, [In] uint dwOrigin, out _ULARGE_INTEGER plibNewPosition);
        void SetSize([In] _ULARGE_INTEGER libNewSize);
        /// <summary>
        /// pstm and ppstm are typed as WMPComponentStream, the coclass interface that extends
        /// IStream, so a stream passed in or cloned must implement that type, not just this
        /// interface.
        /// </summary>
        void RemoteCopyTo([In, MarshalAs(UnmanagedType.Interface)] WMPComponentStream pstm, [In] _ULARGE_INTEGER cb, out _ULARGE_INTEGER pcbRead, out _ULARGE_INTEGER pcbWritten);
        void Commit([In] uint grfCommitFlags);
        void Revert();
        void LockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        void UnlockRegion([In] _ULARGE_INTEGER libOffset, [In] _ULARGE_INTEGER cb, [In] uint dwLockType);
        void Stat(out tagSTATSTG pstatstg, [In] uint grfStatFlag);
        void Clone([Out, MarshalAs(UnmanagedType.Interface)] out WMPComponentStream ppstm);
    }
}
