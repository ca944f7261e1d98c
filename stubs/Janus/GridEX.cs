// Stand-in for Janus GridEX (Janus.Windows.GridEX): not served by any registry. Only the types and
// members RALVELIN.Tools.RALVELINDataGridView and its callers name; the grid is a standard
// DataGridView, so rows, selection and editing are WinForms' own.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;

namespace Janus.Windows.GridEX
{
    public enum InheritableBoolean { Default = 0, True = 1, False = 2 }
    public enum VisualStyle { Standard = 0, VS2005 = 1, Office2003 = 2, Office2007 = 3, Office2010 = 4 }
    public enum FilterEditType { Default = 0, TextBox = 1, Combo = 2 }
    public enum AggregateFunction { None = 0, Sum = 1, Count = 2 }
    public enum ConditionOperator { Equal = 0, NotEqual = 1, GreaterThan = 2, LessThan = 3, Between = 4 }
    public enum EnterKeyBehavior { None = 0, NextCell = 1, NewRow = 2, MoveToNextCell = 3, EditCell = 4 }
    public enum EditType { Default = 0, NoEdit = 1, TextBox = 2, Custom = 3, CustomEdit = 3 }
    public enum ColumnType { Text = 0, CheckBox = 1 }
    public enum ColumnSetNavigation { Column = 0, Next = 1 }
    public enum ColumnAutoSizeMode { Default = 0, AllCells = 1, AllCellsAndHeader = 2 }

    /// <summary>Back and fore colour of selected or focused cells.</summary>
    public class GridEXFormatStyle
    {
        private readonly GridEX grid; private readonly bool focusCell;
        internal GridEXFormatStyle(GridEX grid, bool focusCell) { this.grid = grid; this.focusCell = focusCell; }
        public Color BackColor
        {
            get { return grid.DefaultCellStyle.SelectionBackColor; }
            set { if (!focusCell) grid.DefaultCellStyle.SelectionBackColor = value; else grid.FocusBackColor = value; }
        }
        public Color ForeColor
        {
            get { return grid.DefaultCellStyle.SelectionForeColor; }
            set { grid.DefaultCellStyle.SelectionForeColor = value; }
        }
    }

    /// <summary>One column of the grid, over the DataGridView column of the same index.</summary>
    public class GridEXColumn
    {
        internal readonly DataGridViewColumn Column;
        internal GridEXColumn(DataGridViewColumn column) { Column = column; }
        public string Caption { get { return Column.HeaderText; } set { Column.HeaderText = value; } }
        public bool Visible { get { return Column.Visible; } set { Column.Visible = value; } }
        public EditType EditType
        {
            get { return Column.Tag is EditType ? (EditType)Column.Tag : EditType.Default; }
            set { Column.Tag = value; }
        }
        /// <summary>CheckBox swaps the text column for a check box column over the same data.</summary>
        public ColumnType ColumnType
        {
            get { return Column is DataGridViewCheckBoxColumn ? ColumnType.CheckBox : ColumnType.Text; }
            set
            {
                if (value != ColumnType.CheckBox || Column is DataGridViewCheckBoxColumn || Column.DataGridView == null) return;
                ((GridEX)Column.DataGridView).ToCheckBox(Column.Index);
            }
        }
        /// <summary>A selector column stays editable while the rest of the grid is read-only.</summary>
        public bool ActAsSelector { get { return !Column.ReadOnly; } set { Column.ReadOnly = !value; } }
        public FilterEditType FilterEditType { get; set; }
    }

    public class GridEXColumnCollection : IEnumerable
    {
        private readonly GridEX grid;
        internal GridEXColumnCollection(GridEX grid) { this.grid = grid; }
        public int Count { get { return grid.Columns.Count; } }
        public GridEXColumn this[int index] { get { return new GridEXColumn(grid.Columns[index]); } }
        public GridEXColumn this[string caption]
        {
            get
            {
                foreach (DataGridViewColumn c in grid.Columns)
                    if (c.HeaderText == caption || c.Name == caption) return new GridEXColumn(c);
                return null;
            }
        }
        public void Clear() { grid.DataSource = null; grid.Columns.Clear(); }
        public IEnumerator GetEnumerator() { foreach (DataGridViewColumn c in grid.Columns) yield return new GridEXColumn(c); }
    }

