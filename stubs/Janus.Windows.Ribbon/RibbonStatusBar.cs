// Stand-in for Janus.Windows.Ribbon.RibbonStatusBar (a status strip showing its left panel
// commands) and OfficeFormAdorner (plain: keeps its settings, draws nothing).
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.Common;

namespace Janus.Windows.Ribbon
{
    public class RibbonStatusBar : StatusStrip
    {
        public RibbonStatusBar()
        {
            LeftPanelCommands.Changed += (s, e) =>
            {
                Items.Clear();
                foreach (CommandBase command in LeftPanelCommands)
                    Items.Add(CommandItems.Create(command, CommandItems.Place.Status));
            };
        }

        public RibbonCollection<CommandBase> LeftPanelCommands { get; } = new RibbonCollection<CommandBase>();
        public Size ImageSize { get { return ImageScalingSize; } set { ImageScalingSize = value; } }
        public Color Office2007CustomColor { get; set; }
        public bool ShowToolTips { get { return ShowItemToolTips; } set { ShowItemToolTips = value; } }
        public JanusSuperTip SuperTipComponent { get; } = new JanusSuperTip();
        public bool UseCompatibleTextRendering { get; set; }
    }

    public class OfficeFormAdorner : Component, ISupportInitialize
    {
        public OfficeFormAdorner() { }

        public OfficeFormAdorner(IContainer container) { container?.Add(this); }

        public Form Form { get; set; }
        public Color Office2007CustomColor { get; set; }

        public void BeginInit() { }
        public void EndInit() { }
    }
}
