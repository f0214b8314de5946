/*
 * Declares a COM interface for a playlist: indexed access to media items, named string attributes,
 * an identity test against another playlist, and edits that clear, insert, append, remove and
 * reorder items. Because the interface is ComImport, each call goes through the runtime's COM
 * stubs to the underlying object. A failing HRESULT comes back as an exception rather than a
 * return code.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    /// <summary>
    /// Flags 0x1040 mark the interface dual and dispatchable, so it can be called through the
    /// vtable or by DispId. Declaration order fixes the vtable slots, so the members must stay in
    /// this order.
    /// </summary>
    [Guid("D5F0F4F1-130C-11D3-B14E-00C04F79FAA6"), TypeLibType((short) 0x1040), ComImport]
    public interface IWMPPlaylist
    {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName, DispId(0xd4)][return: MarshalAs(UnmanagedType.Interface)]
        IWMPMedia get_Item([In] int lIndex);
        [DispId(0xcb), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)]
        string getItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrName);
        [DispId(0xcc), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void setItemInfo([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [In, MarshalAs(UnmanagedType.BStr)] string bstrValue);
        [DispId(0xd5), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), SpecialName]
        bool get_isIdentical([In, MarshalAs(UnmanagedType.Interface)] IWMPPlaylist pIWMPPlaylist);
        [DispId(0xcd), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void clear();
        [DispId(0xce), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void insertItem([In] int lIndex, [In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        [DispId(0xcf), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void appendItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        [DispId(0xd0), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void removeItem([In, MarshalAs(UnmanagedType.Interface)] IWMPMedia pIWMPMedia);
        [DispId(0xd1), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void moveItem([In] int lIndexOld, [In] int lIndexNew);
    }
}