    /// <summary>Groups: the stand-in does not group rows, so the list stays empty.</summary>
    public class GridEXGroupCollection
    {
        public int Count { get { return 0; } }
        public void Clear() { }
    }

    /// <summary>Rows whose cell in Column meets the operator take FormatStyle's back colour.</summary>
    public class GridEXFormatCondition
    {
        public GridEXFormatCondition(GridEXColumn column, ConditionOperator conditionOperator, object value1, object value2)
        {
            Column = column; ConditionOperator = conditionOperator; Value1 = value1; Value2 = value2;
            FormatStyle = new GridEXRowStyle();
        }
        public GridEXColumn Column { get; private set; }
        public ConditionOperator ConditionOperator { get; private set; }
        public object Value1 { get; private set; }
        public object Value2 { get; private set; }
        public GridEXRowStyle FormatStyle { get; private set; }
    }

    public class GridEXRowStyle
    {
        public Color BackColor { get; set; }
    }

    public class GridEXFormatConditionCollection
    {
        private readonly GridEX grid;
        internal GridEXFormatConditionCollection(GridEX grid) { this.grid = grid; }
        public void Add(GridEXFormatCondition condition) { grid.Conditions.Add(condition); grid.Invalidate(); }
        public void Clear() { grid.Conditions.Clear(); grid.Invalidate(); }
    }

    public class GridEXTable
    {
        private readonly GridEX grid;
        internal GridEXTable(GridEX grid)
        {
            this.grid = grid;
            Columns = new GridEXColumnCollection(grid);
            FormatConditions = new GridEXFormatConditionCollection(grid);
        }
        public GridEXColumnCollection Columns { get; private set; }
        public GridEXGroupCollection Groups { get; } = new GridEXGroupCollection();
        public GridEXFormatConditionCollection FormatConditions { get; private set; }
        public InheritableBoolean AllowEdit
        {
            get { return grid.ReadOnly ? InheritableBoolean.False : InheritableBoolean.True; }
            set { grid.ReadOnly = value == InheritableBoolean.False; }
        }
    }

    public class GridEXFilterCell
    {
        internal GridEXFilterCell(GridEXColumn column) { Column = column; }
        public GridEXColumn Column { get; private set; }
    }

    public class GridEXFilterCellCollection
    {
        private readonly GridEX grid;
        internal GridEXFilterCellCollection(GridEX grid) { this.grid = grid; }
        public GridEXFilterCell this[int index] { get { return new GridEXFilterCell(grid.RootTable.Columns[index]); } }
    }

    /// <summary>The filter row: the stand-in keeps the filter edit type per column and shows no filter row.</summary>
    public class GridEXFilterRow
    {
        internal GridEXFilterRow(GridEX grid) { Cells = new GridEXFilterCellCollection(grid); }
        public GridEXFilterCellCollection Cells { get; private set; }
    }

    public class InitCustomEditEventArgs : EventArgs
    {
        public InitCustomEditEventArgs(object value) { Value = value; }
        public object Value { get; set; }
        /// <summary>The control the handler hands over to edit the cell.</summary>
        public Control EditControl { get; set; }
    }

    public class EndCustomEditEventArgs : EventArgs
    {
        public EndCustomEditEventArgs(object value) { Value = value; }
        /// <summary>The value the handler gives the cell.</summary>
        public object Value { get; set; }
    }

    public delegate void InitCustomEditEventHandler(object sender, InitCustomEditEventArgs e);
    public delegate void EndCustomEditEventHandler(object sender, EndCustomEditEventArgs e);

    /// <summary>
    /// The grid: a DataGridView. Columns whose EditType is Custom are edited by a control the
    /// InitCustomEdit handler hands over; EndCustomEdit takes the value back.
    /// </summary>
    public class GridEX : DataGridView
    {
        internal readonly List<GridEXFormatCondition> Conditions = new List<GridEXFormatCondition>();
        internal Color FocusBackColor = Color.Empty;
        private Control customControl; private Control customParent; private Rectangle customBounds;
        private int customRow, customColumn;

