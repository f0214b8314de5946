/*
 * Receives calls made through the _WMPCoreEvents interface and relays each one to a matching
 * delegate field, so managed code can handle events raised on that interface. Every interface
 * method follows the same pattern: it reads its own public delegate field and, when that field is
 * not null, invokes it with the arguments it received, unchanged and in the same order. Apart from
 * m_dwCookie, those delegate fields are the only state. The object holding a sink assigns handlers
 * into them, and a method whose field is null simply returns. The constructor starts every field
 * at null or zero, so a fresh sink ignores all calls until a handler is attached.
 */
namespace WMPLib
{
    using System.Runtime.InteropServices;

    /// <summary>
    /// ClassInterfaceType.None stops COM interop from generating a class interface for this type,
    /// so outside callers reach it only through the interfaces it implements, here _WMPCoreEvents.
    /// Being sealed, no subclass can change the forwarding, and being internal, only code in this
    /// assembly can refer to it.
    /// </summary>
    [ClassInterface(ClassInterfaceType.None)]
    internal sealed class _WMPCoreEvents_SinkHelper : _WMPCoreEvents
    {

        /// <summary>
        /// There is one public delegate field per interface method, each holding the handler for
        /// its event and staying null until assigned. Because the fields are public, the owner can
        /// attach or detach handlers directly on them, and a change takes effect on the next
        /// incoming call.
        /// </summary>
        public _WMPCoreEvents_DomainChangeEventHandler m_DomainChangeDelegate;

        public _WMPCoreEvents_OpenPlaylistSwitchEventHandler m_OpenPlaylistSwitchDelegate;

        public _WMPCoreEvents_MediaErrorEventHandler m_MediaErrorDelegate;

        public _WMPCoreEvents_ModeChangeEventHandler m_ModeChangeDelegate;

        public _WMPCoreEvents_PlaylistCollectionPlaylistSetAsDeletedEventHandler m_PlaylistCollectionPlaylistSetAsDeletedDelegate;

        public _WMPCoreEvents_MediaCollectionSearchCompleteEventHandler m_MediaCollectionSearchCompleteDelegate;

        public _WMPCoreEvents_MediaCollectionSearchProgressEventHandler m_MediaCollectionSearchProgressDelegate;

        public _WMPCoreEvents_MediaCollectionSearchFoundItemEventHandler m_MediaCollectionSearchFoundItemDelegate;

        public _WMPCoreEvents_MediaCollectionContentScanProgressEventHandler m_MediaCollectionContentScanProgressDelegate;

        public _WMPCoreEvents_MediaCollectionContentScanAddedItemEventHandler m_MediaCollectionContentScanAddedItemDelegate;

        public _WMPCoreEvents_PlaylistCollectionPlaylistRemovedEventHandler m_PlaylistCollectionPlaylistRemovedDelegate;

        public _WMPCoreEvents_PlaylistCollectionPlaylistAddedEventHandler m_PlaylistCollectionPlaylistAddedDelegate;

        public _WMPCoreEvents_PlaylistCollectionChangeEventHandler m_PlaylistCollectionChangeDelegate;

        public _WMPCoreEvents_MediaCollectionAttributeStringChangedEventHandler m_MediaCollectionAttributeStringChangedDelegate;

        public _WMPCoreEvents_MediaCollectionAttributeStringRemovedEventHandler m_MediaCollectionAttributeStringRemovedDelegate;

        public _WMPCoreEvents_MediaCollectionAttributeStringAddedEventHandler m_MediaCollectionAttributeStringAddedDelegate;

        public _WMPCoreEvents_MediaCollectionChangeEventHandler m_MediaCollectionChangeDelegate;

        public _WMPCoreEvents_CurrentItemChangeEventHandler m_CurrentItemChangeDelegate;

        public _WMPCoreEvents_CurrentMediaItemAvailableEventHandler m_CurrentMediaItemAvailableDelegate;

