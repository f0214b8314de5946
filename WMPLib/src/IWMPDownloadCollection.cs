using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// Item and startDownload return IWMPDownloadItem as interface pointers wrapped for managed
    /// use. Any failing HRESULT is thrown as a COMException.
    /// </summary>
    [Guid("7AAA2D24-B37A-4E11-82C1-E071246463A4")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IWMPDownloadCollection
    {
        //
        // Summary:
        //     The unique ID of the IWMPDownloadCollection object.
        [DispId(1201)]
        int id
        {
            // Only a getter is declared, so id cannot be assigned through this interface.
            [DispId(1201)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        //
        // Summary:
        //     The number of items in the collection.
        [DispId(1202)]
        int count
        {
            // Each read of count is a separate call into the player, not a cached value.
            [DispId(1202)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
        }

        //
        // Summary:
        //     Gets a specific download item from the collection.
        //
        // Parameters:
        //   lItem:
        //     The index of the item to retrieve.
        //
        // Returns:
        //     An IWMPDownloadItem object from the collection.
        [DispId(1203)]
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        IWMPDownloadItem Item([In] int lItem);
        //
        // Summary:
        //     Initiates a download of a specified media file.
        //
        // Parameters:
        //   bstrSourceURL:
        //     The URL of the file to download.
        //
        //   bstrType:
        //     A hint of the file type of the download.
        //
        // Returns:
        //     An IWMPDownloadItem object for the download.
        [return: MarshalAs(UnmanagedType.Interface)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        [DispId(1204)]
        IWMPDownloadItem startDownload([In] [MarshalAs(UnmanagedType.BStr)] string bstrSourceURL, [In] [MarshalAs(UnmanagedType.BStr)] string bstrType);
    }
}
