/*
 * Gives managed code a COM helper that answers lookups about views, effects and their presets, the
 * skin file and two URLs. Every member is extern and is forwarded to the COM object. View and
 * effect names go in as BSTRs and preset positions as ints, and names come back as BSTRs converted
 * to managed strings.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("DA1FB6E8-60B8-49DA-9F94-EA01DF0F6D44")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPNowPlayingHelperClass : IWMPNowPlayingHelperDispatch, WMPNowPlayingHelper
    {
        public virtual extern int get_viewPresetCount([In] [MarshalAs(UnmanagedType.BStr)] string bstrView);

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_viewPresetName([In] [MarshalAs(UnmanagedType.BStr)] string bstrView, [In] int nPresetIndex);

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_effectFriendlyName([In] [MarshalAs(UnmanagedType.BStr)] string bstrEffect);

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string get_effectPresetName([In] [MarshalAs(UnmanagedType.BStr)] string bstrEffect, [In] int nPresetIndex);

        /// <summary>
        /// fSafe is passed as a bool, and the returned view string comes entirely from the COM
        /// object.
        /// </summary>
        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string resolveDisplayView([In] bool fSafe);

        public virtual extern bool isValidDisplayView([In] [MarshalAs(UnmanagedType.BStr)] string bstrView);

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getSkinFile();

        /// <summary>
        /// hasDetailsURL and getDetailsURL are two separate COM calls, and nothing here links the
        /// boolean to the string, so callers must pair them themselves.
        /// </summary>
        public virtual extern bool hasDetailsURL();

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getDetailsURL();

        /// <summary>
        /// Pairs with getEditURL in the same way hasDetailsURL pairs with getDetailsURL.
        /// </summary>
        public virtual extern bool hasEditURL();

        [return: MarshalAs(UnmanagedType.BStr)]
        public virtual extern string getEditURL();
    }
}
