// Stand-in for C1.Win.C1FlexGrid: a cell grid on a DataGridView in which the fixed rows and
// columns are ordinary grey cells, addressed as grid[row, col].
using System;
using System.ComponentModel;
using System.Drawing;
using System.Text.RegularExpressions;
using System.Windows.Forms;

namespace C1.Win.C1FlexGrid
{
    /// <summary>
    /// Wraps a DataGridView so callers can address cells as grid[row, col], size it through
    /// Rows.Count and Cols.Count, and set columns from a ColumnInfo string; each size change
    /// repaints the fixed cells grey through Restyle.
    /// </summary>
    public enum AllowDraggingEnum { None, Columns, Rows, Both }
    public enum AllowMergingEnum { None, Free, RestrictRows, RestrictCols, RestrictAll }
    [Flags] public enum ClearFlags { Content = 1, Style = 2, UserData = 4, All = 7 }

    public class Column
    {
        private readonly DataGridViewColumn column;
        internal Column(DataGridViewColumn column) { this.column = column; }
        public int Width { get { return column.Width; } set { column.Width = value; } }
    }

    public class RowCollection
    {
        private readonly C1FlexGrid grid;
        internal RowCollection(C1FlexGrid grid) { this.grid = grid; }
        public int Fixed { get; set; } = 1;
        public int Count { get { return grid.Grid.RowCount; } set { grid.Grid.RowCount = value; grid.Restyle(); } }
        /// <summary>Kept only: rows keep the grid's own height, as Mono draws no text in rows as low as the designer's.</summary>
        public int DefaultSize { get; set; }
    }

    public class ColumnCollection
    {
        private readonly C1FlexGrid grid;
        internal ColumnCollection(C1FlexGrid grid) { this.grid = grid; }
        public int Fixed { get; set; } = 1;
        public int Count { get { return grid.Grid.ColumnCount; } set { grid.Grid.ColumnCount = value; grid.Restyle(); } }
        public Column this[int index] { get { return new Column(grid.Grid.Columns[index]); } }
    }

    public class CellRange
    {
        private readonly C1FlexGrid grid;
        private readonly int r1, c1, r2, c2;
        internal CellRange(C1FlexGrid grid, int r1, int c1, int r2, int c2)
        {
            this.grid = grid; this.r1 = r1; this.c1 = c1; this.r2 = r2; this.c2 = c2;
        }
        /// <summary>
        /// Only ClearFlags.Content has an effect in this stub, unlike C1FlexGrid, where Style and
        /// UserData also clear cell styles and user data.
        /// </summary>
        public void Clear(ClearFlags flags)
        {
            if ((flags & ClearFlags.Content) == 0) return;
            for (int r = r1; r <= r2 && r < grid.Grid.RowCount; r++)
                for (int c = c1; c <= c2 && c < grid.Grid.ColumnCount; c++)
                    grid[r, c] = null;
        }
    }

    public class C1FlexGrid : Control, ISupportInitialize
    {
        internal readonly DataGridView Grid = new DataGridView
        {
            Dock = DockStyle.Fill,
            ColumnHeadersVisible = false,
            RowHeadersVisible = false,
            AllowUserToAddRows = false,
            AllowUserToDeleteRows = false,
            ReadOnly = true,
            BackgroundColor = SystemColors.Window
        };

        public C1FlexGrid()
        {
            SetStyle(ControlStyles.SupportsTransparentBackColor, true);
            Controls.Add(Grid);
            Rows = new RowCollection(this);
            Cols = new ColumnCollection(this);
            Grid.ColumnCount = 10;
            Grid.RowCount = 10;
            Restyle();
        }

        public RowCollection Rows { get; private set; }
        public ColumnCollection Cols { get; private set; }
        /// <summary>
        /// AllowDragging and AllowMerging are only stored here; C1FlexGrid uses them to let users
        /// drag columns or rows and to merge cells.
        /// </summary>
        public AllowDraggingEnum AllowDragging { get; set; }
        public AllowMergingEnum AllowMerging { get; set; }
        public bool AllowEditing { get { return !Grid.ReadOnly; } set { Grid.ReadOnly = !value; } }
        /// <summary>"count,fixed,...,Columns:i{Width:w;Caption:"text";}..." sets the columns, their widths and header texts.</summary>
        public string ColumnInfo
        {
            get { return columnInfo; }
            set
            {
                columnInfo = value;
                var head = Regex.Match(value ?? "", @"^(\d+),(\d+),");
                if (!head.Success) return;
                Cols.Count = int.Parse(head.Groups[1].Value);
                Cols.Fixed = int.Parse(head.Groups[2].Value);
                foreach (Match column in Regex.Matches(value, @"(\d+)\{([^}]*)\}"))
                {
                    int index = int.Parse(column.Groups[1].Value);
                    if (index >= Cols.Count) continue;
                    var width = Regex.Match(column.Groups[2].Value, @"Width:(\d+)");
                    var caption = Regex.Match(column.Groups[2].Value, "Caption:\"([^\"]*)\"");
                    if (width.Success) Cols[index].Width = int.Parse(width.Groups[1].Value);
                    if (caption.Success && Rows.Fixed > 0) this[0, index] = caption.Groups[1].Value;
                }
                Restyle();
            }
        }
        private string columnInfo;
        public string StyleInfo { get; set; }

        public object this[int row, int col]
        {
            get { return Grid.Rows[row].Cells[col].Value; }
            set { Grid.Rows[row].Cells[col].Value = value; }
        }

        public CellRange GetCellRange(int row1, int col1, int row2, int col2)
        {
            return new CellRange(this, row1, col1, row2, col2);
        }

        public void BeginInit() { }
        public void EndInit() { }

        internal void Restyle()
        {
            for (int r = 0; r < Grid.RowCount; r++)
                for (int c = 0; c < Grid.ColumnCount; c++)
                    Grid.Rows[r].Cells[c].Style.BackColor = r < Rows.Fixed || c < Cols.Fixed ? SystemColors.Control : Color.Empty;
        }
    }
}