        public _WMPCoreEvents_MediaChangeEventHandler m_MediaChangeDelegate;

        public _WMPCoreEvents_CurrentPlaylistItemAvailableEventHandler m_CurrentPlaylistItemAvailableDelegate;

        public _WMPCoreEvents_CurrentPlaylistChangeEventHandler m_CurrentPlaylistChangeDelegate;

        public _WMPCoreEvents_PlaylistChangeEventHandler m_PlaylistChangeDelegate;

        public _WMPCoreEvents_CdromMediaChangeEventHandler m_CdromMediaChangeDelegate;

        public _WMPCoreEvents_DurationUnitChangeEventHandler m_DurationUnitChangeDelegate;

        public _WMPCoreEvents_MarkerHitEventHandler m_MarkerHitDelegate;

        public _WMPCoreEvents_PositionChangeEventHandler m_PositionChangeDelegate;

        public _WMPCoreEvents_EndOfStreamEventHandler m_EndOfStreamDelegate;

        public _WMPCoreEvents_WarningEventHandler m_WarningDelegate;

        public _WMPCoreEvents_ErrorEventHandler m_ErrorDelegate;

        public _WMPCoreEvents_BufferingEventHandler m_BufferingDelegate;

        public _WMPCoreEvents_DisconnectEventHandler m_DisconnectDelegate;

        public _WMPCoreEvents_NewStreamEventHandler m_NewStreamDelegate;

        public _WMPCoreEvents_ScriptCommandEventHandler m_ScriptCommandDelegate;

        public _WMPCoreEvents_StatusChangeEventHandler m_StatusChangeDelegate;

        /// <summary>
        /// Like m_OpenStateChangeDelegate below, this takes a single int; the sink passes the
        /// number through without checking it or mapping it to any named state.
        /// </summary>
        public _WMPCoreEvents_PlayStateChangeEventHandler m_PlayStateChangeDelegate;

        public _WMPCoreEvents_OpenStateChangeEventHandler m_OpenStateChangeDelegate;

        /// <summary>
        /// The constructor sets this to zero, and within this class it is only stored, so any
        /// meaning it carries comes from the code that assigns it.
        /// </summary>
        public int m_dwCookie;

        /// <summary>
        /// The null test turns a call with no handler attached into a no-op rather than a
        /// NullReferenceException. When a handler is attached, any exception it throws leaves this
        /// method and reaches whoever raised the event.
        /// </summary>
        public void DomainChange(string domain)
        {
            if ((this.m_DomainChangeDelegate != null))
            {
                this.m_DomainChangeDelegate(domain);
            }
        }

        /// <summary>
        /// The item arrives as object and is passed on as object; no cast or type check happens
        /// here, so handlers must cope with whatever runtime type they receive, including null.
        /// </summary>
        public void OpenPlaylistSwitch(object item)
        {
            if ((this.m_OpenPlaylistSwitchDelegate != null))
            {
                this.m_OpenPlaylistSwitchDelegate(item);
            }
        }

        public void MediaError(object mediaObject)
        {
            if ((this.m_MediaErrorDelegate != null))
            {
                this.m_MediaErrorDelegate(mediaObject);
            }
        }

        /// <summary>
        /// Both arguments go through in order, so a call with ("x", true) reaches the handler as
        /// modeName "x" and newValue true.
        /// </summary>
        public void ModeChange(string modeName, bool newValue)
        {
            if ((this.m_ModeChangeDelegate != null))
            {
                this.m_ModeChangeDelegate(modeName, newValue);
            }
        }

        public void PlaylistCollectionPlaylistSetAsDeleted(string playlistName, bool isDeleted)
        {
            if ((this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate != null))
            {
                this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate(playlistName, isDeleted);
            }
        }

        /// <summary>
        /// Parameterless events like this one carry no data; the handler only learns that the call
        /// happened.
        /// </summary>
        public void MediaCollectionSearchComplete()
        {
            if ((this.m_MediaCollectionSearchCompleteDelegate != null))
            {
                this.m_MediaCollectionSearchCompleteDelegate();
            }
        }

