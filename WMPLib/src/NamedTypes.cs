namespace WMPLib
{
    /// <summary>
    /// Types that the interfaces only name, as parameters or bases, and never reach into.
    /// </summary>
    public interface IWMPMedia { }
    public interface IWMPClosedCaption { }
    public interface IWMPPlayerApplication { }
    public interface IWMPErrorItem { }
    public interface IWMPMediaInternalProxy { }
    public interface IBaseFilter { }
    public interface ISpecifyPropertyPages { }

    public enum EPendingAction { }
    public enum WMPGraphState { }
    public enum eWMPErrorCondition { }
    public enum eErrorManagerCaller { }

    public struct _RemotableHandle { }
    public struct tagRECT { }
    public struct tagTimedLevel { }
    public struct tagWMPVisualizationRenderData { }
    public struct _LARGE_INTEGER { }
    public struct _ULARGE_INTEGER { }
    public struct tagSTATSTG { }
}
