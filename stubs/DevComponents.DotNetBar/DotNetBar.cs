// Stand-in for DevComponents DotNetBar (a commercial control library, not served by a registry):
// only the controls and members that braneRex's designer code uses, over WinForms' own controls.
// The corner and border styles are kept as set; WinForms draws the controls in its own style.
using System.Windows.Forms;

namespace DevComponents.DotNetBar
{
    public enum eCornerType
    {
        Square
    }

    /// <summary>The border or background style that the designer code sets on a control.</summary>
    public class ControlStyle
    {
        public string Class { get; set; } = "";
        public eCornerType CornerType { get; set; }
    }

    public class ButtonX : Button
    {
    }

    public class LabelX : Label
    {
        public ControlStyle BackgroundStyle { get; } = new ControlStyle();
    }
}

namespace DevComponents.DotNetBar.Controls
{
    public class TextBoxX : TextBox
    {
        public ControlStyle Border { get; } = new ControlStyle();
    }
}
