/*
 * Declares the managed view of a COM interface for an XML element node, covering its name, its
 * child elements and its attributes. Each child and each attribute is addressed by an int index.
 * Lookups hand their result back through a ref parameter, so the caller's variable is overwritten
 * with the interface the native side supplies. IWMPXMLParser repeats these members in the same
 * order, so the two declarations must change together.
 */
namespace WMPLib {
    using System;
    using System.Security;
    using System.Runtime.InteropServices;
    using System.Runtime.CompilerServices;
    
    
    [InterfaceType(ComInterfaceType.InterfaceIsDual), Guid("7978BD41-07D2-11D3-BD3F-00C04F6EA5AE"), ComImport]
    public interface IWMPXMLElement {
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        [return: MarshalAs(UnmanagedType.BStr)]
        string get_name();
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        void set_name([In] ref ushort pVal);
        
        [MethodImpl(MethodImplOptions.InternalCall, MethodCodeType=MethodCodeType.Runtime)]
        int CompareName([In] ref ushort pwszCompareName);
        
        /// <summary>
        /// GetElement and GetAttribute take the index by value and return the found object through
        /// ppElement or ppAttribute by reference. A failing native call comes back as an exception
        /// rather than a status code.
        /// </summary>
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
        
        /// <summary>
        /// The named lookups pass the name as a reference to a 16-bit value. GetNamedAttributeIndex
        /// writes the found position into pnIndex.
        /// </summary>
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
    }
}
