// Stand-in for Janus.Windows.ButtonBar: a row of group buttons; the selected group's container
// control fills the space below them.
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;

namespace Janus.Windows.ButtonBar
{
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }

    public class ButtonBarContainerControl : Panel
    {
    }

    public class ButtonBarGroup
    {
        private bool selected;
        internal ButtonBar Owner;
        internal readonly RadioButton Button = new RadioButton { Appearance = Appearance.Button, TextAlign = ContentAlignment.MiddleCenter };

        public ButtonBarGroup()
        {
            Button.CheckedChanged += (s, e) => { if (Button.Checked) Selected = true; };
        }

        public bool Container { get; set; }
        public ButtonBarContainerControl ContainerControl { get; set; }
        public string Key { get; set; }
        public string Text { get { return Button.Text; } set { Button.Text = value; } }

        public bool Selected
        {
            get { return selected; }
            set
            {
                if (value && Owner != null)
                    foreach (var other in Owner.Groups.All.Where(g => g != this)) other.selected = false;
                selected = value;
                if (Owner != null) Owner.PerformLayout();
            }
        }
    }

    public class ButtonBarGroupCollection
    {
        private readonly ButtonBar bar;
        private readonly List<ButtonBarGroup> groups = new List<ButtonBarGroup>();
        internal ButtonBarGroupCollection(ButtonBar bar) { this.bar = bar; }

        public ButtonBarGroup this[string key] { get { return groups.First(g => g.Key == key); } }
        public int Count { get { return groups.Count; } }

        public void AddRange(ButtonBarGroup[] items)
        {
            foreach (var group in items)
            {
                group.Owner = bar;
                groups.Add(group);
                bar.Controls.Add(group.Button);
            }
            if (!groups.Any(g => g.Selected) && groups.Count > 0) groups[0].Selected = true;
            bar.PerformLayout();
        }

        internal IEnumerable<ButtonBarGroup> All { get { return groups; } }
    }

    public class ButtonBar : Panel, ISupportInitialize
    {
        public ButtonBar()
        {
            Groups = new ButtonBarGroupCollection(this);
        }

        public ButtonBarGroupCollection Groups { get; private set; }
        /// <summary>
        /// VisualStyle and VisualStyleManager are only stored in this stub and never read, whereas
        /// Janus's ButtonBar draws its group buttons in the chosen visual style.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }

        public void BeginInit() { }
        public void EndInit() { PerformLayout(); }

        protected override void OnLayout(LayoutEventArgs levent)
        {
            base.OnLayout(levent);
            if (Groups == null || Groups.Count == 0) return;
            var all = Groups.All.ToList();
            int width = ClientSize.Width / all.Count;
            for (int i = 0; i < all.Count; i++)
            {
                var group = all[i];
                group.Button.SetBounds(i * width, 0, width, 26);
                group.Button.Checked = group.Selected;
                if (group.ContainerControl == null) continue;
                group.ContainerControl.Visible = group.Selected;
                if (group.Selected) group.ContainerControl.SetBounds(0, 28, ClientSize.Width, ClientSize.Height - 28);
            }
        }
    }
}
