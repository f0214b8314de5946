using System.Drawing;
using System.Windows.Forms;

namespace FlatComboBox
{
    public partial class FlatComboBox : ComboBox
    {
        private Color _ButtonColor = Color.SteelBlue;

        /// <summary>
        /// Draws the box flat each time it has painted itself.
        /// </summary>
        protected override void WndProc(ref Message m)
        {
            base.WndProc(ref m);
            if (m.Msg == FlatLook.WM_PAINT)
                FlatLook.Paint(this, ButtonColor);
        }
    }
}