        public GridEX()
        {
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            ReadOnly = true;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            MultiSelect = false;
            RootTable = new GridEXTable(this);
            FilterRow = new GridEXFilterRow(this);
            SelectedFormatStyle = new GridEXFormatStyle(this, false);
            FocusCellFormatStyle = new GridEXFormatStyle(this, true);
        }

        public event InitCustomEditEventHandler InitCustomEdit;
        public event EndCustomEditEventHandler EndCustomEdit;
        public event EventHandler RecordUpdated;

        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public GridEXTable RootTable { get; private set; }
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public GridEXFilterRow FilterRow { get; private set; }
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public GridEXFormatStyle SelectedFormatStyle { get; private set; }
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public GridEXFormatStyle FocusCellFormatStyle { get; private set; }

        public VisualStyle VisualStyle { get; set; }
        public EnterKeyBehavior EnterKeyBehavior { get; set; }
        public ColumnSetNavigation ColumnSetNavigation { get; set; }
        public bool RecordNavigator { get; set; }
        public bool GroupByBoxVisible { get; set; }
        public InheritableBoolean HideColumnsWhenGrouped { get; set; }

        /// <summary>With ColumnAutoResize, columns take their width from the mode.</summary>
        public ColumnAutoSizeMode ColumnAutoSizeMode { get; set; }
        public bool ColumnAutoResize { get; set; }
        public void AutoSizeColumns()
        {
            AutoResizeColumns(ColumnAutoSizeMode == ColumnAutoSizeMode.AllCellsAndHeader
                ? DataGridViewAutoSizeColumnsMode.AllCells : DataGridViewAutoSizeColumnsMode.AllCellsExceptHeader);
        }

        /// <summary>The current row's index (-1 with no row); setting it moves the current row.</summary>
        [Browsable(false), DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)]
        public int Row
        {
            get { return CurrentRow == null ? -1 : CurrentRow.Index; }
            set
            {
                if (value < 0 || value >= Rows.Count) return;
                int col = FirstVisibleColumn();
                if (col < 0) return;
                CurrentCell = Rows[value].Cells[col];
            }
        }

        private int FirstVisibleColumn()
        {
            foreach (DataGridViewColumn c in Columns) if (c.Visible) return c.Index;
            return -1;
        }

        /// <summary>Sum (or count) of a column over all rows; cells that are not numbers count as 0.</summary>
        public object GetTotal(GridEXColumn column, AggregateFunction function)
        {
            if (column == null) return 0;
            if (function == AggregateFunction.Count) return Rows.Count;
            decimal sum = 0;
            foreach (DataGridViewRow r in Rows)
            {
                decimal d;
                object v = r.Cells[column.Column.Index].Value;
                if (v != null && v != DBNull.Value && decimal.TryParse(Convert.ToString(v), out d)) sum += d;
            }
            return sum;
        }

        internal void ToCheckBox(int index)
        {
            var old = Columns[index];
            var chk = new DataGridViewCheckBoxColumn
            {
                Name = old.Name, HeaderText = old.HeaderText, DataPropertyName = old.DataPropertyName,
                Width = old.Width, ReadOnly = old.ReadOnly, TrueValue = true, FalseValue = false
            };
            Columns.RemoveAt(index);
            Columns.Insert(index, chk);
        }

        protected override void OnRowPrePaint(DataGridViewRowPrePaintEventArgs e)
        {
            base.OnRowPrePaint(e);
            if (e.RowIndex < 0 || e.RowIndex >= Rows.Count) return;
            var row = Rows[e.RowIndex];
            foreach (var c in Conditions)
            {
                if (c.Column == null || c.Column.Column.DataGridView != this) continue;
                if (Matches(row.Cells[c.Column.Column.Index].Value, c)) { row.DefaultCellStyle.BackColor = c.FormatStyle.BackColor; break; }
            }
        }

