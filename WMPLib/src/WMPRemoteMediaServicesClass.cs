/*
 * Wraps a COM object whose three methods return their results only through out parameters: strings
 * come back as BSTRs and the scriptable object as IDispatch.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("DF333473-2CF7-4BE2-907F-9AAD5661364F")]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ClassInterface(ClassInterfaceType.None)]
    public class WMPRemoteMediaServicesClass : IWMPRemoteMediaServices, WMPRemoteMediaServices
    {
        public virtual extern void GetServiceType([MarshalAs(UnmanagedType.BStr)] out string pbstrType);

        public virtual extern void GetApplicationName([MarshalAs(UnmanagedType.BStr)] out string pbstrName);

        /// <summary>
        /// A single call fills both the name and the object.
        /// </summary>
        public virtual extern void GetScriptableObject([MarshalAs(UnmanagedType.BStr)] out string pbstrName, [MarshalAs(UnmanagedType.IDispatch)] out object ppDispatch);
    }
}
