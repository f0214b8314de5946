using System;
using System.Runtime.InteropServices;

namespace WMPLib
{
    /// <summary>
    /// Also exposes events; the ComSourceInterfaces string is double-NUL terminated as the
    /// attribute requires.
    /// </summary>
    [ComImport]
    [Guid("09AEFF11-69EF-11D3-BD4D-00C04F6EA5AE")]
    [ClassInterface(ClassInterfaceType.None)]
    [TypeLibType(TypeLibTypeFlags.FCanCreate)]
    [ComSourceInterfaces("WMPLib.IWMPRegionalButtonEvents\0\0")]
    public class WMPRegionalButtonClass : IWMPRegionalButton, WMPRegionalButton, IWMPRegionalButtonEvents_Event
    {
        /// <summary>
        /// Has no managed body; the dispatch ID must match the COM type library, or late-bound
        /// calls will not reach this member.
        /// </summary>
        [DispId(5344)]
        public virtual extern void click();
        /// <summary>
        /// None of these events has a managed delegate field. Adding or removing a handler is wired
        /// to the COM event source named in ComSourceInterfaces.
        /// </summary>
        public virtual extern event IWMPRegionalButtonEvents_onblurEventHandler onblur;
        public virtual extern event IWMPRegionalButtonEvents_onclickEventHandler onclick;
        public virtual extern event IWMPRegionalButtonEvents_ondblclickEventHandler ondblclick;
        public virtual extern event IWMPRegionalButtonEvents_onfocusEventHandler onfocus;
        public virtual extern event IWMPRegionalButtonEvents_onkeydownEventHandler onkeydown;
        public virtual extern event IWMPRegionalButtonEvents_onkeypressEventHandler onkeypress;
        public virtual extern event IWMPRegionalButtonEvents_onkeyupEventHandler onkeyup;
        public virtual extern event IWMPRegionalButtonEvents_onmousedownEventHandler onmousedown;
        public virtual extern event IWMPRegionalButtonEvents_onmousemoveEventHandler onmousemove;
        public virtual extern event IWMPRegionalButtonEvents_onmouseoutEventHandler onmouseout;
        public virtual extern event IWMPRegionalButtonEvents_onmouseoverEventHandler onmouseover;
        public virtual extern event IWMPRegionalButtonEvents_onmouseupEventHandler onmouseup;
    }
}
