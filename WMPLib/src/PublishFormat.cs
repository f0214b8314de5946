/*
 * No values are given, so the members take 0 to 4 in declaration order.
 */
namespace WMPLib {
    public enum PublishFormat {
        UNKNOWN_FORMAT,
        WMDM_DEVICE,
        REDBOOK_DISC,
        JOLIET_DISC,
        DOWNLEVEL_CD,
    }
}
