// Stand-in for Janus.Windows.GridEX: an unbound grid on a DataGridView whose columns come from the
// layout string (<Layout><Column Key= Caption= Width= Visible= Type="Text|CheckBox|Image" Editable=/></Layout>).
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Linq;
using System.Windows.Forms;
using System.Xml.Linq;

namespace Janus.Windows.GridEX
{
    public enum InheritableBoolean { Default, True, False }
    public enum BoundMode { Bound, Unbound }
    public enum VisualStyle { Standard, Office2003, Office2007, Office2010, VS2005 }
    public enum FilterMode { None, Automatic, Manual }
    public enum TextAlignment { Empty, Near, Center, Far }
    public enum HoverMode { Default, Highlight, Combined }
    public enum ConditionOperator { Equal, NotEqual }
    public enum TriState { Empty, True, False }
    public enum RowType { Record, GroupHeader, GroupFooter, NewRecord }

    public class GridEXLayout
    {
        public string LayoutString { get; set; }
    }

    public class GridEXFormatStyle
    {
        public Color BackColor { get; set; }
        public TriState FontBold { get; set; }
        public Font Font { get; set; }
    }

    public class GridEXColumn
    {
        internal readonly DataGridViewColumn Column;
        internal GridEXColumn(DataGridViewColumn column) { Column = column; }
        public string Key { get { return Column.Name; } }
        public int Width { get { return Column.Width; } set { Column.Width = value; } }
        public bool Visible { get { return Column.Visible; } set { Column.Visible = value; } }
    }

    public class GridEXColumnCollection
    {
        private readonly GridEX grid;
        internal GridEXColumnCollection(GridEX grid) { this.grid = grid; }
        public GridEXColumn this[string key]
        {
            get
            {
                var column = grid.Columns[key];
                if (column == null) throw new ArgumentException("Column not found: " + key);
                return new GridEXColumn(column);
            }
        }
        public int Count { get { return grid.Columns.Count; } }
    }

    public class GridEXFormatCondition
    {
        public GridEXFormatCondition(GridEXColumn column, ConditionOperator conditionOperator, object value)
        {
            Column = column;
            Operator = conditionOperator;
            Value = value;
            FormatStyle = new GridEXFormatStyle();
        }
        public GridEXColumn Column { get; private set; }
        public ConditionOperator Operator { get; private set; }
        public object Value { get; private set; }
        public GridEXFormatStyle FormatStyle { get; private set; }

        internal bool Matches(DataGridViewRow row)
        {
            bool equal = Equals(Convert.ToString(row.Cells[Column.Column.Index].Value), Convert.ToString(Value));
            return Operator == ConditionOperator.Equal ? equal : !equal;
        }
    }

    public class GridEXTable
    {
        private readonly GridEX grid;
        internal GridEXTable(GridEX grid)
        {
            this.grid = grid;
            Columns = new GridEXColumnCollection(grid);
            FormatConditions = new List<GridEXFormatCondition>();
        }
        public GridEXColumnCollection Columns { get; private set; }
        public List<GridEXFormatCondition> FormatConditions { get; private set; }
        public int RowHeight
        {
            get { return grid.RowTemplate.Height; }
            set
            {
                grid.RowTemplate.Height = value;
                foreach (DataGridViewRow row in grid.Rows) row.Height = value;
            }
        }
    }

    public class GridEXCell
    {
        private readonly DataGridViewCell cell;
        internal GridEXCell(DataGridViewCell cell) { this.cell = cell; }
        public object Value { get { return cell.Value; } set { cell.Value = GridEX.Fit(cell.OwningColumn, value); } }
    }

    public class GridEXCellCollection
    {
        private readonly DataGridViewRow row;
        internal GridEXCellCollection(DataGridViewRow row) { this.row = row; }
        public GridEXCell this[string key] { get { return new GridEXCell(row.Cells[key]); } }
    }

    public class GridEXRow
    {
        private readonly GridEX grid;
        internal readonly DataGridViewRow Row;
        internal GridEXRow(GridEX grid, DataGridViewRow row)
        {
            this.grid = grid;
            Row = row;
            Cells = new GridEXCellCollection(row);
        }
        public GridEXCellCollection Cells { get; private set; }
        public GridEXFormatStyle RowStyle { get; set; }
        /// <summary>
        /// This stub has no grouping and no new-record row, so every row reports Record.
        /// </summary>
        public RowType RowType { get { return RowType.Record; } }
        public int Position { get { return Row.Index; } }
        /// <summary>
        /// BeginEdit and EndEdit are empty here. GridEXCell.Value writes straight into the
        /// DataGridViewCell, so there is no pending edit to begin or commit.
        /// </summary>
        public void BeginEdit() { }
        public void EndEdit() { }
        /// <summary>Applies the row style and the table's format conditions to the row.</summary>
        public void Format() { grid.FormatRow(Row, RowStyle); }
    }

