using System;
using System.Security;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// InterfaceType 2 makes this a dispinterface. The player raises events through
    /// IDispatch::Invoke with DispIds 5020 to 5022, so those numbers, not the member order, bind
    /// each handler.
    /// </summary>
    [Guid("95F45AA4-ED0A-11D2-BA67-0000F80855E6")]
    [InterfaceType((short)2)]
    [TypeLibType((short)0x1000)]
    [ComImport]
    public interface IWMPCustomSliderCtrlEvents
    {
        //
        // Summary:
        //     Occurs when dragging of the slider bar has started.
        [DispId(5020)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void ondragbegin();
        //
        // Summary:
        //     Occurs when dragging of the slider bar has ended.
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        [DispId(5021)]
        void ondragend();
        //
        // Summary:
        //     Occurs when the position of the slider bar has been changed.
        [DispId(5022)]
        [MethodImpl(MethodImplOptions.PreserveSig | MethodImplOptions.InternalCall)]
        void onpositionchange();
    }

    /// <summary>
    /// Handler signatures for the slider's three events, called by IWMPCustomSliderCtrlEvents_SinkHelper.
    /// </summary>
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_ondragbeginEventHandler();
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_ondragendEventHandler();
    [ComVisible(false)]
    public delegate void IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler();
}
