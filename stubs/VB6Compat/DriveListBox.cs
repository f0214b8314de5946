// Stand-in for the VB6 compatibility library's DriveListBox, which can't be had here: a combo box
// of this machine's drives, each shown by its root in the Windows form ("\" for /).
using System.IO;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class DriveListBox : ComboBox
    {
        public DriveListBox()
        {
            foreach (DriveInfo drive in DriveInfo.GetDrives())
                Items.Add(HostPath.ToWindows(drive.Name));
        }

        /// <summary>
        /// The selected drive's root. Setting a path selects the drive that holds it; Nothing
        /// selects none.
        /// </summary>
        public string Drive
        {
            get { return SelectedItem as string; }
            set
            {
                if (value == null)
                {
                    SelectedIndex = -1;
                    return;
                }
                string path = HostPath.ToWindows(HostPath.ToHost(value));
                string found = null;
                foreach (string root in Items)
                    if (path.StartsWith(root) && (found == null || root.Length > found.Length))
                        found = root;
                SelectedIndex = Items.IndexOf(found);
            }
        }
    }
}