        /// <summary>
        /// The progress value is forwarded as is, with no range check or scaling: a call with 40
        /// reaches the handler as 40, and -1 or 500 would arrive unchanged too.
        /// </summary>
        public void MediaCollectionSearchProgress(int progress)
        {
            if ((this.m_MediaCollectionSearchProgressDelegate != null))
            {
                this.m_MediaCollectionSearchProgressDelegate(progress);
            }
        }

        /// <summary>
        /// As with the other object-typed events, the found item is handed over without inspection.
        /// </summary>
        public void MediaCollectionSearchFoundItem(object foundItem)
        {
            if ((this.m_MediaCollectionSearchFoundItemDelegate != null))
            {
                this.m_MediaCollectionSearchFoundItemDelegate(foundItem);
            }
        }

        /// <summary>
        /// This forwards its int the same way the search progress method does, with no clamping.
        /// </summary>
        public void MediaCollectionContentScanProgress(int progress)
        {
            if ((this.m_MediaCollectionContentScanProgressDelegate != null))
            {
                this.m_MediaCollectionContentScanProgressDelegate(progress);
            }
        }

        public void MediaCollectionContentScanAddedItem()
        {
            if ((this.m_MediaCollectionContentScanAddedItemDelegate != null))
            {
                this.m_MediaCollectionContentScanAddedItemDelegate();
            }
        }

        public void PlaylistCollectionPlaylistRemoved(string playlistName)
        {
            if ((this.m_PlaylistCollectionPlaylistRemovedDelegate != null))
            {
                this.m_PlaylistCollectionPlaylistRemovedDelegate(playlistName);
            }
        }

        public void PlaylistCollectionPlaylistAdded(string playlistName)
        {
            if ((this.m_PlaylistCollectionPlaylistAddedDelegate != null))
            {
                this.m_PlaylistCollectionPlaylistAddedDelegate(playlistName);
            }
        }

        public void PlaylistCollectionChange()
        {
            if ((this.m_PlaylistCollectionChangeDelegate != null))
            {
                this.m_PlaylistCollectionChangeDelegate();
            }
        }

        /// <summary>
        /// The three strings are passed positionally, so the handler sees attributeName, oldValue
        /// and newValue in exactly this order; a handler whose parameters are read in another order
        /// would mix up old and new values.
        /// </summary>
        public void MediaCollectionAttributeStringChanged(string attributeName, string oldValue, string newValue)
        {
            if ((this.m_MediaCollectionAttributeStringChangedDelegate != null))
            {
                this.m_MediaCollectionAttributeStringChangedDelegate(attributeName, oldValue, newValue);
            }
        }

        /// <summary>
        /// Removal and addition below share the same two-string shape and the same positional
        /// forwarding.
        /// </summary>
        public void MediaCollectionAttributeStringRemoved(string attributeName, string value)
        {
            if ((this.m_MediaCollectionAttributeStringRemovedDelegate != null))
            {
                this.m_MediaCollectionAttributeStringRemovedDelegate(attributeName, value);
            }
        }

        public void MediaCollectionAttributeStringAdded(string attributeName, string value)
        {
            if ((this.m_MediaCollectionAttributeStringAddedDelegate != null))
            {
                this.m_MediaCollectionAttributeStringAddedDelegate(attributeName, value);
            }
        }

        public void MediaCollectionChange()
        {
            if ((this.m_MediaCollectionChangeDelegate != null))
            {
                this.m_MediaCollectionChangeDelegate();
            }
        }

        /// <summary>
        /// The current item is passed through as object, untouched.
        /// </summary>
        public void CurrentItemChange(object item)
        {
            if ((this.m_CurrentItemChangeDelegate != null))
            {
                this.m_CurrentItemChangeDelegate(item);
            }
        }

