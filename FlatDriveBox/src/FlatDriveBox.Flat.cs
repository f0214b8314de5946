using System.Drawing;
using System.Windows.Forms;
using FlatComboBox;

namespace FlatDriveBox
{
	public partial class FlatDriveBox : Microsoft.VisualBasic.Compatibility.VB6.DriveListBox
	{
		private System.Drawing.Color _ButtonColor = System.Drawing.Color.SteelBlue;

		/// <summary>
		/// Draws the box flat each time it has painted itself.
		/// </summary>
		protected override void WndProc(ref Message m) {
			base.WndProc(ref m);
			if (m.Msg == FlatLook.WM_PAINT)
				FlatLook.Paint(this, ButtonColor);
		}
	}
}
