/*
 * Declares the regional button's twelve events, from onblur to onmouseup, each typed by its own
 * IWMPRegionalButtonEvents_ delegate named after the event. Subscribers attach handlers with +=
 * through this interface, and an implementing class decides when each event fires.
 */
namespace WMPLib
{
    /// <summary>
    /// The regional button's events on the managed side, one per handler signature of
    /// RegionalButtonDelegatesAndSettings.cs; WMPRegionalButtonClass raises them.
    /// </summary>
    public interface IWMPRegionalButtonEvents_Event
    {
        /// <summary>
        /// As interface events they carry no storage: the implementing class supplies the add and
        /// remove accessors and keeps the handler list.
        /// </summary>
        event IWMPRegionalButtonEvents_onblurEventHandler onblur;
        event IWMPRegionalButtonEvents_onclickEventHandler onclick;
        event IWMPRegionalButtonEvents_ondblclickEventHandler ondblclick;
        event IWMPRegionalButtonEvents_onfocusEventHandler onfocus;
        event IWMPRegionalButtonEvents_onkeydownEventHandler onkeydown;
        event IWMPRegionalButtonEvents_onkeypressEventHandler onkeypress;
        event IWMPRegionalButtonEvents_onkeyupEventHandler onkeyup;
        event IWMPRegionalButtonEvents_onmousedownEventHandler onmousedown;
        event IWMPRegionalButtonEvents_onmousemoveEventHandler onmousemove;
        event IWMPRegionalButtonEvents_onmouseoutEventHandler onmouseout;
        event IWMPRegionalButtonEvents_onmouseoverEventHandler onmouseover;
        event IWMPRegionalButtonEvents_onmouseupEventHandler onmouseup;
    }
}