        public void CurrentMediaItemAvailable(string itemName)
        {
            if ((this.m_CurrentMediaItemAvailableDelegate != null))
            {
                this.m_CurrentMediaItemAvailableDelegate(itemName);
            }
        }

        public void MediaChange(object item)
        {
            if ((this.m_MediaChangeDelegate != null))
            {
                this.m_MediaChangeDelegate(item);
            }
        }

        public void CurrentPlaylistItemAvailable(string itemName)
        {
            if ((this.m_CurrentPlaylistItemAvailableDelegate != null))
            {
                this.m_CurrentPlaylistItemAvailableDelegate(itemName);
            }
        }

        /// <summary>
        /// The enum value is passed straight through; the sink does not check that it is a defined
        /// member of WMPPlaylistChangeEventType, so an undefined numeric value would reach the
        /// handler as is.
        /// </summary>
        public void CurrentPlaylistChange(WMPPlaylistChangeEventType changeType)
        {
            if ((this.m_CurrentPlaylistChangeDelegate != null))
            {
                this.m_CurrentPlaylistChangeDelegate(changeType);
            }
        }

        /// <summary>
        /// Both the playlist object and the change type are forwarded together in one invocation,
        /// so the handler receives them as a pair from the same call.
        /// </summary>
        public void PlaylistChange(object playlist, WMPPlaylistChangeEventType changeType)
        {
            if ((this.m_PlaylistChangeDelegate != null))
            {
                this.m_PlaylistChangeDelegate(playlist, changeType);
            }
        }

        /// <summary>
        /// The drive number is relayed without validation; a negative or large value reaches the
        /// handler exactly as received.
        /// </summary>
        public void CdromMediaChange(int cdromNumber)
        {
            if ((this.m_CdromMediaChangeDelegate != null))
            {
                this.m_CdromMediaChangeDelegate(cdromNumber);
            }
        }

        public void DurationUnitChange()
        {
            if ((this.m_DurationUnitChangeDelegate != null))
            {
                this.m_DurationUnitChangeDelegate();
            }
        }

        public void MarkerHit(int markerNumber)
        {
            if ((this.m_MarkerHitDelegate != null))
            {
                this.m_MarkerHitDelegate(markerNumber);
            }
        }

        /// <summary>
        /// Positions are doubles forwarded without rounding, so a call with (12.5, 30.0) invokes
        /// the handler with oldPosition 12.5 and newPosition 30.0, in that order.
        /// </summary>
        public void PositionChange(double oldPosition, double newPosition)
        {
            if ((this.m_PositionChangeDelegate != null))
            {
                this.m_PositionChangeDelegate(oldPosition, newPosition);
            }
        }

        /// <summary>
        /// The int result is relayed unchanged; the sink does not interpret it as success or
        /// failure.
        /// </summary>
        public void EndOfStream(int result)
        {
            if ((this.m_EndOfStreamDelegate != null))
            {
                this.m_EndOfStreamDelegate(result);
            }
        }

        /// <summary>
        /// All three arguments reach the handler in the order received: warningType, then param,
        /// then description.
        /// </summary>
        public void Warning(int warningType, int param, string description)
        {
            if ((this.m_WarningDelegate != null))
            {
                this.m_WarningDelegate(warningType, param, description);
            }
        }

        /// <summary>
        /// No details travel with this call; a handler that wants more information has to obtain it
        /// elsewhere.
        /// </summary>
        public void Error()
        {
            if ((this.m_ErrorDelegate != null))
            {
                this.m_ErrorDelegate();
            }
        }

        /// <summary>
        /// The single bool is forwarded as is, so the same handler is called for both true and
        /// false and must branch on the value itself.
        /// </summary>
        public void Buffering(bool start)
        {
            if ((this.m_BufferingDelegate != null))
            {
                this.m_BufferingDelegate(start);
            }
        }

