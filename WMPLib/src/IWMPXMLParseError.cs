/*
 * Declares a read-only COM interface describing an XML parse failure. The error text and the
 * source line come back as BSTRs converted to managed strings, and the line number and column come
 * back as ints. IWMPXMLParser.GetParseError hands out an instance of it through a ref parameter.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [Guid("C51550A1-07E1-11D3-BD3F-00C04F6EA5AE"), InterfaceType(ComInterfaceType.InterfaceIsDual), ComImport]
    public interface IWMPXMLParseError {
        /// <summary>
        /// Each property carries a DispId so IDispatch callers can reach it by id, and
        /// errorDescription keeps its lower-case name as declared.
        /// </summary>
        [DispId(0x60010000)]
        string ErrorText {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(0x60010001)]
        string SourceLine {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
        
        [DispId(0x60010002)]
        int LineNumber {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        [DispId(0x60010003)]
        int LineColumn {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            get;
        }
        
        [DispId(0x60010004)]
        string errorDescription {
            [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
            [return: MarshalAs(UnmanagedType.BStr)]
            get;
        }
    }
}
