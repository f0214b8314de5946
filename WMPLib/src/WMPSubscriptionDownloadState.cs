/*
 * Download states are numbered from zero, so wmpsdlsCancelled is 4.
 */
namespace WMPLib
{
    public enum WMPSubscriptionDownloadState
    {
        wmpsdlsDownloading,
        wmpsdlsPaused,
        wmpsdlsProcessing,
        wmpsdlsCompleted,
        wmpsdlsCancelled
    }
}
