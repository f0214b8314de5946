// Stand-in for the VB6 compatibility library's DirListBox, which can't be had here: a list of the
// way up (the parent) and the subfolders of Path; a double-click on one makes it the new Path.
using System;
using System.IO;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class DirListBox : ListBox
    {
        private string path = HostPath.ToWindows(Environment.CurrentDirectory);

        /// <summary>
        /// The folder shown, in the Windows form; setting it lists that folder.
        /// </summary>
        public string Path
        {
            get { return path; }
            set
            {
                string host = HostPath.ToHost(value);
                path = HostPath.ToWindows(host);
                Items.Clear();
                if (host != "/")
                    Items.Add("..");
                string[] folders = Directory.GetDirectories(host);
                Array.Sort(folders, StringComparer.Ordinal);
                foreach (string folder in folders)
                    Items.Add(System.IO.Path.GetFileName(folder));
            }
        }

        /// <summary>
        /// Enters the double-clicked folder before the DoubleClick event reaches the form.
        /// </summary>
        protected override void OnDoubleClick(EventArgs e)
        {
            if (SelectedItem != null)
                Path = path + "\\" + SelectedItem;
            base.OnDoubleClick(e);
        }
    }
}
