using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// This interface is IUnknown only, so the declaration order is the vtable order. Both ref
    /// parameters carry a value in as well as the result out, so pass null and read the variable
    /// after the call.
    /// </summary>
    [Guid("5E83400B-7B6A-4cae-855E-CB5AF5329A24")]
    [InterfaceType((short)1)]
    [TypeLibType((short)0x100)]
    [ComImport]
    public interface IWMPCoreExternal
    {
        //
        // Summary:
        //     If you are using a WMPLib.WindowsMediaPlayer object, you can call any of the
        //     owner's member functions by calling this method which returns its IWMPPlayerApplication
        //     object.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetPlayerApplicationObject([MarshalAs(UnmanagedType.Interface)] ref IWMPPlayerApplication ppIWMPPlayerApplication);
        //
        // Summary:
        //     Gets the root Media object of the currenlty open media.
        //
        // Parameters:
        //   ppMedia:
        //     A root Media object of the currenlty open media.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetRootPlaylistMedia([MarshalAs(UnmanagedType.Interface)] ref IWMPMedia ppMedia);
        //
        // Summary:
        //     When this method is used, the currently open media can shift from a higher to
        //     a lower bit rate.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void AdjustMBRLevel(int iDirection);
    }
}
