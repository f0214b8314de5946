/*
 * The members take 0, 1 and 2 in order, so inserting one shifts every later value.
 */
namespace WMPLib {
    public enum SPEAKER_SIZE {
        SS_HEADPHONE,
        SS_MEDIUM,
        SS_LARGE,
    }
}
