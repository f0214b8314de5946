/*
 * Describes the player core's notification set twice. The _WMPCoreEvents interface lists
 * thirty-seven callbacks. After it come thirty-seven delegate types in the same order, with the
 * same parameter names and types, each named _WMPCoreEvents_ plus the callback name plus
 * EventHandler. Code that receives a callback can therefore hand its arguments straight to the
 * delegate of the same name. Nothing here stores handlers or state, and the pairing of method and
 * delegate rests only on the shared name and signature.
 */
namespace WMPLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// The player core's notifications, as _WMPCoreEvents_SinkHelper receives them.
    /// </summary>
    public interface _WMPCoreEvents
    {
        /// <summary>
        /// No member carries a DispId or MarshalAs, so strings and bools take default marshaling,
        /// and no dispatch number is fixed in this code.
        /// </summary>
        void DomainChange(string domain);
        /// <summary>
        /// item, mediaObject, foundItem and playlist arrive as object, so a handler must test or
        /// cast them before use; a wrong cast fails only at run time.
        /// </summary>
        void OpenPlaylistSwitch(object item);
        void MediaError(object mediaObject);
        void ModeChange(string modeName, bool newValue);
        void PlaylistCollectionPlaylistSetAsDeleted(string playlistName, bool isDeleted);
        /// <summary>
        /// The five MediaCollectionSearch and ContentScan callbacks exist only in this set; the
        /// player control's set in _WMPOCXEvents.cs has none of them.
        /// </summary>
        void MediaCollectionSearchComplete();
        void MediaCollectionSearchProgress(int progress);
        void MediaCollectionSearchFoundItem(object foundItem);
        void MediaCollectionContentScanProgress(int progress);
        void MediaCollectionContentScanAddedItem();
        void PlaylistCollectionPlaylistRemoved(string playlistName);
        void PlaylistCollectionPlaylistAdded(string playlistName);
        void PlaylistCollectionChange();
        void MediaCollectionAttributeStringChanged(string attributeName, string oldValue, string newValue);
        void MediaCollectionAttributeStringRemoved(string attributeName, string value);
        void MediaCollectionAttributeStringAdded(string attributeName, string value);
        void MediaCollectionChange();
        void CurrentItemChange(object item);
        void CurrentMediaItemAvailable(string itemName);
        void MediaChange(object item);
        void CurrentPlaylistItemAvailable(string itemName);
        /// <summary>
        /// changeType is the WMPPlaylistChangeEventType enum, while the play and open states below
        /// are plain int.
        /// </summary>
        void CurrentPlaylistChange(WMPPlaylistChangeEventType changeType);
        void PlaylistChange(object playlist, WMPPlaylistChangeEventType changeType);
        void CdromMediaChange(int cdromNumber);
        /// <summary>
        /// DurationUnitChange takes no argument here, while the control's version passes
        /// newDurationUnit, so one handler signature cannot serve both sets.
        /// </summary>
        void DurationUnitChange();
        void MarkerHit(int markerNumber);
        /// <summary>
        /// The previous position comes first and the new one second; both are double.
        /// </summary>
        void PositionChange(double oldPosition, double newPosition);
        void EndOfStream(int result);
        void Warning(int warningType, int param, string description);
        void Error();
        void Buffering(bool start);
        void Disconnect(int result);
        void NewStream();
        void ScriptCommand(string scriptType, string param);
        void StatusChange();
        /// <summary>
        /// newState is a plain int in both PlayStateChange and OpenStateChange, so the type alone
        /// does not tell the two kinds of state apart.
        /// </summary>
        void PlayStateChange(int newState);
        void OpenStateChange(int newState);
    }

    /// <summary>
    /// One handler signature per notification, with the arguments the sink helper passes on.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_DomainChangeEventHandler(string domain);
    /// <summary>
    /// ComVisible(false) on each delegate keeps these delegate types from being exposed to COM.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_OpenPlaylistSwitchEventHandler(object item);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaErrorEventHandler(object mediaObject);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_ModeChangeEventHandler(string modeName, bool newValue);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler(string playlistName, bool isDeleted);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionSearchCompleteEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionSearchProgressEventHandler(int progress);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionSearchFoundItemEventHandler(object foundItem);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionContentScanProgressEventHandler(int progress);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionContentScanAddedItemEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler(string playlistName);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler(string playlistName);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlaylistCollectionChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler(string attributeName, string oldValue, string newValue);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler(string attributeName, string value);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler(string attributeName, string value);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaCollectionChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_CurrentItemChangeEventHandler(object item);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_CurrentMediaItemAvailableEventHandler(string itemName);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MediaChangeEventHandler(object item);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler(string itemName);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_CurrentPlaylistChangeEventHandler(WMPPlaylistChangeEventType changeType);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlaylistChangeEventHandler(object playlist, WMPPlaylistChangeEventType changeType);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_CdromMediaChangeEventHandler(int cdromNumber);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_DurationUnitChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_MarkerHitEventHandler(int markerNumber);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PositionChangeEventHandler(double oldPosition, double newPosition);
    /// <summary>
    /// EndOfStream and Disconnect both pass an int result through unchanged from the interface
    /// method.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_EndOfStreamEventHandler(int result);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_WarningEventHandler(int warningType, int param, string description);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_ErrorEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_BufferingEventHandler(bool start);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_DisconnectEventHandler(int result);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_NewStreamEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_ScriptCommandEventHandler(string scriptType, string param);
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_StatusChangeEventHandler();
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_PlayStateChangeEventHandler(int newState);
    /// <summary>
    /// A callback added to the interface needs its own delegate here, named and typed the same way,
    /// to keep the one-to-one pairing.
    /// </summary>
    [ComVisible(false)]
    public delegate void _WMPCoreEvents_OpenStateChangeEventHandler(int newState);
}
