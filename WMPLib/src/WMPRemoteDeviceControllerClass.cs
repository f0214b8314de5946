/*
 * Wraps a COM device controller whose members are all extern and forwarded to the COM object.
 * Devices are passed and returned as IDispatch objects typed as object.
 */
using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    [ComImport]
    [Guid("B36E7B0B-4596-40EA-883D-57C17E8EE944")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    public class WMPRemoteDeviceControllerClass : IWMPRemoteDeviceController, WMPRemoteDeviceController
    {
        [DispId(10101)]
        public virtual extern void FindServiceProviders([In] [MarshalAs(UnmanagedType.BStr)] string bstrServiceURN);

        /// <summary>
        /// The callback is taken as an IDispatch object, so any object the marshaller can expose
        /// through IDispatch can be registered.
        /// </summary>
        [DispId(10102)]
        public virtual extern void RegisterDeviceSwitch([In] [MarshalAs(UnmanagedType.IDispatch)] object pdispJScriptFunction);

        [DispId(10103)]
        public virtual extern void SyncDeviceList();

        [DispId(10105)]
        [return: MarshalAs(UnmanagedType.IDispatch)]
        public virtual extern object GetDevice([In] int lIndex);

        [DispId(10107)]
        public virtual extern void SwitchUIToMatchDevice([In] [MarshalAs(UnmanagedType.IDispatch)] object pdispDevice);
    }
}
