// Stand-in for the Janus.Windows.Common members that 004_IxraDex uses: visual-style manager and
// colour schemes (kept as settings), super-tip texts shown as ordinary tool tips.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.Common
{
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }

    public class JanusColorScheme
    {
        public string Name { get; set; }
        public Color HighlightTextColor { get; set; }
        public Color Office2007CustomColor { get; set; }
        public VisualStyle VisualStyle { get; set; }
    }

    public class VisualStyleManager : Component
    {
        public VisualStyleManager() { }

        public VisualStyleManager(IContainer container) { container?.Add(this); }

        public List<JanusColorScheme> ColorSchemes { get; } = new List<JanusColorScheme>();
        public string DefaultColorScheme { get; set; }
    }

    public partial class SuperTipSettings
    {
        public string HeaderText { get; set; }
        public string Text { get; set; }
        public string FooterText { get; set; }
    }

    public partial class JanusSuperTip
    {
        private readonly ToolTip toolTip = new ToolTip();

        public JanusSuperTip(IContainer container) { container?.Add(this); }

        /// <summary>Shows the settings' header and text as the control's tool tip.</summary>
        public void SetSuperTip(Control control, SuperTipSettings settings)
        {
            toolTip.AutoPopDelay = AutoPopDelay;
            toolTip.ToolTipTitle = settings?.HeaderText ?? "";
            toolTip.SetToolTip(control, settings?.Text);
        }
    }
}
