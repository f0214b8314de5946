/*
 * Wraps a COM host that gets and sets properties by name. Values cross as VARIANTs, because object
 * parameters marked UnmanagedType.Struct are marshalled that way.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("AA1AC37B-49A8-4B41-AF69-B0176C5FFC33")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPPluginUIHostClass : IWMPPluginUIHost, WMPPluginUIHost
    {
        [DispId(6203)]
        [return: MarshalAs(UnmanagedType.Struct)]
        public virtual extern object getProperty([In] [MarshalAs(UnmanagedType.BStr)] string bstrName);

        /// <summary>
        /// The managed value passed in must be convertible to a VARIANT for the call to marshal.
        /// </summary>
        [DispId(6204)]
        public virtual extern void setProperty([In] [MarshalAs(UnmanagedType.BStr)] string bstrName, [In] [MarshalAs(UnmanagedType.Struct)] object newVal);
    }
}
