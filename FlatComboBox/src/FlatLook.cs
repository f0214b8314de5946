using System.Drawing;
using System.Windows.Forms;

namespace FlatComboBox
{
    /// <summary>
    /// The flat look shared by the flat boxes, drawn over the box after it paints itself: a plain
    /// one-pixel border in the box's ForeColor and a flat drop-down button filled with its colour.
    /// </summary>
    internal static class FlatLook
    {
        internal const int WM_PAINT = 0x000F;

        internal static void Paint(ComboBox box, Color buttonColor)
        {
            using (Graphics g = Graphics.FromHwnd(box.Handle))
            using (Pen border = new Pen(box.ForeColor))
            using (Brush fill = new SolidBrush(buttonColor))
            {
                Rectangle r = new Rectangle(0, 0, box.Width - 1, box.Height - 1);
                g.DrawRectangle(border, r);
                if (box.DropDownStyle == ComboBoxStyle.Simple)
                    return;
                int w = SystemInformation.VerticalScrollBarWidth;
                Rectangle button = new Rectangle(r.Right - w, 1, w, r.Height - 1);
                g.FillRectangle(fill, button);
                int x = button.Left + w / 2, y = button.Top + button.Height / 2;
                g.FillPolygon(border.Brush, new[] { new Point(x - 4, y - 2), new Point(x + 4, y - 2), new Point(x, y + 2) });
            }
        }
    }
}
