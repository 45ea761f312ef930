// Stand-in for Janus.Windows.EditControls: working controls derived from the matching WinForms controls.
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.EditControls
{
    public enum ButtonStyle { Normal, ImageAndText, TextOnly, ImageOnly }
    public enum TextAlignment { Empty, Near, Center, Far }

    /// <summary>Button that shows its icon beside the text.</summary>
    public class UIButton : Button
    {
        private Icon icon;
        private Size imageSize = new Size(16, 16);

        public Icon Icon
        {
            get { return icon; }
            set { icon = value; ShowIcon(); }
        }

        public Size ImageSize
        {
            get { return imageSize; }
            set { imageSize = value; ShowIcon(); }
        }

        /// <summary>
        /// ButtonStyle and both text alignments are only stored in this stub. ShowIcon always puts
        /// the icon left of the text, whereas Janus's UIButton lays out image and text by these
        /// settings.
        /// </summary>
        public ButtonStyle ButtonStyle { get; set; }
        public TextAlignment TextHorizontalAlignment { get; set; }
        public TextAlignment TextVerticalAlignment { get; set; }
        public Janus.Windows.UI.VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }

        private void ShowIcon()
        {
            Image = icon == null ? null : new Bitmap(icon.ToBitmap(), imageSize);
            ImageAlign = ContentAlignment.MiddleLeft;
            TextImageRelation = TextImageRelation.ImageBeforeText;
        }
    }

    public class UICheckBox : CheckBox
    {
        private readonly ToolTip tip = new ToolTip();
        private string toolTipText;

        public string ToolTipText
        {
            get { return toolTipText; }
            set { toolTipText = value; tip.SetToolTip(this, value); }
        }

        public Janus.Windows.UI.VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }
    }

    public class UIComboBox : ComboBox
    {
        public int MaxDropDownWidth { get; set; }
        public Janus.Windows.UI.VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }
    }

    public class UIGroupBox : GroupBox, ISupportInitialize
    {
        public Janus.Windows.UI.Dock.PanelVisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }
        public void BeginInit() { }
        public void EndInit() { }
    }
}
