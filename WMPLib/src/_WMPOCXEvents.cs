/*
 * Describes the player control's notification set in the same way. The _WMPOCXEvents interface
 * lists thirty-five callbacks. After it come thirty-five delegate types in the same order, with
 * matching parameter names and types, each named _WMPOCXEvents_ plus the callback name plus
 * EventHandler. Code that receives a callback can hand its arguments straight to the delegate of
 * that name. Most callbacks share a name and parameters with _WMPCoreEvents in _WMPCoreEvents.cs,
 * but the two sets differ in members, order and some parameters, so a change to one set does not
 * carry over to the other.
 */
namespace WMPLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The player control's notifications, as _WMPOCXEvents_SinkHelper receives them.
    /// </summary>
    public interface _WMPOCXEvents
    {
        /// <summary>
        /// These three docking and switching callbacks take no arguments and exist only in this
        /// set, not in the core set.
        /// </summary>
        void PlayerDockedStateChange();
        void SwitchedToControl();
        void SwitchedToPlayerApplication();
        /// <summary>
        /// The core set's five media-collection search and scan callbacks are absent here.
        /// </summary>
        void DomainChange(string domain);
        void OpenPlaylistSwitch(object item);
        void ModeChange(string modeName, bool newValue);
        void PlaylistCollectionPlaylistSetAsDeleted(string playlistName, bool isDeleted);
        void PlaylistCollectionPlaylistRemoved(string playlistName);
        void PlaylistCollectionPlaylistAdded(string playlistName);
        void PlaylistCollectionChange();
        void MediaCollectionAttributeStringChanged(string attributeName, string oldValue, string newValue);
        void MediaCollectionAttributeStringRemoved(string attributeName, string value);
        void MediaCollectionAttributeStringAdded(string attributeName, string value);
        void MediaCollectionChange();
        /// <summary>
        /// The argument is named media here but item in the core set; it is object in both, so
        /// handlers cast it.
        /// </summary>
        void CurrentItemChange(object media);
        void CurrentMediaItemAvailable(string itemName);
        void MediaChange(object item);
        void CurrentPlaylistItemAvailable(string itemName);
        /// <summary>
        /// change is the same WMPPlaylistChangeEventType enum that the core set uses, under the
        /// name change instead of changeType.
        /// </summary>
        void CurrentPlaylistChange(WMPPlaylistChangeEventType change);
        void PlaylistChange(object playlist, WMPPlaylistChangeEventType change);
        /// <summary>
        /// cdromIndex here and cdromNumber in the core set are both int; only the name differs.
        /// </summary>
        void CdromMediaChange(int cdromIndex);
        /// <summary>
        /// Unlike the core set, this callback passes the new duration unit as an int.
        /// </summary>
        void DurationUnitChange(int newDurationUnit);
        void MarkerHit(int markerNumber);
        void PositionChange(double oldPosition, double newPosition);
        void EndOfStream(int result);
        void Warning(int warningType, int param, string description);
        /// <summary>
        /// MediaError sits after Warning here but right after OpenPlaylistSwitch in the core set,
        /// so the two interfaces do not line up member by member.
        /// </summary>
        void MediaError(object mediaObject);
        void Error();
        void Buffering(bool start);
        void Disconnect(int result);
        void NewStream();
        /// <summary>
        /// commandType here is scriptType in the core set; in both it is a string passed along with
        /// param.
        /// </summary>
        void ScriptCommand(string commandType, string param);
        void StatusChange();
        void PlayStateChange(int newState);
        void OpenStateChange(int newState);
    }

    /// <summary>
    /// One handler signature per notification, with the arguments the sink helper passes on.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlayerDockedStateChangeEventHandler();
    /// <summary>
    /// As in the core set, ComVisible(false) keeps each delegate type from being exposed to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_SwitchedToControlEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_SwitchedToPlayerApplicationEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_DomainChangeEventHandler(string domain);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_OpenPlaylistSwitchEventHandler(object item);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_ModeChangeEventHandler(string modeName, bool newValue);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler(string playlistName, bool isDeleted);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistRemovedEventHandler(string playlistName);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlaylistCollectionPlaylistAddedEventHandler(string playlistName);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlaylistCollectionChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaCollectionAttributeStringChangedEventHandler(string attributeName, string oldValue, string newValue);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaCollectionAttributeStringRemovedEventHandler(string attributeName, string value);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaCollectionAttributeStringAddedEventHandler(string attributeName, string value);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaCollectionChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_CurrentItemChangeEventHandler(object media);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_CurrentMediaItemAvailableEventHandler(string itemName);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaChangeEventHandler(object item);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_CurrentPlaylistItemAvailableEventHandler(string itemName);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_CurrentPlaylistChangeEventHandler(WMPPlaylistChangeEventType change);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlaylistChangeEventHandler(object playlist, WMPPlaylistChangeEventType change);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_CdromMediaChangeEventHandler(int cdromIndex);
    /// <summary>
    /// This delegate takes the int that DurationUnitChange passes, so its signature differs from
    /// the core set's delegate of the same name.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_DurationUnitChangeEventHandler(int newDurationUnit);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MarkerHitEventHandler(int markerNumber);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PositionChangeEventHandler(double oldPosition, double newPosition);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_EndOfStreamEventHandler(int result);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_WarningEventHandler(int warningType, int param, string description);
    /// <summary>
    /// MediaError's delegate follows Warning's, matching its place in the interface above.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_MediaErrorEventHandler(object mediaObject);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_ErrorEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_BufferingEventHandler(bool start);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_DisconnectEventHandler(int result);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_NewStreamEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_ScriptCommandEventHandler(string commandType, string param);
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_StatusChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_PlayStateChangeEventHandler(int newState);
    /// <summary>
    /// This is the last of the thirty-five; each delegate above matches its interface method's
    /// parameters in name, type and order.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPOCXEvents_OpenStateChangeEventHandler(int newState);
}
