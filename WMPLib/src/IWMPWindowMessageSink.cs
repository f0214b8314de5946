/*
 * Declares a COM dual interface through which a window message is handed on. plRet and pfHandled
 * are passed by reference, so the callee can write values back into the caller's variables.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [Guid("3A0DAA30-908D-4789-BA87-AED879B5C49B"), ComImport, InterfaceType(ComInterfaceType.InterfaceIsDual), TypeLibType(TypeLibTypeFlags.FDual)]
    public interface IWMPWindowMessageSink {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void OnWindowMessage(uint uMsg, [ComAliasName("WMPLib.UINT_PTR")] uint wparam, [ComAliasName("WMPLib.LONG_PTR")] int lParam, [ComAliasName("WMPLib.LONG_PTR")] ref int plRet, ref int pfHandled);
    }
}
