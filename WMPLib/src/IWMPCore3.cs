using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// The base members are repeated first so the vtable order continues that of IWMPCore2, and
    /// newPlaylist and newMedia come after them. Both return interface pointers that are wrapped
    /// for managed use, and the wrapper holds a reference on the player object until it is released
    /// or collected.
    /// </summary>
    [Guid("7587C667-628F-499F-88E7-6A6F4E888464")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IWMPCore3 : IWMPCore2
    {
        //
        // Summary:
        //     Closes the current media sources.
        [DispId(3)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void close();

        //
        // Summary:
        //     Launches a Web page.
        //
        // Parameters:
        //   bstrURL:
        //     The URL to open in the player.
        [DispId(12)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        void launchURL([MarshalAs(UnmanagedType.BStr)] string bstrURL);

        //
        // Summary:
        //     Returns a new playlist object.
        //
        // Parameters:
        //   bstrName:
        //     The name of the new playlist.
        //
        //   bstrURL:
        //     URL of the playlist being created. If you only want to create an in-memory playlist,
        //     just set this to an empty string.
        //
        //
        // Returns:
        //     The new playlist object.
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(41)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        IWMPPlaylist newPlaylist([In] [MarshalAs(UnmanagedType.BStr)] string bstrName, [In] [MarshalAs(UnmanagedType.BStr)] string bstrURL);
        //
        // Summary:
        //     Returns a new Media object.
        //
        // Parameters:
        //   bstrURL:
        //     The URL of the file being worked with.
        //
        // Returns:
        //     The new item object.
        [return: MarshalAs(UnmanagedType.Interface)]
        [DispId(42)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        IWMPMedia newMedia([MarshalAs(UnmanagedType.BStr), In] string bstrURL);
    }
}
