/*
 * Receives player event callbacks through the _WMPOCXEvents interface and hands each one to a
 * matching .NET delegate. Every callback method checks its own delegate field; when the field is
 * set, it invokes the delegate with the arguments exactly as received, and when it is null the
 * call returns without effect. The delegate fields and m_dwCookie are public, and inside this
 * class only the constructor writes them, so the code that creates the helper must assign the
 * handlers it wants afterwards. The callbacks share no state, so they can arrive in any order.
 */
using System.Runtime.InteropServices;
using System.Security;
namespace WMPLib{
	/// <summary>
	/// No class interface is generated, so COM callers see this object only through the interfaces
	/// it implements, here _WMPOCXEvents.
	/// </summary>
	[ClassInterface(ClassInterfaceType.None)]
	internal sealed class _WMPOCXEvents_SinkHelper: _WMPOCXEvents {
		/// <summary>
		/// There is one delegate per callback, named after it. A null field means nobody is
		/// listening, and because the fields are public, adding or clearing a handler is a plain
		/// field assignment from outside.
		/// </summary>
		public _WMPOCXEvents_PlayerDockedStateChangeEventHandler m_PlayerDockedStateChangeDelegate;
		public _WMPOCXEvents_SwitchedToControlEventHandler m_SwitchedToControlDelegate;
		public _WMPOCXEvents_SwitchedToPlayerApplicationEventHandler m_SwitchedToPlayerApplicationDelegate;
		public _WMPOCXEvents_DomainChangeEventHandler m_DomainChangeDelegate;
		public _WMPOCXEvents_OpenPlaylistSwitchEventHandler m_OpenPlaylistSwitchDelegate;
		public _WMPOCXEvents_ModeChangeEventHandler m_ModeChangeDelegate;
		public _WMPOCXEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler m_PlaylistCollectionPlaylistSetAsDeletedDelegate;
		public _WMPOCXEvents_PlaylistCollectionPlaylistRemovedEventHandler m_PlaylistCollectionPlaylistRemovedDelegate;
		public _WMPOCXEvents_PlaylistCollectionPlaylistAddedEventHandler m_PlaylistCollectionPlaylistAddedDelegate;
		public _WMPOCXEvents_PlaylistCollectionChangeEventHandler m_PlaylistCollectionChangeDelegate;
		public _WMPOCXEvents_MediaCollectionAttributeStringChangedEventHandler m_MediaCollectionAttributeStringChangedDelegate;
		public _WMPOCXEvents_MediaCollectionAttributeStringRemovedEventHandler m_MediaCollectionAttributeStringRemovedDelegate;
		public _WMPOCXEvents_MediaCollectionAttributeStringAddedEventHandler m_MediaCollectionAttributeStringAddedDelegate;
		public _WMPOCXEvents_MediaCollectionChangeEventHandler m_MediaCollectionChangeDelegate;
		public _WMPOCXEvents_CurrentItemChangeEventHandler m_CurrentItemChangeDelegate;
		public _WMPOCXEvents_CurrentMediaItemAvailableEventHandler m_CurrentMediaItemAvailableDelegate;
		public _WMPOCXEvents_MediaChangeEventHandler m_MediaChangeDelegate;
		public _WMPOCXEvents_CurrentPlaylistItemAvailableEventHandler m_CurrentPlaylistItemAvailableDelegate;
		public _WMPOCXEvents_CurrentPlaylistChangeEventHandler m_CurrentPlaylistChangeDelegate;
		public _WMPOCXEvents_PlaylistChangeEventHandler m_PlaylistChangeDelegate;
		public _WMPOCXEvents_CdromMediaChangeEventHandler m_CdromMediaChangeDelegate;
		public _WMPOCXEvents_DurationUnitChangeEventHandler m_DurationUnitChangeDelegate;
		public _WMPOCXEvents_MarkerHitEventHandler m_MarkerHitDelegate;
		public _WMPOCXEvents_PositionChangeEventHandler m_PositionChangeDelegate;
		public _WMPOCXEvents_EndOfStreamEventHandler m_EndOfStreamDelegate;
		public _WMPOCXEvents_WarningEventHandler m_WarningDelegate;
		public _WMPOCXEvents_MediaErrorEventHandler m_MediaErrorDelegate;
		public _WMPOCXEvents_ErrorEventHandler m_ErrorDelegate;
		public _WMPOCXEvents_BufferingEventHandler m_BufferingDelegate;
		public _WMPOCXEvents_DisconnectEventHandler m_DisconnectDelegate;
		public _WMPOCXEvents_NewStreamEventHandler m_NewStreamDelegate;
		public _WMPOCXEvents_ScriptCommandEventHandler m_ScriptCommandDelegate;
		public _WMPOCXEvents_StatusChangeEventHandler m_StatusChangeDelegate;
		public _WMPOCXEvents_PlayStateChangeEventHandler m_PlayStateChangeDelegate;
		public _WMPOCXEvents_OpenStateChangeEventHandler m_OpenStateChangeDelegate;
		/// <summary>
		/// Set to zero in the constructor; this class never reads or changes it afterwards, so any
		/// other value is put there by outside code.
		/// </summary>
		public int m_dwCookie;
		/// <summary>
		/// This is the pattern every callback below follows: invoke the delegate only if it is set.
		/// If the delegate combines several handlers, they run in order, and an exception from one
		/// skips the rest and propagates out of this method to its caller.
		/// </summary>
		public void PlayerDockedStateChange() {
			if(m_PlayerDockedStateChangeDelegate!=null) {
				m_PlayerDockedStateChangeDelegate();
				}
			}
		public void SwitchedToControl() {
			if(m_SwitchedToControlDelegate!=null) {
				m_SwitchedToControlDelegate();
				}
			}
		public void SwitchedToPlayerApplication() {
			if(m_SwitchedToPlayerApplicationDelegate!=null) {
				m_SwitchedToPlayerApplicationDelegate();
				}
			}
		/// <summary>
		/// The domain string is passed through as is, with null or empty values included; no check
		/// is made here.
		/// </summary>
		public void DomainChange(string domain) {
			if(m_DomainChangeDelegate!=null) {
				m_DomainChangeDelegate(domain);
				}
			}
		/// <summary>
		/// item is typed object and is forwarded without a cast, so the handler must determine its
		/// actual type.
		/// </summary>
		public void OpenPlaylistSwitch(object item) {
			if(m_OpenPlaylistSwitchDelegate!=null) {
				m_OpenPlaylistSwitchDelegate(item);
				}
			}
		/// <summary>
		/// Arguments keep their order, so a call with ("name", true) gives the handler modeName
		/// "name" and newValue true.
		/// </summary>
		public void ModeChange(string modeName, bool newValue) {
			if(m_ModeChangeDelegate!=null) {
				m_ModeChangeDelegate(modeName, newValue);
				}
			}
		public void PlaylistCollectionPlaylistSetAsDeleted(string playlistName, bool isDeleted) {
			if(m_PlaylistCollectionPlaylistSetAsDeletedDelegate!=null) {
				m_PlaylistCollectionPlaylistSetAsDeletedDelegate(playlistName, isDeleted);
				}
			}
		public void PlaylistCollectionPlaylistRemoved(string playlistName) {
			if(m_PlaylistCollectionPlaylistRemovedDelegate!=null) {
				m_PlaylistCollectionPlaylistRemovedDelegate(playlistName);
				}
			}
		public void PlaylistCollectionPlaylistAdded(string playlistName) {
			if(m_PlaylistCollectionPlaylistAddedDelegate!=null) {
				m_PlaylistCollectionPlaylistAddedDelegate(playlistName);
				}
			}
		public void PlaylistCollectionChange() {
			if(m_PlaylistCollectionChangeDelegate!=null) {
				m_PlaylistCollectionChangeDelegate();
				}
			}
		/// <summary>
		/// The three strings reach the handler in the same positions. A call with ("Genre", "Rock",
		/// "Jazz") delivers oldValue "Rock" and newValue "Jazz" unchanged.
		/// </summary>
		public void MediaCollectionAttributeStringChanged(string attributeName, string oldValue, string newValue) {
			if(m_MediaCollectionAttributeStringChangedDelegate!=null) {
				m_MediaCollectionAttributeStringChangedDelegate(attributeName, oldValue, newValue);
				}
			}
		public void MediaCollectionAttributeStringRemoved(string attributeName, string value) {
			if(m_MediaCollectionAttributeStringRemovedDelegate!=null) {
				m_MediaCollectionAttributeStringRemovedDelegate(attributeName, value);
				}
			}
		public void MediaCollectionAttributeStringAdded(string attributeName, string value) {
			if(m_MediaCollectionAttributeStringAddedDelegate!=null) {
				m_MediaCollectionAttributeStringAddedDelegate(attributeName, value);
				}
			}
		public void MediaCollectionChange() {
			if(m_MediaCollectionChangeDelegate!=null) {
				m_MediaCollectionChangeDelegate();
				}
			}
		public void CurrentItemChange(object media) {
			if(m_CurrentItemChangeDelegate!=null) {
				m_CurrentItemChangeDelegate(media);
				}
			}
		public void CurrentMediaItemAvailable(string itemName) {
			if(m_CurrentMediaItemAvailableDelegate!=null) {
				m_CurrentMediaItemAvailableDelegate(itemName);
				}
			}
		public void MediaChange(object item) {
			if(m_MediaChangeDelegate!=null) {
				m_MediaChangeDelegate(item);
				}
			}
		public void CurrentPlaylistItemAvailable(string itemName) {
			if(m_CurrentPlaylistItemAvailableDelegate!=null) {
				m_CurrentPlaylistItemAvailableDelegate(itemName);
				}
			}
		/// <summary>
		/// The enum value is forwarded without validation, so a value outside the declared members
		/// still reaches the handler.
		/// </summary>
		public void CurrentPlaylistChange(WMPPlaylistChangeEventType change) {
			if(m_CurrentPlaylistChangeDelegate!=null) {
				m_CurrentPlaylistChangeDelegate(change);
				}
			}
		public void PlaylistChange(object playlist, WMPPlaylistChangeEventType change) {
			if(m_PlaylistChangeDelegate!=null) {
				m_PlaylistChangeDelegate(playlist, change);
				}
			}
		/// <summary>
		/// cdromIndex is not range-checked; any integer that arrives, negative ones included, is
		/// passed on.
		/// </summary>
		public void CdromMediaChange(int cdromIndex) {
			if(m_CdromMediaChangeDelegate!=null) {
				m_CdromMediaChangeDelegate(cdromIndex);
				}
			}
		public void DurationUnitChange(int newDurationUnit) {
			if(m_DurationUnitChangeDelegate!=null) {
				m_DurationUnitChangeDelegate(newDurationUnit);
				}
			}
		public void MarkerHit(int markerNumber) {
			if(m_MarkerHitDelegate!=null) {
				m_MarkerHitDelegate(markerNumber);
				}
			}
		/// <summary>
		/// Both positions are forwarded untouched. PositionChange(12.5, 40.0) calls the handler
		/// with oldPosition 12.5 and newPosition 40.0, with no rounding or ordering check, so
		/// newPosition may also be smaller than oldPosition.
		/// </summary>
		public void PositionChange(double oldPosition, double newPosition) {
			if(m_PositionChangeDelegate!=null) {
				m_PositionChangeDelegate(oldPosition, newPosition);
				}
			}
		public void EndOfStream(int result) {
			if(m_EndOfStreamDelegate!=null) {
				m_EndOfStreamDelegate(result);
				}
			}
		/// <summary>
		/// All three values go to the handler in order; description may be null, and no
		/// interpretation of warningType or param happens here.
		/// </summary>
		public void Warning(int warningType, int param, string description) {
			if(m_WarningDelegate!=null) {
				m_WarningDelegate(warningType, param, description);
				}
			}
		public void MediaError(object mediaObject) {
			if(m_MediaErrorDelegate!=null) {
				m_MediaErrorDelegate(mediaObject);
				}
			}
		/// <summary>
		/// This callback carries no details, so the handler receives no arguments.
		/// </summary>
		public void Error() {
			if(m_ErrorDelegate!=null) {
				m_ErrorDelegate();
				}
			}
		/// <summary>
		/// start is forwarded as given. This class keeps no record of whether buffering is in
		/// progress, so two calls with true in a row both reach the handler.
		/// </summary>
		public void Buffering(bool start) {
			if(m_BufferingDelegate!=null) {
				m_BufferingDelegate(start);
				}
			}
		public void Disconnect(int result) {
			if(m_DisconnectDelegate!=null) {
				m_DisconnectDelegate(result);
				}
			}
		public void NewStream() {
			if(m_NewStreamDelegate!=null) {
				m_NewStreamDelegate();
				}
			}
		public void ScriptCommand(string commandType, string param) {
			if(m_ScriptCommandDelegate!=null) {
				m_ScriptCommandDelegate(commandType, param);
				}
			}
		public void StatusChange() {
			if(m_StatusChangeDelegate!=null) {
				m_StatusChangeDelegate();
				}
			}
		/// <summary>
		/// newState is an int forwarded without interpretation; any meaning given to its values
		/// belongs to the handler.
		/// </summary>
		public void PlayStateChange(int newState) {
			if(m_PlayStateChangeDelegate!=null) {
				m_PlayStateChangeDelegate(newState);
				}
			}
		/// <summary>
		/// This works like PlayStateChange but uses its own delegate, so a handler attached to one
		/// never receives the other's calls.
		/// </summary>
		public void OpenStateChange(int newState) {
			if(m_OpenStateChangeDelegate!=null) {
				m_OpenStateChangeDelegate(newState);
				}
			}
		/// <summary>
		/// The constructor is internal, so only code in this assembly can create the helper. Every
		/// delegate starts null, so each callback returns without doing anything until a handler is
		/// assigned to its field.
		/// </summary>
		internal _WMPOCXEvents_SinkHelper() {
			m_dwCookie=0;
			m_PlayerDockedStateChangeDelegate=null;
			m_SwitchedToControlDelegate=null;
			m_SwitchedToPlayerApplicationDelegate=null;
			m_DomainChangeDelegate=null;
			m_OpenPlaylistSwitchDelegate=null;
			m_ModeChangeDelegate=null;
			m_PlaylistCollectionPlaylistSetAsDeletedDelegate=null;
			m_PlaylistCollectionPlaylistRemovedDelegate=null;
			m_PlaylistCollectionPlaylistAddedDelegate=null;
			m_PlaylistCollectionChangeDelegate=null;
			m_MediaCollectionAttributeStringChangedDelegate=null;
			m_MediaCollectionAttributeStringRemovedDelegate=null;
			m_MediaCollectionAttributeStringAddedDelegate=null;
			m_MediaCollectionChangeDelegate=null;
			m_CurrentItemChangeDelegate=null;
			m_CurrentMediaItemAvailableDelegate=null;
			m_MediaChangeDelegate=null;
			m_CurrentPlaylistItemAvailableDelegate=null;
			m_CurrentPlaylistChangeDelegate=null;
			m_PlaylistChangeDelegate=null;
			m_CdromMediaChangeDelegate=null;
			m_DurationUnitChangeDelegate=null;
			m_MarkerHitDelegate=null;
			m_PositionChangeDelegate=null;
			m_EndOfStreamDelegate=null;
			m_WarningDelegate=null;
			m_MediaErrorDelegate=null;
			m_ErrorDelegate=null;
			m_BufferingDelegate=null;
			m_DisconnectDelegate=null;
			m_NewStreamDelegate=null;
			m_ScriptCommandDelegate=null;
			m_StatusChangeDelegate=null;
			m_PlayStateChangeDelegate=null;
			m_OpenStateChangeDelegate=null;
			}
		}
	}
