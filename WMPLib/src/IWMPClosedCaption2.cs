using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// TypeLibType 0x1040 is 0x1000 (dispatchable) plus 0x40 (dual). The player can be called
    /// through IDispatch by these DispIds or through the vtable in declaration order, so neither
    /// the DispIds nor the member order may change. No member uses PreserveSig, so a failing
    /// HRESULT is thrown as a COMException.
    /// </summary>
    [Guid("350BA78B-6BC8-4113-A5F5-312056934EB6")]
    [TypeLibType((short)0x1040)]
    [ComImport]
    public interface IWMPClosedCaption2 : IWMPClosedCaption
    {
        //
        // Summary:
        //     Gets or sets a string identifying the Microsoft Synchronized Accessible Media
        //     Interchange (SAMI) style of the closed caption being displayed.
        //
        // Returns:
        //     Returns a string that is a valid SAMI style name.
        [DispId(951)]
        string SAMIStyle
        {
            // The returned BSTR is turned into a managed string by the marshaler, which also frees
            // the native copy.
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(951)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The value is passed in only, as a BSTR built for the call. A null string crosses as
            // a null BSTR.
            [DispId(951)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        //
        // Summary:
        //     Gets or sets a string identifying the Microsoft Synchronized Accessible Media
        //     Interchange (SAMI) language of the closed caption being displayed.
        //
        // Returns:
        //     Returns a string that is a valid language name.
        [DispId(952)]
        string SAMILang
        {
            // The getter and setter share DispId 952 with the property, as a COM property get and
            // put pair does.
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(952)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            // The same in-only BSTR rule as the SAMIStyle setter applies here.
            [DispId(952)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        //
        // Summary:
        //     Gets or sets a string identifying the Microsoft Synchronized Accessible Media
        //     Interchange (SAMI) file of the closed caption being displayed.
        //
        // Returns:
        //     Returns a string identifying the SAMI file.
        [DispId(953)]
        string SAMIFileName
        {
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(953)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(953)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        //
        // Summary:
        //     Gets or sets the captioning-id of the closed caption that is being displayed.
        //
        // Returns:
        //     Returns a string identifying the caption.
        [DispId(954)]
        string captioningId
        {
            // captioningId follows the same BSTR rules as the SAMI properties above.
            [return: MarshalAs(UnmanagedType.BStr)]
            [DispId(954)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            get;
            [DispId(954)]
            [param: In]
            [param: MarshalAs(UnmanagedType.BStr)]
            [MethodImpl(MethodImplOptions.InternalCall)]
            set;
        }

        //
        // Summary:
        //     Gets the language name of the Microsoft Synchronized Accessible Media Interchange
        //     (SAMI) closed caption at the specified index.
        //
        // Parameters:
        //   nIndex:
        //     The index of the closed caption.
        //
        //
        // Returns:
        //     Returns the language name of the Microsoft Synchronized Accessible Media Interchange
        //     (SAMI) closed caption at the specified index.
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(956)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string getSAMILangName([In] int nIndex);

        //
        // Summary:
        //     Gets the style name of the Microsoft Synchronized Accessible Media Interchange
        //     (SAMI) closed caption at the specified index.
        //
        // Parameters:
        //   nIndex:
        //     The index of the closed caption.
        //
        //
        // Returns:
        //     Returns the style name of the Microsoft Synchronized Accessible Media Interchange
        //     (SAMI) closed caption at the specified index.
        [return: MarshalAs(UnmanagedType.BStr)]
        [DispId(958)]
        [MethodImpl(MethodImplOptions.InternalCall)]
        string getSAMIStyleName([In] int nIndex);
    }
}
