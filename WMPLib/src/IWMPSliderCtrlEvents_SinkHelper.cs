/*
 * Receives slider control events through IWMPSliderCtrlEvents and forwards each one to its
 * matching delegate field, doing nothing when that field is null.
 */
namespace WMPLib {
  using System.Runtime.InteropServices;
  using System.Runtime.CompilerServices;
  /// SinkHelper class for handling events coming from a COM object
  [ClassInterface(ClassInterfaceType.None)]
  internal sealed class IWMPSliderCtrlEvents_SinkHelper : IWMPSliderCtrlEvents {  
    /// <summary>
    /// Set to zero by the constructor; nothing in this class reads it afterwards.
    /// </summary>
    public int m_dwCookie;
    public  IWMPSliderCtrlEvents_onpositionchangeEventHandler m_onpositionchangeDelegate;
    
    public void onpositionchange() { 
      // Checking for null lets the event arrive with no subscriber without throwing.
      if ((m_onpositionchangeDelegate != null)) {
        m_onpositionchangeDelegate();
      }
    }
    public  IWMPSliderCtrlEvents_ondragendEventHandler m_ondragendDelegate;
    
    public void ondragend() { 
      if ((m_ondragendDelegate != null)) {
        m_ondragendDelegate();
      }
    }
    public  IWMPSliderCtrlEvents_ondragbeginEventHandler m_ondragbeginDelegate;
    
    public void ondragbegin() { 
      if ((m_ondragbeginDelegate != null)) {
        m_ondragbeginDelegate();
      }
    }
    /// <summary>
    /// Every handler starts null, so events are ignored until a delegate is assigned.
    /// </summary>
    internal IWMPSliderCtrlEvents_SinkHelper() {
      m_dwCookie = 0;
      m_onpositionchangeDelegate = null;
      m_ondragendDelegate = null;
      m_ondragbeginDelegate = null;
    }
  }
}
