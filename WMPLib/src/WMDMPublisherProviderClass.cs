/*
 * Declares a creatable COM class whose constructor creates the native object for the Guid. It
 * offers publisher enumeration and publisher creation through the IWMPPublisherProvider interface.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    [ComImport, TypeLibType(TypeLibTypeFlags.FCanCreate), Guid("F6402585-08FB-498E-877D-2D8EDF05219F"), ClassInterface(ClassInterfaceType.None)]
    public class WMDMPublisherProviderClass : IWMPPublisherProvider, WMDMPublisherProvider {
        /// <summary>
        /// nObjects is a count, while ppUnk is a single object passed by reference and marshalled
        /// as IUnknown, so the native side gets the address of one interface pointer.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        public virtual extern void SetObjects([In] uint nObjects, [In, MarshalAs(UnmanagedType.IUnknown)] ref object ppUnk);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IWMPEnumPublisher EnumPublishers();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.Interface)]
        public virtual extern IWMPPublisher CreatePublisher([In] ref ushort pwszCanonicalName);
    }
}