        private static bool Matches(object cell, GridEXFormatCondition c)
        {
            if (cell == null || cell == DBNull.Value) return false;
            decimal a, b, b2;
            bool num = decimal.TryParse(Convert.ToString(cell), out a) & decimal.TryParse(Convert.ToString(c.Value1), out b);
            int cmp = num ? a.CompareTo(b) : string.CompareOrdinal(Convert.ToString(cell), Convert.ToString(c.Value1));
            switch (c.ConditionOperator)
            {
                case ConditionOperator.Equal: return cmp == 0;
                case ConditionOperator.NotEqual: return cmp != 0;
                case ConditionOperator.GreaterThan: return cmp > 0;
                case ConditionOperator.LessThan: return cmp < 0;
                case ConditionOperator.Between:
                    return num && decimal.TryParse(Convert.ToString(c.Value2), out b2) && a >= b && a <= b2;
            }
            return false;
        }

        protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e)
        {
            base.OnCellFormatting(e);
            if (FocusBackColor != Color.Empty && CurrentCell != null && e.RowIndex == CurrentCell.RowIndex && e.ColumnIndex == CurrentCell.ColumnIndex)
                e.CellStyle.SelectionBackColor = FocusBackColor;
        }

        /// <summary>A Custom column is edited by the control InitCustomEdit hands over, laid over the cell.</summary>
        protected override void OnCellBeginEdit(DataGridViewCellCancelEventArgs e)
        {
            var col = new GridEXColumn(Columns[e.ColumnIndex]);
            if (col.EditType != EditType.Custom) { base.OnCellBeginEdit(e); return; }
            e.Cancel = true;
            var args = new InitCustomEditEventArgs(Rows[e.RowIndex].Cells[e.ColumnIndex].Value);
            if (InitCustomEdit != null) InitCustomEdit(this, args);
            if (args.EditControl == null) return;
            customControl = args.EditControl; customParent = customControl.Parent; customBounds = customControl.Bounds;
            customRow = e.RowIndex; customColumn = e.ColumnIndex;
            Controls.Add(customControl);
            customControl.Bounds = GetCellDisplayRectangle(e.ColumnIndex, e.RowIndex, true);
            customControl.Visible = true;
            customControl.Leave += CustomControl_Leave;
            customControl.Focus();
        }

        private void CustomControl_Leave(object sender, EventArgs e) { FinishCustomEdit(); }

        private void FinishCustomEdit()
        {
            if (customControl == null) return;
            var ctl = customControl; customControl = null;
            ctl.Leave -= CustomControl_Leave;
            var args = new EndCustomEditEventArgs(Rows[customRow].Cells[customColumn].Value);
            if (EndCustomEdit != null) EndCustomEdit(this, args);
            Controls.Remove(ctl);
            if (customParent != null) customParent.Controls.Add(ctl);
            ctl.Bounds = customBounds;
            bool wasReadOnly = ReadOnly; ReadOnly = false;
            Rows[customRow].Cells[customColumn].Value = args.Value;
            ReadOnly = wasReadOnly;
            if (RecordUpdated != null) RecordUpdated(this, EventArgs.Empty);
        }

        protected override void OnCellEndEdit(DataGridViewCellEventArgs e)
        {
            base.OnCellEndEdit(e);
            if (RecordUpdated != null) RecordUpdated(this, EventArgs.Empty);
        }

        /// <summary>Enter follows EnterKeyBehavior: None leaves the key to the form, the rest move to the next cell.</summary>
        protected override bool ProcessDialogKey(Keys keyData)
        {
            if (keyData == Keys.Enter && EnterKeyBehavior == EnterKeyBehavior.None) return false;
            return base.ProcessDialogKey(keyData);
        }

        protected override bool ProcessDataGridViewKey(KeyEventArgs e)
        {
            // KeyDown has already been raised for the key; with None, Enter moves nowhere.
            if (e.KeyCode == Keys.Enter && EnterKeyBehavior == EnterKeyBehavior.None) return true;
            return base.ProcessDataGridViewKey(e);
        }
    }
}

namespace Janus.Windows.Ribbon
{
    /// <summary>Office look for a form's frame: the stand-in leaves the frame as it is.</summary>
    public class OfficeFormAdorner : Component, ISupportInitialize
    {
        public OfficeFormAdorner() { }
        public void BeginInit() { }
        public void EndInit() { }
        public OfficeFormAdorner(IContainer container) { if (container != null) container.Add(this); }
    }
}
