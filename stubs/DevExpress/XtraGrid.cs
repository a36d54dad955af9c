// Stand-in for DevExpress.XtraGrid (DevExpress WinForms): GridControl and its embedded navigator.
// GridControl hosts a DataGridView that shows the MainView's columns over the bound DataView (a DataTable's
// DefaultView, a DataSet table's DefaultView, or the DataView given). Edits go straight to the bound rows.
// The view keeps the focused row; the DataGridView follows it, and user moves in the DataGridView move it.
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;

namespace DevExpress.XtraGrid
{
    public class GridControl : UserControl, ISupportInitialize
    {
        /// <summary>
        /// Both handles are fixed numbers chosen by this stub; in the real grid InvalidRowHandle is
        /// int.MinValue and NewItemRowHandle the next value up, so only the named constants, not
        /// their numbers, agree with the real grid.
        /// </summary>
        public const int InvalidRowHandle = -999999;
        public const int NewItemRowHandle = -999998;

        internal readonly GridTable Table;
        private readonly GridControlNavigator navigator;
        private object dataSource;
        private string dataMember = "";
        private BaseView mainView, boundView;
        private DataView list;
        private bool initializing, binding, syncing, syncPending, needBuild, useNavigator;
        private static readonly object NoValue = new object();
        private object postedValue = NoValue;

        public GridControl()
        {
            Table = new GridTable(this) { Dock = DockStyle.Fill };
            navigator = new GridControlNavigator(this) { Dock = DockStyle.Bottom, Visible = false };
            Controls.Add(Table);
            Controls.Add(navigator);
            Table.CurrentCellChanged += TableCurrentCellChanged;
            Table.CellValidating += TableCellValidating;
            Table.CellEndEdit += TableCellEndEdit;
            Table.DataError += (s, e) =>
            {
                e.ThrowException = false;
                if (e.RowIndex >= 0 && e.ColumnIndex >= 0) Table.Rows[e.RowIndex].Cells[e.ColumnIndex].ErrorText = e.Exception.Message;
            };
            Table.CellClick += TableCellClick;
            Table.DoubleClick += (s, e) => OnDoubleClick(e);
            Table.GotFocus += (s, e) => mainView?.RaiseGotFocus();
            Table.HandleCreated += (s, e) => { syncPending = false; ScheduleSync(); };
        }

