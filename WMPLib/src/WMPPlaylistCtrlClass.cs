/*
 * Wraps a COM playlist control that acts on its selected and checked items, addresses rows and
 * columns by int index, and returns playlists as IWMPPlaylist interface pointers. Every member is
 * extern and is forwarded to the COM object. Each DispId fixes the identifier used for late-bound
 * calls.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("5F9CFD93-8CAD-11D3-9A7E-00C04F8EFB70")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPPlaylistCtrlClass : IWMPPlaylistCtrl, WMPPlaylistCtrl
    {
        [DispId(5623)]
        public virtual extern void copy();

        [DispId(5624)]
        public virtual extern void abortCopy();

        [DispId(5625)]
        public virtual extern void deleteSelected();

        [DispId(5626)]
        public virtual extern void deleteSelectedFromLibrary();

        [DispId(5628)]
        public virtual extern void moveSelectedUp();

        [DispId(5629)]
        public virtual extern void moveSelectedDown();

        /// <summary>
        /// The playlist is passed as an interface pointer rather than as an IDispatch object.
        /// </summary>
        [DispId(5630)]
        public virtual extern void addSelectedToPlaylist([In] [MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pdispPlaylist);

        [DispId(5631)]
        public virtual extern int getNextSelectedItem([In] int nStartIndex);

        [DispId(5632)]
        public virtual extern int getNextCheckedItem([In] int nStartIndex);

        [DispId(5633)]
        public virtual extern void setSelectedState([In] int nIndex, [In] bool vbSelected);

        [DispId(5634)]
        public virtual extern void setCheckedState([In] int nIndex, [In] bool vbChecked);

        [DispId(5635)]
        public virtual extern void sortColumn([In] int nIndex);

        /// <summary>
        /// The resize mode is passed as a BSTR rather than an enum, so nothing on the managed side
        /// limits which values can be sent.
        /// </summary>
        [DispId(5636)]
        public virtual extern void setColumnResizeMode([In] int nIndex, [In] [MarshalAs(UnmanagedType.BStr)] string newMode);

        [DispId(5637)]
        public virtual extern void setColumnWidth([In] int nIndex, [In] int nWidth);

        /// <summary>
        /// The returned interface pointer is wrapped as an IWMPPlaylist, so the caller can use it
        /// without any cast.
        /// </summary>
        [DispId(5645)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IWMPPlaylist get_itemPlaylist([In] int nIndex);

        /// <summary>
        /// The members ending in 2 have their own DispIds, 5646 to 5649, and the same signatures as
        /// the ones without the suffix. They are therefore distinct COM calls, not overloads.
        /// </summary>
        [DispId(5646)]
        public virtual extern int getNextSelectedItem2([In] int nStartIndex);

        [DispId(5647)]
        public virtual extern int getNextCheckedItem2([In] int nStartIndex);

        [DispId(5648)]
        public virtual extern void setSelectedState2([In] int nIndex, [In] bool vbSelected);

        [DispId(5649)]
        public virtual extern void setCheckedState2([In] int nIndex, [In] bool vbChecked);
    }
}
