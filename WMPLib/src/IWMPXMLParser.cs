/*
 * Declares the managed view of a COM interface for an XML parser that is itself an element. A
 * ComImport interface does not take its base's slots into its own vtable. For that reason the
 * IWMPXMLElement members are repeated first, in the same order, and the parser's own methods
 * follow them. The parser reads XML from a string, a named file or a component stream, and writes
 * it back to a string or a file. It can also build new elements and attributes, and it exposes
 * processing instructions, source lines and a parse error object.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    /// <summary>
    /// Inheriting IWMPXMLElement lets a parser be passed where an element is expected, but the call
    /// slots come only from the members declared here.
    /// </summary>
    [Guid("D21C0431-07CD-11D3-BD3F-00C04F6EA5AE"), InterfaceType(ComInterfaceType.InterfaceIsDual), ComImport]
    public interface IWMPXMLParser : IWMPXMLElement {
        /// <summary>
        /// These declarations hide the inherited ones with the same signature. Their order must
        /// match IWMPXMLElement exactly, since a mismatch would send each call to the wrong native
        /// slot.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_name();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_name([In] ref ushort pVal);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CompareName([In] ref ushort pwszCompareName);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetElement([In] int nIndex, [MarshalAs(UnmanagedType.Interface)] ref IWMPXMLElement ppElement);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveElement([In] int nIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddElement([In, MarshalAs(UnmanagedType.Interface)] IWMPXMLElement pElement);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InsertElement([In] int nIndex, [In, MarshalAs(UnmanagedType.Interface)] IWMPXMLElement pElement);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetAttribute([In] int nIndex, [MarshalAs(UnmanagedType.Interface)] ref IWMPXMLAttribute ppAttribute);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetNamedAttribute(ref ushort pwszName, [MarshalAs(UnmanagedType.Interface)] ref IWMPXMLAttribute ppAttribute);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetNamedAttributeIndex(ref ushort pwszName, ref int pnIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void RemoveAttribute([In] int nIndex);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void AddAttribute([In, MarshalAs(UnmanagedType.Interface)] IWMPXMLAttribute pAttribute);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void InsertAttribute([In] int nIndex, [In, MarshalAs(UnmanagedType.Interface)] IWMPXMLAttribute pAttribute);

        /// <summary>
        /// The parser's own members start here, after the element slots. GetPI fills both ref
        /// strings with the target and text of the processing instruction at nIndex, and GetNamedPI
        /// looks one up by its target.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetPI([In] int nIndex, [MarshalAs(UnmanagedType.BStr)] ref string pbstrPITarget, [MarshalAs(UnmanagedType.BStr)] ref string pbstrPIText);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetNamedPI([In, MarshalAs(UnmanagedType.BStr)] string bstrPITarget, [MarshalAs(UnmanagedType.BStr)] ref string pbstrPIText);

        /// <summary>
        /// CreateElement and CreateAttribute take the name as a managed string marshalled as a BSTR
        /// and hand the new object back through a ref parameter.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CreateElement([In, MarshalAs(UnmanagedType.BStr)] string bstrTagName, [MarshalAs(UnmanagedType.Interface)] ref IWMPXMLElement ppElement);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void CreateAttribute([In, MarshalAs(UnmanagedType.BStr)] string bstrName, [MarshalAs(UnmanagedType.Interface)] ref IWMPXMLAttribute ppAttribute);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void GetParseError([MarshalAs(UnmanagedType.Interface)] ref IWMPXMLParseError ppParseError);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void getLine([In] int nIndex, [MarshalAs(UnmanagedType.BStr)] ref string pbstrLine);

        /// <summary>
        /// ParseData, ParseFile and ParseStream are the three inputs, and the stream is passed as
        /// the WMPComponentStream interface.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ParseData([In, MarshalAs(UnmanagedType.BStr)] string bstrData);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ParseFile([In, MarshalAs(UnmanagedType.BStr)] string bstrFilename);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void ParseStream([In, MarshalAs(UnmanagedType.Interface)] WMPComponentStream pStream);

        /// <summary>
        /// SaveData is marked In and Out, so the string is marshalled to the native side and the
        /// BSTR it returns replaces the caller's string.
        /// </summary>
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SaveData([In, Out, MarshalAs(UnmanagedType.BStr)] ref string pbstrData);

        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void SaveFile([In, MarshalAs(UnmanagedType.BStr)] string bstrFilename);
    }
}
