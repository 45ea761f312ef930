// Stand-in for Janus.Windows.ExplorerBar: a scrolling panel that stacks its visible groups, each a
// caption bar (click to collapse or expand) above its container control.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Janus.Windows.ExplorerBar
{
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }

    public class ExplorerBarContainerControl : Panel
    {
    }

    public class ExplorerBarGroup
    {
        private string text;
        private bool visible = true;
        private bool expanded = true;
        private int containerHeight;
        internal ExplorerBar Owner;
        internal readonly Label Caption = new Label
        {
            Height = 24,
            TextAlign = ContentAlignment.MiddleLeft,
            BackColor = Color.FromArgb(214, 226, 245),
            Font = new Font(SystemFonts.DefaultFont, FontStyle.Bold),
            ImageAlign = ContentAlignment.MiddleLeft
        };

        public ExplorerBarGroup()
        {
            Caption.Click += (s, e) => { expanded = !expanded; Changed(); };
        }

        public bool Container { get; set; }
        public ExplorerBarContainerControl ContainerControl { get; set; }
        public string Key { get; set; }
        public Image Image { get; set; }

        public string Text
        {
            get { return text; }
            set { text = value; Caption.Text = "   " + value; }
        }

        public bool Visible
        {
            get { return visible; }
            set { visible = value; Changed(); }
        }

        public int ContainerHeight
        {
            get { return containerHeight; }
            set { containerHeight = value; Changed(); }
        }

        private void Changed()
        {
            if (Owner != null) Owner.PerformLayout();
        }

        internal bool Expanded { get { return expanded; } }
    }

    public class ExplorerBarGroupCollection
    {
        private readonly ExplorerBar bar;
        private readonly List<ExplorerBarGroup> groups = new List<ExplorerBarGroup>();
        internal ExplorerBarGroupCollection(ExplorerBar bar) { this.bar = bar; }

        public ExplorerBarGroup this[string key] { get { return groups.First(g => g.Key == key); } }
        public ExplorerBarGroup this[int index] { get { return groups[index]; } }
        public int Count { get { return groups.Count; } }

        public void AddRange(ExplorerBarGroup[] items)
        {
            foreach (var group in items)
            {
                group.Owner = bar;
                groups.Add(group);
                bar.Controls.Add(group.Caption);
            }
            bar.PerformLayout();
        }

        internal IEnumerable<ExplorerBarGroup> All { get { return groups; } }
    }

    public class ExplorerBar : Panel, ISupportInitialize
    {
        public ExplorerBar()
        {
            AutoScroll = true;
            // The bar and caption colours are fixed here, and VisualStyle is only stored and never
            // read. Janus's ExplorerBar, unlike this stub, draws its groups in the chosen visual
            // style.
            BackColor = Color.FromArgb(235, 241, 250);
            Groups = new ExplorerBarGroupCollection(this);
        }

        public ExplorerBarGroupCollection Groups { get; private set; }
        public VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }

        public void BeginInit() { }
        public void EndInit() { PerformLayout(); }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (Groups == null) return;
            int needed = 8 + Groups.All.Where(g => g.Visible).Sum(g => 32 + (g.Expanded && g.ContainerControl != null ? g.ContainerHeight : 0));
            int width = ClientSize.Width - 16 - (needed > ClientSize.Height ? SystemInformation.VerticalScrollBarWidth : 0);
            int y = 8 + AutoScrollPosition.Y;
            foreach (var group in Groups.All)
            {
                var container = group.ContainerControl;
                group.Caption.Visible = group.Visible;
                if (!group.Visible)
                {
                    if (container != null) container.Visible = false;
                    continue;
                }
                group.Caption.Image = group.Image;
                group.Caption.SetBounds(8, y, width, 24);
                y += 24;
                if (container != null)
                {
                    container.Visible = group.Expanded;
                    if (group.Expanded)
                    {
                        container.SetBounds(8, y, width, group.ContainerHeight);
                        y += group.ContainerHeight;
                    }
                }
                y += 8;
            }
            AutoScrollMinSize = new Size(0, y - AutoScrollPosition.Y);
        }
    }
}
