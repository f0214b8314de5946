/*
 * Playlist change kinds are numbered implicitly from zero, so wmplcClear is 1 and wmplcLast is 11.
 */
namespace WMPLib
{
    public enum WMPPlaylistChangeEventType
    {
        wmplcUnknown,
        wmplcClear,
        wmplcInfoChange,
        wmplcMove,
        wmplcDelete,
        wmplcInsert,
        wmplcAppend,
        wmplcPrivate,
        wmplcNameChange,
        wmplcMorph,
        wmplcSort,
        wmplcLast
    }
}
