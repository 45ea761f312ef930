// Stand-in for Janus.Windows.Ribbon.Ribbon, RibbonTab, RibbonGroup and the control-box menu: a
// working control docked at the top of its form. A strip shows the control-box menu button and
// one header per tab; below it the selected tab shows its groups, each command as a clickable
// item. Minimized hides the groups until a tab header is clicked.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.Common;

namespace Janus.Windows.Ribbon
{
    public class RibbonTab
    {
        public string Key { get; set; }
        public string Name { get; set; }
        public string Text { get; set; } = "";
        public Image Image { get; set; }
        public RibbonCollection<RibbonGroup> Groups { get; } = new RibbonCollection<RibbonGroup>();
    }

    public class RibbonGroup
    {
        public string Key { get; set; }
        public string Name { get; set; }
        public string Text { get; set; } = "";
        public bool Visible { get; set; } = true;
        public RibbonCollection<CommandBase> Commands { get; } = new RibbonCollection<CommandBase>();
        public SuperTipSettings SuperTipSettings { get; } = new SuperTipSettings();
        public SuperTipSettings DialogButtonSuperTipSettings { get; } = new SuperTipSettings();
    }

    /// <summary>The menu behind the ribbon's control-box button.</summary>
    public class ControlBoxMenu
    {
        public RibbonCollection<CommandBase> LeftCommands { get; } = new RibbonCollection<CommandBase>();
        public SuperTipSettings SuperTipSettings { get; } = new SuperTipSettings();
    }

    public class Ribbon : Panel, ISupportInitialize
    {
        const int GroupsHeight = 96;
        readonly ToolStrip tabStrip = new ToolStrip { Dock = DockStyle.Top, GripStyle = ToolStripGripStyle.Hidden, CanOverflow = false, ShowItemToolTips = false };
        readonly ToolStripDropDownButton menuButton = new ToolStripDropDownButton("Menú");
        readonly FlowLayoutPanel groupsPanel = new FlowLayoutPanel { Dock = DockStyle.Fill, WrapContents = false, AutoScroll = true };
        readonly Dictionary<RibbonGroup, Control> groupControls = new Dictionary<RibbonGroup, Control>();
        RibbonTab selected;
        bool minimized, initializing, built;

        public Ribbon()
        {
            Dock = DockStyle.Top;
            Controls.Add(groupsPanel);
            Controls.Add(tabStrip);
            Tabs.Changed += (s, e) => { if (built) Build(); };
            ControlBoxMenu.LeftCommands.Changed += (s, e) => { if (built) Build(); };
            UpdateHeight();
        }

        public bool AllowMerge { get; set; }
        public string BuiltInTextsData { get; set; }
        public ControlBoxMenu ControlBoxMenu { get; } = new ControlBoxMenu();
        public JanusSuperTip SuperTipComponent { get; } = new JanusSuperTip();
        public RibbonCollection<RibbonTab> Tabs { get; } = new RibbonCollection<RibbonTab>();

        public bool Minimized
        {
            get { return minimized; }
            set { minimized = value; UpdateHeight(); }
        }

        public RibbonTab SelectedTab
        {
            get { return selected; }
            set { selected = value; if (built) ShowTab(); }
        }

        public void BeginInit() { initializing = true; }

        public void EndInit()
        {
            initializing = false;
            Build();
        }

        protected override void OnHandleCreated(EventArgs e)
        {
            base.OnHandleCreated(e);
            if (!built && !initializing) Build();
        }

        void Build()
        {
            built = true;
            tabStrip.Items.Clear();
            menuButton.DropDownItems.Clear();
            foreach (CommandBase command in ControlBoxMenu.LeftCommands)
                menuButton.DropDownItems.Add(CommandItems.Create(command, CommandItems.Place.Menu));
            tabStrip.Items.Add(menuButton);
            foreach (RibbonTab tab in Tabs)
            {
                var header = new ToolStripButton(tab.Text) { Tag = tab };
                header.Click += (s, e) => TabClicked(tab);
                tabStrip.Items.Add(header);
            }
            if (selected == null || !Tabs.Contains(selected)) selected = Tabs.Count > 0 ? Tabs[0] : null;
            ShowTab();
            UpdateHeight();
        }

        /// <summary>A click on a header selects its tab and shows the groups; on the shown tab it minimizes again.</summary>
        void TabClicked(RibbonTab tab)
        {
            if (tab == selected && !minimized)
            {
                Minimized = true;
                return;
            }
            SelectedTab = tab;
            Minimized = false;
        }

        void ShowTab()
        {
            foreach (ToolStripItem header in tabStrip.Items)
                if (header is ToolStripButton) ((ToolStripButton)header).Checked = header.Tag == selected;
            groupsPanel.SuspendLayout();
            groupsPanel.Controls.Clear();
            if (selected != null)
                foreach (RibbonGroup group in selected.Groups)
                    if (group.Visible) groupsPanel.Controls.Add(GroupControl(group));
            groupsPanel.ResumeLayout();
        }

        Control GroupControl(RibbonGroup group)
        {
            Control box;
            if (groupControls.TryGetValue(group, out box)) return box;
            var bar = new ToolStrip { Dock = DockStyle.Fill, GripStyle = ToolStripGripStyle.Hidden, CanOverflow = false, ImageScalingSize = new Size(32, 32) };
            foreach (CommandBase command in group.Commands)
                bar.Items.Add(CommandItems.Create(command, CommandItems.Place.Group));
            var caption = new Label { Text = group.Text, Dock = DockStyle.Bottom, Height = 16, TextAlign = ContentAlignment.MiddleCenter };
            box = new Panel { Height = GroupsHeight - 10, Width = Math.Max(bar.PreferredSize.Width, caption.PreferredWidth) + 8, BorderStyle = BorderStyle.FixedSingle };
            box.Controls.Add(bar);
            box.Controls.Add(caption);
            groupControls[group] = box;
            return box;
        }

        void UpdateHeight()
        {
            groupsPanel.Visible = !minimized;
            Height = tabStrip.PreferredSize.Height + (minimized ? 0 : GroupsHeight);
        }
    }
}