        public object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is DataSet old) old.Tables.CollectionChanged -= TablesChanged;
                dataSource = value;
                if (value is DataSet set) set.Tables.CollectionChanged += TablesChanged;
                Bind();
            }
        }
        public string DataMember { get => dataMember; set { dataMember = value ?? ""; Bind(); } }

        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                mainView = value;
                value?.Attach(this);
                Bind();
            }
        }

        /// <summary>
        /// ViewCollection, RepositoryItems and LookAndFeel are only held here and the grid itself
        /// never reads them, whereas the real grid lists its views in ViewCollection and draws with
        /// its LookAndFeel.
        /// </summary>
        public List<BaseView> ViewCollection { get; } = new List<BaseView>();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public GridControlNavigator EmbeddedNavigator => navigator;

        public bool UseEmbeddedNavigator
        {
            get => useNavigator;
            set { useNavigator = value; navigator.Visible = value; }
        }

        // True while the grid or its cell editor has the keyboard focus.
        public bool IsFocused => ContainsFocus;

        void ISupportInitialize.BeginInit() { initializing = true; }

        void ISupportInitialize.EndInit()
        {
            initializing = false;
            Bind();
        }

        internal ColumnView View => mainView as ColumnView;

        // The bound rows (a DataSet table added after DataSource is set is bound by TablesChanged).
        internal DataView List => list;

        // A designer may end the DataSet's initialization, which adds its tables, after the grid's.
        private void TablesChanged(object sender, CollectionChangeEventArgs e) { Bind(); }

        // Resolves the data source, shows the view's columns over it and sets the view's focus.
        internal void Bind()
        {
            if (initializing || binding || (mainView != null && mainView.Initializing)) return;
            binding = true;
            try
            {
                DataView next = ResolveList();
                bool newSource = next != list || mainView != boundView;
                boundView = mainView;
                if (next != list)
                {
                    if (list != null) list.ListChanged -= ListChanged;
                    list = next;
                    if (list != null) list.ListChanged += ListChanged;
                }
                ColumnView view = View;
                // A view without columns gets one per field, as the real grid does on its first binding.
                if (view != null && list != null && view.Columns.Count == 0) view.PopulateColumns(list.Table);
                Build(view);
                view?.DataChanged(newSource);
            }
            finally { binding = false; }
            SyncTable();
        }

        private DataView ResolveList()
        {
            object source = dataSource;
            if (source is DataSet set)
                source = dataMember != "" ? set.Tables[dataMember] : set.Tables.Count > 0 ? set.Tables[0] : null;
            if (source is DataTable table) return table.DefaultView;
            return source as DataView;
        }

        internal void Build(ColumnView view)
        {
            if (view != mainView || initializing || (view != null && view.Initializing)) return;
            needBuild = false;
            Table.Build(view, list);
            SyncTable();
        }

        private void ListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted
                || e.ListChangedType == ListChangedType.PropertyDescriptorChanged) needBuild = true;
            View?.DataChanged(false);
            ScheduleSync();
        }

        // The DataGridView updates its own rows when the list changes; it is brought in line with the
        // view once that is done.
        private void ScheduleSync()
        {
            if (syncPending || !Table.IsHandleCreated) return;
            syncPending = true;
            Table.BeginInvoke((MethodInvoker)delegate
            {
                syncPending = false;
                if (Table.IsDisposed) return;
                if (needBuild) Build(View); else SyncTable();
            });
        }

        // Puts the DataGridView's current row on the view's focused row.
        internal void SyncTable()
        {
            ColumnView view = View;
            if (syncing || view == null || list == null || Table.Rows.Count != list.Count || Table.ColumnCount == 0) return;
            int handle = view.FocusedRowHandle;
            // An open edit is posted first; one its ValidatingEditor handler rejects keeps the cell.
            if (Table.IsCurrentCellInEditMode && (Table.CurrentCell.RowIndex != handle) && !Table.EndEdit()) return;
            syncing = true;
            try
            {
                if (handle < 0)
                {
                    if (Table.CurrentCell != null) Table.CurrentCell = null;
                }
                else if (Table.CurrentCell == null || Table.CurrentCell.RowIndex != handle)
                {
                    int column = Table.CurrentCell?.ColumnIndex ?? Table.NextFocusableColumn(-1);
                    Table.CurrentCell = Table[column < 0 ? 0 : column, handle];
                }
            }
            finally { syncing = false; }
        }

        private void TableCurrentCellChanged(object sender, EventArgs e)
        {
            ColumnView view = View;
            DataGridViewCell cell = Table.CurrentCell;
            if (view == null || cell == null) return;
            GridColumn column = Table.Columns[cell.ColumnIndex].Tag as GridColumn;
            view.FocusedColumnValue = column;
            // Only the user's clicks and keys move the view's focus; the DataGridView's own moves while it
            // rebuilds its rows are undone by SyncTable.
            if (syncing || Table.Building || !Table.UserInput) return;
            if (list != null && cell.RowIndex < list.Count) view.SetFocus(cell.RowIndex);
            if (column != null && !column.OptionsColumn.AllowFocus)
            {
                int next = Table.NextFocusableColumn(cell.ColumnIndex);
                if (next < 0) next = Table.PreviousFocusableColumn(cell.ColumnIndex);
                int row = cell.RowIndex;
                if (next >= 0) BeginInvoke((MethodInvoker)delegate { if (row < Table.RowCount) Table.MoveTo(next, row); });
            }
        }

        private void TableCellValidating(object sender, DataGridViewCellValidatingEventArgs e)
        {
            postedValue = NoValue;
            if (!Table.IsCurrentCellInEditMode || mainView == null) return;
            DataGridViewCell cell = Table.CurrentCell;
            object value = cell.EditedFormattedValue ?? "";
            var args = new BaseContainerValidateEditorEventArgs(value);
            mainView.RaiseValidatingEditor(args);
            cell.ErrorText = args.Valid ? "" : args.ErrorText;
            if (!args.Valid) e.Cancel = true;
            else if (!Equals(args.Value, value)) postedValue = args.Value;
        }

        private void TableCellEndEdit(object sender, DataGridViewCellEventArgs e)
        {
            // A value the ValidatingEditor handler put in e.Value replaces the typed one.
            if (postedValue != NoValue)
            {
                object value = postedValue;
                postedValue = NoValue;
                Table.Rows[e.RowIndex].Cells[e.ColumnIndex].Value = value ?? DBNull.Value;
            }
            EndRowEdit();
        }

        private void TableCellClick(object sender, DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0) return;
            mainView?.RaiseClick();
            // As in the real grid, a click opens the cell's editor.
            if (e.ColumnIndex >= 0 && Table.CurrentCell != null && !Table.CurrentCell.ReadOnly) Table.BeginEdit(true);
        }

        private void EndRowEdit()
        {
            if (list != null) Table.BindingContext[list].EndCurrentEdit();
        }

        // A cell edit still open when the focus leaves the grid is posted to its row.
        protected override void OnLeave(EventArgs e)
        {
            if (Table.EndEdit()) EndRowEdit();
            base.OnLeave(e);
        }

        internal void OnTableKeyDown(KeyEventArgs e) { OnKeyDown(e); }

        protected override void Dispose(bool disposing)
        {
            if (disposing && list != null) list.ListChanged -= ListChanged;
            base.Dispose(disposing);
        }

        protected override void OnGotFocus(EventArgs e)
        {
            base.OnGotFocus(e);
            if (Table.CanFocus) Table.Focus();
        }

        // Enter posts an open edit (or opens the cell's editor) and stays on the row; with
        // OptionsNavigation.EnterMoveNextColumn it then goes to the next focusable cell, the first one of
        // the next row after the last.
        internal void EnterKey()
        {
            if (View == null || Table.CurrentCell == null) return;
            if (!View.EnterMoveNextColumn)
            {
                if (Table.IsCurrentCellInEditMode) { if (Table.EndEdit()) EndRowEdit(); }
                else if (!Table.CurrentCell.ReadOnly) Table.BeginEdit(true);
                return;
            }
            if (!Table.EndEdit()) return;
            EndRowEdit();
            int row = Table.CurrentCell.RowIndex;
            int column = Table.NextFocusableColumn(Table.CurrentCell.ColumnIndex);
            if (column < 0 && row + 1 < Table.RowCount)
            {
                row++;
                column = Table.NextFocusableColumn(-1);
            }
            if (column >= 0) Table.MoveTo(column, row);
        }

        // The navigator's Append: the new row goes into the table at once and gets the focus.
        internal void AppendRow()
        {
            ColumnView view = View;
            if (view == null || List == null || !Table.EndEdit()) return;
            EndRowEdit();
            DataRow row = list.Table.NewRow();
            list.Table.Rows.Add(row);
            for (int i = 0; i < list.Count; i++)
                if (list[i].Row == row) view.FocusedRowHandle = i;
            Table.Focus();
        }

        // The navigator's Remove: deletes the focused row.
        internal void RemoveRow()
        {
            ColumnView view = View;
            if (view == null || List == null || view.FocusedRowHandle < 0) return;
            Table.CancelEdit();
            list[view.FocusedRowHandle].Delete();
            Table.Focus();
        }
    }

    // The DataGridView inside a GridControl.
    internal sealed class GridTable : DataGridView
    {
        private readonly GridControl owner;
        private int userInput;
        internal bool Building;

        public GridTable(GridControl owner)
        {
            this.owner = owner;
            // Its own BindingContext binds it as soon as a data source is set, shown or not.
            BindingContext = new BindingContext();
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            MultiSelect = false;
        }

        // True while a mouse or key event of the user is being handled.
        internal bool UserInput => userInput > 0;

        internal void Build(ColumnView view, DataView list)
        {
            Building = true;
            try
            {
                if (IsCurrentCellInEditMode) CancelEdit();
                DataSource = null;
                Columns.Clear();
                if (view != null)
                {
                    RowHeadersVisible = view.ShowIndicator;
                    AllowUserToResizeColumns = view.AllowColumnResizing;
                    SelectionMode = view.Editable ? DataGridViewSelectionMode.CellSelect : DataGridViewSelectionMode.FullRowSelect;
                    foreach (GridColumn column in view.ShownColumns())
                    {
                        bool combo = column.ColumnEdit is RepositoryItemComboBox || column.ColumnEdit is RepositoryItemLookUpEdit;
                        DataGridViewColumn shown = combo ? new DataGridViewColumn(new GridComboCell()) : new DataGridViewTextBoxColumn();
                        // The table's own spelling of the field name: column lookups ignore case, sorting does not.
                        DataColumn field = list?.Table.Columns[column.FieldName];
                        shown.DataPropertyName = field?.ColumnName ?? column.FieldName;
                        shown.HeaderText = column.Caption != "" ? column.Caption : column.FieldName;
                        shown.Width = column.Width > 0 ? column.Width : 75;
                        // A header click sorts through the DataGridView, which applies the sort to
                        // the bound DataView itself and so changes that DataView's Sort for
                        // everything else bound to it; the real grid sorts inside its own view and
                        // leaves the data source's order alone.
                        shown.SortMode = view.AllowSort && field != null ? DataGridViewColumnSortMode.Automatic : DataGridViewColumnSortMode.NotSortable;
                        shown.Tag = column;
                        Columns.Add(shown);
                    }
                }
                ApplyColumnOptions();
                DataSource = list;
            }
            finally { Building = false; }
        }

        // Read-only columns: the view not editable, or the column's AllowEdit off or ReadOnly on.
        internal void ApplyColumnOptions()
        {
            ColumnView view = owner.View;
            foreach (DataGridViewColumn shown in Columns)
            {
                var column = (GridColumn)shown.Tag;
                bool readOnly = view == null || !view.Editable || !column.OptionsColumn.AllowEdit || column.OptionsColumn.ReadOnly;
                if (shown.ReadOnly != readOnly) shown.ReadOnly = readOnly;
            }
        }

        internal int NextFocusableColumn(int after)
        {
            for (int i = after + 1; i < ColumnCount; i++)
                if (((GridColumn)Columns[i].Tag).OptionsColumn.AllowFocus) return i;
            return -1;
        }

        internal int PreviousFocusableColumn(int before)
        {
            for (int i = before - 1; i >= 0; i--)
                if (((GridColumn)Columns[i].Tag).OptionsColumn.AllowFocus) return i;
            return -1;
        }

        // A move the user asked for: the view's focus follows it.
        internal void MoveTo(int column, int row)
        {
            userInput++;
            try { CurrentCell = this[column, row]; }
            finally { userInput--; }
        }

        protected override void OnMouseDown(MouseEventArgs e)
        {
            userInput++;
            try
            {
                // A click focuses the grid before it moves the focused row.
                if (!ContainsFocus && CanFocus) Focus();
                base.OnMouseDown(e);
            }
            finally { userInput--; }
        }

        protected override void OnMouseUp(MouseEventArgs e)
        {
            userInput++;
            try { base.OnMouseUp(e); }
            finally { userInput--; }
        }

        protected override void OnKeyDown(KeyEventArgs e)
        {
            userInput++;
            try
            {
                owner.OnTableKeyDown(e);
                if (!e.Handled && e.KeyData == Keys.Enter)
                {
                    owner.EnterKey();
                    e.Handled = true;
                }
                if (!e.Handled) base.OnKeyDown(e);
            }
            finally { userInput--; }
        }

        protected override bool ProcessDialogKey(Keys keyData)
        {
            userInput++;
            try
            {
                if (keyData == Keys.Enter)
                {
                    var e = new KeyEventArgs(keyData);
                    owner.OnTableKeyDown(e);
                    if (!e.Handled) owner.EnterKey();
                    return true;
                }
                return base.ProcessDialogKey(keyData);
            }
            finally { userInput--; }
        }
    }

    // A text cell whose editor is a drop-down list: the items of a RepositoryItemComboBox, or the rows of a
    // RepositoryItemLookUpEdit's DataSource (the cell takes the ValueMember value).
    internal sealed class GridComboCell : DataGridViewTextBoxCell
    {
        /// <summary>
        /// The cell keeps plain text box formatting, so a look-up column shows the stored
        /// ValueMember value where the real look-up shows its DisplayMember text; the list of
        /// choices appears only while the cell is being edited.
        /// </summary>
        public override Type EditType => typeof(GridComboEditor);

        public override void InitializeEditingControl(int rowIndex, object initialFormattedValue, DataGridViewCellStyle dataGridViewCellStyle)
        {
            var editor = DataGridView.EditingControl as GridComboEditor;
            if (editor == null) return;
            editor.Fill(((GridColumn)OwningColumn.Tag).ColumnEdit, initialFormattedValue?.ToString() ?? "");
        }
    }

    internal sealed class LookUpEntry
    {
        internal readonly string Value, Text;
        internal LookUpEntry(string value, string text) { Value = value; Text = text; }
        public override string ToString() => Text;
    }

    internal sealed class GridComboEditor : ComboBox, IDataGridViewEditingControl
    {
        private bool filling;

        internal void Fill(RepositoryItem item, string value)
        {
            filling = true;
            try
            {
                Items.Clear();
                if (item is RepositoryItemComboBox combo)
                {
                    DropDownStyle = combo.TextEditStyle == TextEditStyles.Standard ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
                    foreach (object entry in combo.Items) Items.Add(entry?.ToString() ?? "");
                }
                else if (item is RepositoryItemLookUpEdit lookUp)
                {
                    DropDownStyle = ComboBoxStyle.DropDownList;
                    DataTable table = lookUp.DataSource as DataTable ?? (lookUp.DataSource as DataView)?.Table;
                    DataColumn valueColumn = table?.Columns[lookUp.ValueMember];
                    // Each entry shows the drop-down's columns (LookUpColumnInfo), else the DisplayMember.
                    var shown = new List<DataColumn>();
                    if (table != null)
                        foreach (LookUpColumnInfo info in lookUp.Columns)
                            if (table.Columns[info.FieldName] != null) shown.Add(table.Columns[info.FieldName]);
                    if (shown.Count == 0 && valueColumn != null) shown.Add(table.Columns[lookUp.DisplayMember] ?? valueColumn);
                    if (valueColumn != null)
                        foreach (DataRow row in table.Rows)
                            if (row.RowState != DataRowState.Deleted)
                                Items.Add(new LookUpEntry(row[valueColumn].ToString(), string.Join("  ", shown.Select(c => row[c].ToString()))));
                }
                SetValue(value);
                EditingControlValueChanged = false;
            }
            finally { filling = false; }
        }

        private void SetValue(string value)
        {
            for (int i = 0; i < Items.Count; i++)
                if (ValueOf(Items[i]) == value) { SelectedIndex = i; return; }
            if (DropDownStyle == ComboBoxStyle.DropDown) Text = value; else SelectedIndex = -1;
        }

        private static string ValueOf(object item) => item is LookUpEntry entry ? entry.Value : item?.ToString() ?? "";

        public DataGridView EditingControlDataGridView { get; set; }
        public int EditingControlRowIndex { get; set; }
        public bool EditingControlValueChanged { get; set; }
        public Cursor EditingPanelCursor => Cursors.Default;
        public bool RepositionEditingControlOnValueChange => false;

        public object EditingControlFormattedValue
        {
            get => GetEditingControlFormattedValue(DataGridViewDataErrorContexts.Formatting);
            set { filling = true; try { SetValue(value?.ToString() ?? ""); } finally { filling = false; } }
        }

        public object GetEditingControlFormattedValue(DataGridViewDataErrorContexts context)
        {
            return SelectedIndex >= 0 ? ValueOf(SelectedItem) : DropDownStyle == ComboBoxStyle.DropDown ? Text : "";
        }

        public void ApplyCellStyleToEditingControl(DataGridViewCellStyle style)
        {
            Font = style.Font;
        }

        public bool EditingControlWantsInputKey(Keys keyData, bool dataGridViewWantsInputKey)
        {
            switch (keyData & Keys.KeyCode)
            {
                case Keys.Up:
                case Keys.Down:
                case Keys.PageUp:
                case Keys.PageDown:
                case Keys.F4:
                    return true;
                default:
                    return !dataGridViewWantsInputKey;
            }
        }

        public void PrepareEditingControlForEdit(bool selectAll) { }

        private void Changed()
        {
            if (filling) return;
            EditingControlValueChanged = true;
            EditingControlDataGridView?.NotifyCurrentCellDirty(true);
        }

        protected override void OnSelectedIndexChanged(EventArgs e) { base.OnSelectedIndexChanged(e); Changed(); }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Changed(); }
    }

    // GridControl.EmbeddedNavigator: a strip under the rows with the two buttons the program leaves shown,
    // "+" (Append) and "-" (Remove).
    public class GridControlNavigator : FlowLayoutPanel
    {
        internal GridControlNavigator(GridControl grid)
        {
            Height = 24;
            AddButton("+", grid.AppendRow);
            AddButton("-", grid.RemoveRow);
        }

        public GridNavigatorButtons Buttons { get; } = new GridNavigatorButtons();

        private void AddButton(string text, Action click)
        {
            var button = new Button { Text = text, Width = 28, Height = 22, Margin = new Padding(1) };
            button.Click += (s, e) => click();
            Controls.Add(button);
        }
    }

    // The navigator's other buttons. The program hides every one of them, so the stand-in shows none and
    // keeps only the setting.
    public class GridNavigatorButton
    {
        public bool Visible { get; set; } = true;
    }

    public class GridNavigatorButtons
    {
        public GridNavigatorButton First { get; } = new GridNavigatorButton();
        public GridNavigatorButton PrevPage { get; } = new GridNavigatorButton();
        public GridNavigatorButton Prev { get; } = new GridNavigatorButton();
        public GridNavigatorButton Next { get; } = new GridNavigatorButton();
        public GridNavigatorButton NextPage { get; } = new GridNavigatorButton();
        public GridNavigatorButton Last { get; } = new GridNavigatorButton();
        public GridNavigatorButton Edit { get; } = new GridNavigatorButton();
        public GridNavigatorButton EndEdit { get; } = new GridNavigatorButton();
        public GridNavigatorButton CancelEdit { get; } = new GridNavigatorButton();
    }
}
