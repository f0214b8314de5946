using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// InterfaceType 1 means IUnknown only. Calls go through the vtable in declaration order and
    /// carry no DispIds, so reordering the members breaks every call. The bool in IsPending has no
    /// MarshalAs, so in a COM interface it crosses as VARIANT_BOOL.
    /// </summary>
    [Guid("95E842ED-26F1-11D4-B1B0-00C04F79FAA6")]
    [InterfaceType((short)1)]
    [TypeLibType((short)0x100)]
    [ComImport]
    public interface IWMPCoreActionPendingHelper
    {
        //
        // Summary:
        //     This item was added for future use. It is currently not supported.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void EnterPending();

        //
        // Summary:
        //     This item was added for future use. It is currently not supported.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void ExitPending();

        //
        // Summary:
        //     This item was added for future use. It is currently not supported.
        //
        // Parameters:
        //   pvarfPending:
        //     This item was added for future use. It is currently not supported.
        //     Not implemented
        [MethodImpl(MethodImplOptions.InternalCall)]
        void IsPending(out bool pvarfPending);
        //
        // Summary:
        //     This item was added for future use. It is currently not supported.
        //
        // Parameters:
        //   peaction:
        //     This item was added for future use. It is currently not supported.
        //     Not implemented
        [MethodImpl(MethodImplOptions.InternalCall)]
        void GetPendingAction(out EPendingAction peaction);
        //
        // Summary:
        //     This item was added for future use. It is currently not supported.
        [MethodImpl(MethodImplOptions.InternalCall)]
        void SetPendingAction([In] EPendingAction eaction);
    }
}
