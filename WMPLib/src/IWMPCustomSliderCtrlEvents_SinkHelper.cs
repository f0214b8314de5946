/*
 * Receives the three slider events through the IWMPCustomSliderCtrlEvents interface and forwards
 * each one to its matching delegate field; a null field turns that event into a silent no-op.
 */
namespace WMPLib
{
    /// <summary>
    /// With ClassInterfaceType.None, COM interop generates no class interface, so callers reach
    /// this object only through the interfaces it implements.
    /// </summary>
    [System.Runtime.InteropServices.ClassInterfaceAttribute(System.Runtime.InteropServices.ClassInterfaceType.None)]
    internal sealed class IWMPCustomSliderCtrlEvents_SinkHelper : global::WMPLib.IWMPCustomSliderCtrlEvents
    {
        public IWMPCustomSliderCtrlEvents_onpositionchangeEventHandler m_onpositionchangeDelegate;
        public IWMPCustomSliderCtrlEvents_ondragendEventHandler m_ondragendDelegate;
        public IWMPCustomSliderCtrlEvents_ondragbeginEventHandler m_ondragbeginDelegate;
        public int m_dwCookie;
        public void onpositionchange()
        {
            // The null check lets an event arrive before any handler is attached without throwing.
            if ((this.m_onpositionchangeDelegate != null))
            {
                this.m_onpositionchangeDelegate();
            }
        }
        public void ondragend()
        {
            if ((this.m_ondragendDelegate != null))
            {
                this.m_ondragendDelegate();
            }
        }
        public void ondragbegin()
        {
            if ((this.m_ondragbeginDelegate != null))
            {
                this.m_ondragbeginDelegate();
            }
        }
        /// <summary>
        /// All fields start cleared, so no event is forwarded until a delegate is assigned.
        /// </summary>
        internal IWMPCustomSliderCtrlEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_onpositionchangeDelegate = null;
            this.m_ondragendDelegate = null;
            this.m_ondragbeginDelegate = null;
        }
    }
}
