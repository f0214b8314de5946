/*
 * Declares a COM interface with a read-only int-indexed accessor that returns an
 * IWMPMediaInternalProxy for each position, fetched through the runtime's COM call path.
 */
namespace WMPLib
{
    using System;
    using System.Runtime.CompilerServices;
    using System.Runtime.InteropServices;

    [Guid("21C6F94A-89B3-486F-BBAB-28477D56B7F3"), ComImport, TypeLibType((short) 0x1040)]
    public interface IWMPPlaylistInternalProxy
    {
        [DispId(0x60020000)]
        IWMPMediaInternalProxy this[[In] int lIndex] { [return: MarshalAs(UnmanagedType.Interface)][DispId(0x60020000), MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)] get; }
    }
}
