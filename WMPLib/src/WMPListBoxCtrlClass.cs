/*
 * Wraps a COM list-box control so managed code can create it with new and call it. Every member is
 * extern, so each call is forwarded to the COM object instead of running managed code. Strings
 * cross the boundary as BSTRs and positions cross as plain ints.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("FC1880CF-83B9-43A7-A066-C44CE8C82583")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPListBoxCtrlClass : IWMPListBoxCtrl, WMPListBoxCtrl
    {
        /// <summary>
        /// Each DispId fixes the dispatch identifier used for late-bound calls, so changing one
        /// points those calls at whatever member owns the new number.
        /// </summary>
        [DispId(6123)]
        public virtual extern void show();

        [DispId(6124)]
        public virtual extern void dismiss();

        /// <summary>
        /// The marshaller converts the returned BSTR into a managed string.
        /// </summary>
        [DispId(6111)]
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getItem([In] int nPos);

        [DispId(6112)]
        public virtual extern void insertItem([In] int nPos, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6113)]
        public virtual extern void appendItem([In] [MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6114)]
        public virtual extern void replaceItem([In] int nPos, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6115)]
        public virtual extern void deleteItem([In] int nPos);

        [DispId(6116)]
        public virtual extern void deleteAll();

        [DispId(6117)]
        public virtual extern int findItem([In] int nStartIndex, [In] [MarshalAs(UnmanagedType.BStr)] string newVal);

        [DispId(6118)]
        public virtual extern int getNextSelectedItem([In] int nStartIndex);

        /// <summary>
        /// With no MarshalAs, this bool parameter uses the COM default, which is VARIANT_BOOL.
        /// </summary>
        [DispId(6122)]
        public virtual extern void setSelectedState([In] int nPos, [In] bool vbSelected);
    }
}
