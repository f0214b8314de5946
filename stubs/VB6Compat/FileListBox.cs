// Stand-in for the VB6 compatibility library's FileListBox, which can't be had here: a list of
// the files in Path that match Pattern.
using System;
using System.IO;
using System.Windows.Forms;

namespace Microsoft.VisualBasic.Compatibility.VB6
{
    public class FileListBox : ListBox
    {
        private string path = HostPath.ToWindows(Environment.CurrentDirectory);
        private string pattern = "*.*";

        /// <summary>
        /// The folder listed, in the Windows form; setting it refills the list.
        /// </summary>
        public string Path
        {
            get { return path; }
            set
            {
                path = HostPath.ToWindows(HostPath.ToHost(value));
                Fill();
            }
        }

        /// <summary>
        /// The files listed, such as "*.*" or "*.txmp"; setting it refills the list.
        /// </summary>
        public string Pattern
        {
            get { return pattern; }
            set
            {
                pattern = value;
                Fill();
            }
        }

        /// <summary>
        /// The selected file's name, "" when none is selected.
        /// </summary>
        public string FileName
        {
            get { return SelectedItem as string ?? ""; }
        }

        private void Fill()
        {
            Items.Clear();
            string[] files = Directory.GetFiles(HostPath.ToHost(path), pattern);
            Array.Sort(files, StringComparer.Ordinal);
            foreach (string file in files)
                Items.Add(System.IO.Path.GetFileName(file));
        }
    }
}
