/*
 * Wraps a COM menu control whose items are addressed by integer IDs that the caller passes in, not
 * by position. All members are extern and are forwarded to the COM object.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("BAB3768B-8883-4AEC-9F9B-E14C947913EF")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPMenuCtrlClass : IWMPMenuCtrl, WMPMenuCtrl
    {
        [DispId(6309)]
        public virtual extern void showEx([In] int nID);

        [DispId(6301)]
        public virtual extern void deleteAllItems();

        [DispId(6302)]
        public virtual extern void appendItem([In] int nID, [In] [MarshalAs(UnmanagedType.BStr)] string bstrItem);

        [DispId(6303)]
        public virtual extern void appendSeparator();

        [DispId(6304)]
        public virtual extern void enableItem([In] int nID, [In] bool newVal);

        [DispId(6305)]
        public virtual extern void checkItem([In] int nID, [In] bool newVal);

        [DispId(6306)]
        public virtual extern void checkRadioItem([In] int nID, [In] bool newVal);

        /// <summary>
        /// show returns an int, while showEx takes an ID and returns nothing. Both are plain
        /// forwards whose results are decided entirely on the COM side.
        /// </summary>
        [DispId(6308)]
        public virtual extern int show();
    }
}