        public void Disconnect(int result)
        {
            if ((this.m_DisconnectDelegate != null))
            {
                this.m_DisconnectDelegate(result);
            }
        }

        public void NewStream()
        {
            if ((this.m_NewStreamDelegate != null))
            {
                this.m_NewStreamDelegate();
            }
        }

        /// <summary>
        /// The two strings are passed through unchanged, and neither is checked for null or empty.
        /// </summary>
        public void ScriptCommand(string scriptType, string param)
        {
            if ((this.m_ScriptCommandDelegate != null))
            {
                this.m_ScriptCommandDelegate(scriptType, param);
            }
        }

        public void StatusChange()
        {
            if ((this.m_StatusChangeDelegate != null))
            {
                this.m_StatusChangeDelegate();
            }
        }

        /// <summary>
        /// The new state arrives as a plain int and is forwarded with no mapping or bounds check.
        /// </summary>
        public void PlayStateChange(int newState)
        {
            if ((this.m_PlayStateChangeDelegate != null))
            {
                this.m_PlayStateChangeDelegate(newState);
            }
        }

        /// <summary>
        /// This follows the same pattern as PlayStateChange, with its own delegate field, so the
        /// two events can have independent handlers.
        /// </summary>
        public void OpenStateChange(int newState)
        {
            if ((this.m_OpenStateChangeDelegate != null))
            {
                this.m_OpenStateChangeDelegate(newState);
            }
        }

        /// <summary>
        /// Being internal, only this assembly can create a sink. The assignments give the same
        /// values the runtime would give by default and make the starting state explicit: a cookie
        /// of zero and every handler null, so every interface method returns without doing anything
        /// until the owner fills in a field.
        /// </summary>
        internal _WMPCoreEvents_SinkHelper()
        {
            this.m_dwCookie = 0;
            this.m_DomainChangeDelegate = null;
            this.m_OpenPlaylistSwitchDelegate = null;
            this.m_MediaErrorDelegate = null;
            this.m_ModeChangeDelegate = null;
            this.m_PlaylistCollectionPlaylistSetAsDeletedDelegate = null;
            this.m_MediaCollectionSearchCompleteDelegate = null;
            this.m_MediaCollectionSearchProgressDelegate = null;
            this.m_MediaCollectionSearchFoundItemDelegate = null;
            this.m_MediaCollectionContentScanProgressDelegate = null;
            this.m_MediaCollectionContentScanAddedItemDelegate = null;
            this.m_PlaylistCollectionPlaylistRemovedDelegate = null;
            this.m_PlaylistCollectionPlaylistAddedDelegate = null;
            this.m_PlaylistCollectionChangeDelegate = null;
            this.m_MediaCollectionAttributeStringChangedDelegate = null;
            this.m_MediaCollectionAttributeStringRemovedDelegate = null;
            this.m_MediaCollectionAttributeStringAddedDelegate = null;
            this.m_MediaCollectionChangeDelegate = null;
            this.m_CurrentItemChangeDelegate = null;
            this.m_CurrentMediaItemAvailableDelegate = null;
            this.m_MediaChangeDelegate = null;
            this.m_CurrentPlaylistItemAvailableDelegate = null;
            this.m_CurrentPlaylistChangeDelegate = null;
            this.m_PlaylistChangeDelegate = null;
            this.m_CdromMediaChangeDelegate = null;
            this.m_DurationUnitChangeDelegate = null;
            this.m_MarkerHitDelegate = null;
            this.m_PositionChangeDelegate = null;
            this.m_EndOfStreamDelegate = null;
            this.m_WarningDelegate = null;
            this.m_ErrorDelegate = null;
            this.m_BufferingDelegate = null;
            this.m_DisconnectDelegate = null;
            this.m_NewStreamDelegate = null;
            this.m_ScriptCommandDelegate = null;
            this.m_StatusChangeDelegate = null;
            this.m_PlayStateChangeDelegate = null;
            this.m_OpenStateChangeDelegate = null;
        }
    }
}
