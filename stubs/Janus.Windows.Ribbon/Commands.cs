// Stand-in for the commands of Janus.Windows.Ribbon: what a ribbon, its control-box menu and a
// status bar show. Each command raises Click with CommandEventArgs when its item is clicked.
using System;
using System.Collections.ObjectModel;
using System.Drawing;
using System.Windows.Forms;
using Janus.Windows.Common;

namespace Janus.Windows.Ribbon
{
    public class CommandEventArgs : EventArgs
    {
        public CommandEventArgs(CommandBase command) { Command = command; }

        public CommandBase Command { get; }
    }

    public delegate void CommandEventHandler(object sender, CommandEventArgs e);

    /// <summary>A list of tabs, groups or commands; the control that shows it follows its changes.</summary>
    public class RibbonCollection<T> : Collection<T>
    {
        internal event EventHandler Changed;

        public void AddRange(T[] items)
        {
            foreach (T item in items) Add(item);
        }

        protected override void InsertItem(int index, T item) { base.InsertItem(index, item); OnChanged(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); OnChanged(); }
        protected override void SetItem(int index, T item) { base.SetItem(index, item); OnChanged(); }
        protected override void ClearItems() { base.ClearItems(); OnChanged(); }

        void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    public abstract class CommandBase
    {
        string text = "";
        Image image;
        bool visible = true, enabled = true;

        public string Key { get; set; }
        public string Name { get; set; }
        public object Tag { get; set; }
        /// <summary>
        /// This stub keeps a command's super-tip settings, but CommandItems never reads them, so
        /// hovering over an item shows no super tip. Janus's ribbon, by contrast, shows one.
        /// </summary>
        public SuperTipSettings SuperTipSettings { get; } = new SuperTipSettings();

        public string Text { get { return text; } set { text = value ?? ""; OnChanged(); } }
        public Image Image { get { return image; } set { image = value; OnChanged(); } }
        public bool Visible { get { return visible; } set { visible = value; OnChanged(); } }
        public bool Enabled { get { return enabled; } set { enabled = value; OnChanged(); } }

        public event CommandEventHandler Click;

        /// <summary>Raised when the command's text, image, state or colour change.</summary>
        internal event EventHandler Changed;

        protected void OnChanged() { Changed?.Invoke(this, EventArgs.Empty); }

        /// <summary>Raises Click as a click on the command's item does; a disabled command ignores it.</summary>
        public void PerformClick()
        {
            if (enabled) Click?.Invoke(this, new CommandEventArgs(this));
        }
    }

    public class ButtonCommand : CommandBase { }

    public class SeparatorCommand : CommandBase { }

    /// <summary>A command that opens a menu of its Commands.</summary>
    public class DropDownCommand : CommandBase
    {
        public RibbonCollection<CommandBase> Commands { get; } = new RibbonCollection<CommandBase>();
    }

    public class LabelCommand : CommandBase
    {
        public LabelCommand() { ForegroundStyle = new CommandStyle(this); }

        public CommandStyle ForegroundStyle { get; }

        public event EventHandler MouseEnter;

        internal void OnMouseEnter() { MouseEnter?.Invoke(this, EventArgs.Empty); }

        internal void OnStyleChanged() { OnChanged(); }
    }

    public class CommandStyle
    {
        readonly LabelCommand owner;
        Color foreColor = Color.Empty;

        internal CommandStyle(LabelCommand owner) { this.owner = owner; }

        public Color ForeColor { get { return foreColor; } set { foreColor = value; owner.OnStyleChanged(); } }
    }

    /// <summary>A command that hosts a control.</summary>
    public class ContainerControlCommand : CommandBase
    {
        public Control Control { get; set; }
        public int ControlWidth { get; set; } = 100;
    }

    /// <summary>Makes the WinForms item that shows a command in a group, a menu or a status bar.</summary>
    internal static class CommandItems
    {
        internal enum Place { Group, Menu, Status }

        internal static ToolStripItem Create(CommandBase command, Place place)
        {
            ToolStripItem item;
            var host = command as ContainerControlCommand;
            var label = command as LabelCommand;
            if (command is SeparatorCommand)
                item = new ToolStripSeparator();
            else if (host != null && host.Control != null)
                item = new ToolStripControlHost(host.Control) { AutoSize = false, Width = host.ControlWidth, Height = host.Control.Height };
            else if (label != null || host != null)
                item = place == Place.Status ? new ToolStripStatusLabel { BorderSides = ToolStripStatusLabelBorderSides.Right } : new ToolStripLabel();
            else if (place == Place.Menu || command is DropDownCommand)
            {
                var menu = place == Place.Menu ? new ToolStripMenuItem() : (ToolStripDropDownItem)new ToolStripDropDownButton();
                var drop = command as DropDownCommand;
                if (drop != null)
                    foreach (CommandBase sub in drop.Commands) menu.DropDownItems.Add(Create(sub, Place.Menu));
                item = menu;
            }
            else
                item = new ToolStripButton();

            item.Tag = command;
            if (place == Place.Group)
            {
                item.TextImageRelation = TextImageRelation.ImageAboveText;
                item.ImageScaling = ToolStripItemImageScaling.None;
            }
            Update(item, command);
            command.Changed += (s, e) => Update(item, command);
            if (!(item is ToolStripSeparator)) item.Click += (s, e) => command.PerformClick();
            if (label != null) item.MouseEnter += (s, e) => label.OnMouseEnter();
            return item;
        }

        static void Update(ToolStripItem item, CommandBase command)
        {
            if (!(item is ToolStripSeparator || item is ToolStripControlHost))
            {
                item.Text = command.Text;
                item.Image = command.Image;
            }
            item.Visible = command.Visible;
            item.Enabled = command.Enabled;
            var label = command as LabelCommand;
            if (label != null && label.ForegroundStyle.ForeColor != Color.Empty) item.ForeColor = label.ForegroundStyle.ForeColor;
        }
    }
}
