using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// A ComImport interface gets vtable slots only from its own declarations, so the IWMPCore
    /// members are declared again here in the same order.
    /// </summary>
    [Guid("BC17E5B7-7561-4C18-BB90-17D485775659")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IWMPCore2 : IWMPCore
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
