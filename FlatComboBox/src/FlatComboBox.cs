/*
 * Adds a read-only ButtonColor property to a ComboBox subclass, returning the _ButtonColor field.
 */
using System.Drawing;
using System.Windows.Forms;
using System.Drawing.Drawing2D;

namespace FlatComboBox
{
    public partial class FlatComboBox : ComboBox
    {
        public Color ButtonColor { get { return _ButtonColor; } }
    }
}
