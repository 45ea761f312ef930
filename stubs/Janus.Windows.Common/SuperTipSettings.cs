// Stand-in for Janus.Windows.Common.SuperTipSettings and JanusSuperTip (the members that the
// ribbon stand-in and 002_JaltaNix use). Plain: the super tips are not shown.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.Common
{
    /// <summary>Settings of the super tip shown for a control or a command.</summary>
    public partial class SuperTipSettings
    {
        /// <summary>The object whose images the tip uses (a command, a group, a menu), or null.</summary>
        public object ImageListProvider { get; set; }
    }

    /// <summary>The component that shows super tips.</summary>
    public partial class JanusSuperTip : Component
    {
        public JanusSuperTip() { }

        public int AutoPopDelay { get; set; } = 5000;

        public Font Font { get; set; }

        public ImageList ImageList { get; set; }
    }
}