    /// <summary>Grid control: rows are added with AddItem in the order of the layout's columns.</summary>
    public class GridEX : DataGridView, ISupportInitialize
    {
        private GridEXLayout layout;
        private InheritableBoolean allowEdit;

        public GridEX()
        {
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            RowHeadersVisible = false;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            BackgroundColor = SystemColors.Window;
            RootTable = new GridEXTable(this);
            DataError += (s, e) => e.ThrowException = false;
        }

        public GridEXTable RootTable { get; private set; }
        public BoundMode BoundMode { get; set; }
        public string BuiltInTextsData { get; set; }
        /// <summary>
        /// FilterMode and GroupByBoxVisible are only stored in this stub. Janus's GridEX shows a
        /// filter row or a group-by box when they are set, but this grid never does.
        /// </summary>
        public FilterMode FilterMode { get; set; }
        public bool GroupByBoxVisible { get; set; }
        /// <summary>
        /// VisualStyle and VisualStyleManager are kept but never read. The grid always keeps the
        /// DataGridView look set up in the constructor.
        /// </summary>
        public VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }

        public InheritableBoolean AllowEdit
        {
            get { return allowEdit; }
            set { allowEdit = value; ApplyEditable(); }
        }

        public GridEXLayout DesignTimeLayout
        {
            get { return layout; }
            set { layout = value; LoadLayout(); }
        }

        public new GridEXRow CurrentRow
        {
            get { return base.CurrentRow == null ? null : new GridEXRow(this, base.CurrentRow); }
        }

        public void BeginInit() { }
        public void EndInit() { }

        public GridEXRow AddItem(params object[] values)
        {
            var fitted = new object[Columns.Count];
            for (int i = 0; i < fitted.Length && i < values.Length; i++)
                fitted[i] = Fit(Columns[i], values[i]);
            int index = Rows.Add(fitted);
            var row = new GridEXRow(this, Rows[index]);
            FormatRow(Rows[index], null);
            return row;
        }

        public void ClearItems() { Rows.Clear(); }

        public void MoveFirst() { MoveTo(0); }
        public void MoveLast() { MoveTo(Rows.Count - 1); }
        public void MoveNext()
        {
            if (base.CurrentRow != null) MoveTo(base.CurrentRow.Index + 1);
        }

        private void MoveTo(int index)
        {
            if (index < 0 || index >= Rows.Count) return;
            var column = Columns.Cast<DataGridViewColumn>().FirstOrDefault(c => c.Visible);
            if (column == null) return;
            CurrentCell = Rows[index].Cells[column.Index];
        }

        internal static object Fit(DataGridViewColumn column, object value)
        {
            if (column is DataGridViewImageColumn && !(value is Image)) return null;
            if (column is DataGridViewCheckBoxColumn && value != null && !(value is bool))
            {
                bool b;
                return bool.TryParse(value.ToString(), out b) && b;
            }
            return value;
        }

        internal void FormatRow(DataGridViewRow row, GridEXFormatStyle rowStyle)
        {
            row.DefaultCellStyle.BackColor = Color.Empty;
            row.DefaultCellStyle.Font = rowStyle == null ? null : rowStyle.Font;
            foreach (var condition in RootTable.FormatConditions)
            {
                if (!condition.Matches(row)) continue;
                if (!condition.FormatStyle.BackColor.IsEmpty) row.DefaultCellStyle.BackColor = condition.FormatStyle.BackColor;
                if (condition.FormatStyle.FontBold == TriState.True)
                    row.DefaultCellStyle.Font = new Font(row.DefaultCellStyle.Font ?? Font, FontStyle.Bold);
            }
        }

