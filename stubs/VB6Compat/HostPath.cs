// Stand-in for part of the VB6 compatibility library, which can't be had here: the path forms
// that its drive, folder and file list controls share.
namespace Microsoft.VisualBasic.Compatibility.VB6
{
    /// <summary>
    /// The controls show and give paths in the Windows form ("\tmp\out" for /tmp/out, "\" for the
    /// root); a drive letter given to them stands for this host's root.
    /// </summary>
    internal static class HostPath
    {
        public static string ToHost(string windowsPath)
        {
            if (windowsPath.Length >= 2 && windowsPath[1] == ':')
                windowsPath = windowsPath.Substring(2);
            string host = System.IO.Path.GetFullPath("/" + windowsPath.Replace('\\', '/').TrimStart('/'));
            return host.Length > 1 ? host.TrimEnd('/') : host;
        }

        public static string ToWindows(string hostPath)
        {
            return hostPath.Replace('/', '\\');
        }
    }
}
