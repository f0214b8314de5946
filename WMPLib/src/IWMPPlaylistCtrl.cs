/*
 * Declares a COM interface for driving a playlist view control. It covers copying with a way to
 * abort, deleting or moving the selected entries, adding the selection to another IWMPPlaylist,
 * walking selected or checked rows from a start index, setting those states per row, and sorting
 * and sizing columns. The runtime forwards each call to the COM object, and a failing HRESULT
 * surfaces as an exception. Four members carry a 2 suffix and repeat the signature of an earlier
 * member under a separate DispId.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Flags 0x1040 mean dual and dispatchable. Declaration order sets the vtable layout, so
    /// inserting or reordering members would shift every later slot.
    /// </summary>
    [Guid("5F9CFD92-8CAD-11D3-9A7E-00C04F8EFB70"), ComImport, TypeLibType((short) 0x1040)]
    public interface IWMPPlaylistCtrl
    {
        [DispId(0x15f7), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void copy();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15f8)]
        void abortCopy();
        [DispId(0x15f9), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void deleteSelected();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15fa)]
        void deleteSelectedFromLibrary();
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x15fc)]
        void moveSelectedUp();
        [DispId(0x15fd), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void moveSelectedDown();
        [DispId(0x15fe), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void addSelectedToPlaylist([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pdispPlaylist);
        [DispId(0x15ff), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int getNextSelectedItem([In] int nStartIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1600)]
        int getNextCheckedItem([In] int nStartIndex);
        /// <summary>
        /// In COM interop a bool parameter marshals as VARIANT_BOOL by default, which matches the
        /// vb prefix on the name.
        /// </summary>
        [DispId(0x1601), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setSelectedState([In] int nIndex, [In] bool vbSelected);
        [DispId(0x1602), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setCheckedState([In] int nIndex, [In] bool vbChecked);
        [DispId(0x1603), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void sortColumn([In] int nIndex);
        /// <summary>
        /// The resize mode crosses as a BSTR; which strings are accepted is decided by the COM
        /// object, not by this declaration.
        /// </summary>
        [DispId(0x1604), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setColumnResizeMode([In] int nIndex, [In, MarshalAs(UnmanagedType.BStr)] string newMode);
        [DispId(0x1605), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setColumnWidth([In] int nIndex, [In] int nWidth);
        /// <summary>
        /// SpecialName together with the get_ prefix marks this as a parameterized property getter
        /// that returns the playlist for the row at nIndex.
        /// </summary>
        [DispId(0x160d), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName][return: MarshalAs(UnmanagedType.Interface)]
        IWMPPlaylist get_itemPlaylist([In] int nIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x160e)]
        int getNextSelectedItem2([In] int nStartIndex);
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x160f)]
        int getNextCheckedItem2([In] int nStartIndex);
        [DispId(0x1610), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setSelectedState2([In] int nIndex, [In] bool vbSelected);
        [DispId(0x1611), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setCheckedState2([In] int nIndex, [In] bool vbChecked);
    }
}
