/*
 * Extends the VB6-compatible drive list box with a read-only button colour property.
 */
using System.Drawing;
using System.Windows.Forms;

namespace FlatDriveBox
{
	public partial class FlatDriveBox : Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	{
		public System.Drawing.Color ButtonColor {
			get { return _ButtonColor; }
		}
	}
}
