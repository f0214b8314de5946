/*
 * Declares the managed view of a COM interface for an XML attribute. Its name and value are read
 * as BSTRs, which the marshaller turns into managed strings. The setters and CompareName take a
 * 16-bit value by reference, so the native side receives its address. LineNumber and LineColumn
 * are read-only properties.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [InterfaceType(ComInterfaceType.InterfaceIsDual), Guid("02766431-07E1-11D3-BD3F-00C04F6EA5AE"), ComImport]
    public interface IWMPXMLAttribute {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_name();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_name([In] ref ushort pVal);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_value();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_value([In] ref ushort pVal);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CompareName([In] ref ushort pwszCompareName);
        
        /// <summary>
        /// IDispatch callers use these DispId values to reach the properties by late binding, while
        /// vtable callers rely on declaration order instead.
        /// </summary>
        [DispId(0x60010005)]
        int LineNumber {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        [DispId(0x60010006)]
        int LineColumn {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
    }
}