        private void LoadLayout()
        {
            Columns.Clear();
            if (layout == null || string.IsNullOrEmpty(layout.LayoutString)) return;
            foreach (var element in XElement.Parse(layout.LayoutString).Descendants("Column"))
            {
                DataGridViewColumn column;
                switch ((string)element.Attribute("Type"))
                {
                    case "CheckBox": column = new DataGridViewCheckBoxColumn(); break;
                    case "Image":
                        column = new DataGridViewImageColumn { ImageLayout = DataGridViewImageCellLayout.Zoom };
                        column.DefaultCellStyle.NullValue = new Bitmap(1, 1);
                        break;
                    default: column = new DataGridViewTextBoxColumn(); break;
                }
                column.Name = (string)element.Attribute("Key");
                column.HeaderText = (string)element.Attribute("Caption") ?? column.Name;
                column.Width = (int?)element.Attribute("Width") ?? 100;
                column.Visible = (bool?)element.Attribute("Visible") ?? true;
                column.Tag = (bool?)element.Attribute("Editable") ?? false;
                Columns.Add(column);
            }
            ApplyEditable();
        }

        private void ApplyEditable()
        {
            foreach (DataGridViewColumn column in Columns)
                column.ReadOnly = allowEdit != InheritableBoolean.True && !(column.Tag is bool && (bool)column.Tag);
        }
    }
}

namespace Janus.Windows.GridEX.EditControls
{
    public enum EditButtonStyle { NoButton, Ellipsis, TextButton, DropDown }

    /// <summary>Text box with an optional button (a framed label placed over its right end) that raises ButtonClick.</summary>
    public class EditBox : TextBox
    {
        private EditButtonStyle buttonStyle;
        private readonly Label button = new Label { Cursor = Cursors.Hand, BorderStyle = BorderStyle.FixedSingle, BackColor = SystemColors.Control, TextAlign = ContentAlignment.MiddleCenter };

        public EditBox()
        {
            button.Click += (s, e) => OnButtonClick(EventArgs.Empty);
            HandleCreated += (s, e) => { if (Parent != null && button.Parent != Parent) Parent.Controls.Add(button); PlaceButton(); };
            LocationChanged += (s, e) => PlaceButton();
            SizeChanged += (s, e) => PlaceButton();
            VisibleChanged += (s, e) => PlaceButton();
            EnabledChanged += (s, e) => button.Enabled = Enabled;
        }

        private void PlaceButton()
        {
            bool show = buttonStyle != EditButtonStyle.NoButton && Visible;
            if (button.Visible != show) button.Visible = show;
            int width = TextRenderer.MeasureText(button.Text ?? "", Font).Width + 24;
            button.SetBounds(Right - width, Top, width, Height);
            button.BringToFront();
        }

        public event EventHandler ButtonClick;

        public EditButtonStyle ButtonStyle
        {
            get { return buttonStyle; }
            set { buttonStyle = value; PlaceButton(); }
        }

        public string ButtonText
        {
            get { return button.Text; }
            set { button.Text = value; PlaceButton(); }
        }

        /// <summary>
        /// HoverMode, VisualStyle and VisualStyleManager are only stored in this stub, and the edit
        /// box's look never changes with them.
        /// </summary>
        public HoverMode HoverMode { get; set; }
        public VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }

        public TextAlignment TextAlignment
        {
            get { return TextAlign == HorizontalAlignment.Center ? TextAlignment.Center : TextAlign == HorizontalAlignment.Right ? TextAlignment.Far : TextAlignment.Near; }
            set { TextAlign = value == TextAlignment.Center ? HorizontalAlignment.Center : value == TextAlignment.Far ? HorizontalAlignment.Right : HorizontalAlignment.Left; }
        }

        protected virtual void OnButtonClick(EventArgs e)
        {
            var handler = ButtonClick;
            if (handler != null) handler(this, e);
        }
    }

    /// <summary>Whole-number up-down box; Value and Text stay within Minimum..Maximum.</summary>
    public class IntegerUpDown : NumericUpDown
    {
        public IntegerUpDown()
        {
            base.Maximum = int.MaxValue;
            base.Minimum = int.MinValue;
        }

        public new int Value
        {
            get { return (int)base.Value; }
            set { base.Value = Math.Max(base.Minimum, Math.Min(base.Maximum, value)); }
        }

        public new int Minimum { get { return (int)base.Minimum; } set { base.Minimum = value; } }
        public new int Maximum { get { return (int)base.Maximum; } set { base.Maximum = value; } }
        public new int Increment { get { return (int)base.Increment; } set { base.Increment = value; } }

        public override string Text
        {
            get { return base.Text; }
            set
            {
                int number;
                if (int.TryParse(value, out number)) Value = number;
                base.Text = Value.ToString();
            }
        }

        public VisualStyle VisualStyle { get; set; }
        public object VisualStyleManager { get; set; }
    }
}
