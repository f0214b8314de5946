/*
 * Lists the open states with implicit values numbered from zero in declaration order, so
 * wmposMediaOpen is 13 and wmposOpeningUnknownURL is 21.
 */
namespace WMPLib
{
    public enum WMPOpenState
    {
        wmposUndefined,
        wmposPlaylistChanging,
        wmposPlaylistLocating,
        wmposPlaylistConnecting,
        wmposPlaylistLoading,
        wmposPlaylistOpening,
        wmposPlaylistOpenNoMedia,
        wmposPlaylistChanged,
        wmposMediaChanging,
        wmposMediaLocating,
        wmposMediaConnecting,
        wmposMediaLoading,
        wmposMediaOpening,
        wmposMediaOpen,
        /// <summary>
        /// Inserting or reordering a member shifts every later value and changes which name an int
        /// maps to.
        /// </summary>
        wmposBeginCodecAcquisition,
        wmposEndCodecAcquisition,
        wmposBeginLicenseAcquisition,
        wmposEndLicenseAcquisition,
        wmposBeginIndividualization,
        wmposEndIndividualization,
        wmposMediaWaiting,
        wmposOpeningUnknownURL
    }
}
