/*
 * Declares a COM interface describing one playlist-control column as four read-write properties: a
 * name, an ID and a resize mode as strings, and a width as an int. Each get or set is a separate
 * COM call made through the runtime.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("63D9D30F-AE4C-4678-8CA8-5720F4FE4419"), TypeLibType((short) 0x1040), ComImport]
    public interface IWMPPlaylistCtrlColumn
    {
        /// <summary>
        /// Getter and setter share one DispId, and IDispatch callers tell them apart by the invoke
        /// kind (property get versus put). The string values cross as BSTRs.
        /// </summary>
        [DispId(0x1626)]
        string columnName { [DispId(0x1626), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x1626), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(0x1627)]
        string columnID { [DispId(0x1627), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)][return: MarshalAs(UnmanagedType.BStr)] get; [DispId(0x1627), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }

        [DispId(0x1628)]
        string columnResizeMode { [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1628)][return: MarshalAs(UnmanagedType.BStr)] get; [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime), DispId(0x1628)] set; }

        [DispId(0x1629)]
        int columnWidth { [DispId(0x1629), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; [DispId(0x1629), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] set; }
    }
}
