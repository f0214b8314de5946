namespace WMPLib
{
    /// <summary>
    /// The coclass interfaces: each names a creatable class by its default interface, the first
    /// one that class implements.
    /// </summary>
    public interface TaskCntrCtrl : ITaskCntrCtrl { }
    public interface WMDMPublisherProvider : IWMPPublisherProvider { }
    public interface WMPComponentStream : IStream { }
    public interface WMPListBoxCtrl : IWMPListBoxCtrl { }
    public interface WMPMenuCtrl : IWMPMenuCtrl { }
    public interface WMPNowPlayingHelper : IWMPNowPlayingHelperDispatch { }
    public interface WMPPlaylistCtrl : IWMPPlaylistCtrl { }
    public interface WMPPluginUIHost : IWMPPluginUIHost { }
    public interface WMPRegionalButton : IWMPRegionalButton { }
    public interface WMPRegionalButtonCtrl : IWMPRegionalButtonCtrl { }
    public interface WMPRemoteDeviceController : IWMPRemoteDeviceController { }
    public interface WMPRemoteMediaServices : IWMPRemoteMediaServices { }
    public interface WMPVideoSettingsCtrl : IWMPVideoSettingsCtrl { }
    public interface WMPXMLParser : IWMPXMLParser { }
}
