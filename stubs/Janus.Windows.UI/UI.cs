// Stand-in for Janus.Windows.UI: visual-style enums and a tab control built on WinForms' TabControl.
using System.ComponentModel;
using System.Windows.Forms;

namespace Janus.Windows.UI
{
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }
}

namespace Janus.Windows.UI.Dock
{
    public enum PanelVisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }
}

namespace Janus.Windows.UI.Tab
{
    public enum TabVisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }

    /// <summary>Tab control: a TabControl whose pages are UITabPages.</summary>
    public class UITab : TabControl, ISupportInitialize
    {
        public TabVisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class UITabPage : TabPage
    {
    }
}
