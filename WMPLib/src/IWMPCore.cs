using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// This is a dual interface (0x1040). With no PreserveSig, a failing HRESULT from close or
    /// launchURL is raised as a COMException.
    /// </summary>
    [Guid("D84CCA99-CCE2-11D2-9ECC-0000F8085981")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IWMPCore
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
    }
}
