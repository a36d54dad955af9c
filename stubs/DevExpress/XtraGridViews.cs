// Stand-in for DevExpress.XtraGrid.Views (DevExpress WinForms): the grid views. A view is a Component
// that its GridControl shows. It keeps the focused row: a row handle is the row's index in the bound
// DataView, so handles follow the shown (sorted/filtered) order; GridControl.InvalidRowHandle means no row.
using System;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Globalization;
using System.Linq;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.BandedGrid;

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowFilterPanelMode { Default, Never }

    public class FocusedRowChangedEventArgs : EventArgs
    {
        internal FocusedRowChangedEventArgs(int focusedRowHandle) { FocusedRowHandle = focusedRowHandle; }

        public int FocusedRowHandle { get; }
    }

    public class BaseView : Component, ISupportInitialize
    {
        private GridControl gridControl;
        internal bool Initializing;

        public string Name { get; set; } = "";

        public GridControl GridControl
        {
            get => gridControl;
            set
            {
                gridControl = value;
                if (value != null && value.MainView == null) value.MainView = this;
            }
        }

        // Set by GridControl.MainView.
        internal void Attach(GridControl grid) { gridControl = grid; }

        // A click in the rows area, after the clicked row got the focus.
        public event EventHandler Click;
        // The grid got the keyboard focus.
        public event EventHandler GotFocus;
        // An edited cell value is about to be posted to the row.
        public event EventHandler<BaseContainerValidateEditorEventArgs> ValidatingEditor;

        internal void RaiseClick() { Click?.Invoke(this, EventArgs.Empty); }
        internal void RaiseGotFocus() { GotFocus?.Invoke(this, EventArgs.Empty); }
        internal void RaiseValidatingEditor(BaseContainerValidateEditorEventArgs e) { ValidatingEditor?.Invoke(this, e); }

        void ISupportInitialize.BeginInit() { Initializing = true; }

        void ISupportInitialize.EndInit()
        {
            Initializing = false;
            gridControl?.Bind();
        }
    }

    public class ColumnView : BaseView
    {
        private int focused = GridControl.InvalidRowHandle;
        private int lastCount;
        private int updating;
        internal GridColumn FocusedColumnValue;

        public ColumnView() { Columns = new GridColumnCollection(this); }

        public GridColumnCollection Columns { get; }

        public event EventHandler<FocusedRowChangedEventArgs> FocusedRowChanged;

        // Settings the grid control applies; GridView takes them from its Options.
        internal virtual bool Editable => true;
        internal virtual bool EnterMoveNextColumn => false;
        internal virtual bool AllowSort => true;
        internal virtual bool AllowColumnResizing => true;
        internal virtual bool ShowIndicator => true;

        // The rows shown: the bound DataView when this is its grid's MainView.
        internal DataView List => GridControl != null && GridControl.MainView == this ? GridControl.List : null;

        public int RowCount => List?.Count ?? 0;

        public int FocusedRowHandle
        {
            get => focused;
            set
            {
                SetFocus(value >= 0 && value < RowCount ? value : GridControl.InvalidRowHandle);
                GridControl?.SyncTable();
            }
        }

        public GridColumn FocusedColumn
        {
            get
            {
                if (FocusedColumnValue != null && FocusedColumnValue.View == this) return FocusedColumnValue;
                return ShownColumns().FirstOrDefault();
            }
        }

        // The value of fieldName in the focused row: DBNull for an empty cell, null when no row is focused
        // or the table has no such field.
        public object GetFocusedRowCellValue(string fieldName)
        {
            DataRowView row = GetRow(FocusedRowHandle);
            if (row == null) return null;
            DataColumn column = row.Row.Table.Columns[fieldName];
            return column == null ? null : row[column.Ordinal];
        }

        public DataRow GetDataRow(int rowHandle) => GetRow(rowHandle)?.Row;

        // The row's index in the bound DataTable's Rows, or -1.
        public int GetDataSourceRowIndex(int rowHandle)
        {
            DataRow row = GetDataRow(rowHandle);
            return row == null ? -1 : row.Table.Rows.IndexOf(row);
        }

        // The handle of the first row from startRowHandle on whose cell in column equals value, else InvalidRowHandle.
        public int LocateByValue(int startRowHandle, GridColumn column, object value)
        {
            DataView list = List;
            DataColumn field = column == null || list == null ? null : list.Table.Columns[column.FieldName];
            if (field == null) return GridControl.InvalidRowHandle;
            for (int handle = Math.Max(startRowHandle, 0); handle < list.Count; handle++)
                if (SameValue(list[handle][field.Ordinal], value)) return handle;
            return GridControl.InvalidRowHandle;
        }

        // One visible column per table column, in the table's order.
        public void PopulateColumns(DataTable table)
        {
            updating++;
            try
            {
                Columns.Clear();
                for (int i = 0; i < table.Columns.Count; i++)
                {
                    string name = table.Columns[i].ColumnName;
                    Columns.Add(new GridColumn { FieldName = name, Caption = name, Name = "col" + name, VisibleIndex = i });
                }
            }
            finally { updating--; }
            OnColumnsChanged();
        }

        // The columns shown, left to right.
        internal virtual List<GridColumn> ShownColumns()
        {
            return Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex).ToList();
        }

        internal void OnColumnsChanged()
        {
            if (updating == 0) GridControl?.Build(this);
        }

        internal void OnColumnOptionsChanged()
        {
            if (GridControl != null && GridControl.MainView == this) GridControl.Table.ApplyColumnOptions();
        }

        internal DataRowView GetRow(int rowHandle)
        {
            DataView list = List;
            return list != null && rowHandle >= 0 && rowHandle < list.Count ? list[rowHandle] : null;
        }

        internal void SetFocus(int handle)
        {
            if (handle == focused) return;
            focused = handle;
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(handle));
        }

        // After the rows changed: a list that became non-empty (or a new data source) focuses its first
        // row, an emptied list focuses none, and a handle past the end moves to the last row.
        internal void DataChanged(bool newSource)
        {
            int count = RowCount, handle = focused;
            if (count == 0) handle = GridControl.InvalidRowHandle;
            else if (newSource || (handle < 0 && lastCount == 0)) handle = 0;
            else if (handle >= count) handle = count - 1;
            lastCount = count;
            SetFocus(handle);
        }

        private static bool SameValue(object cell, object value)
        {
            if (Equals(cell, value)) return true;
            if (cell == null || cell is DBNull || value == null || value is DBNull) return false;
            return Convert.ToString(cell, CultureInfo.InvariantCulture) == Convert.ToString(value, CultureInfo.InvariantCulture);
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    using DevExpress.XtraGrid.Views.Base;

    public class GridOptionsBehavior
    {
        internal Action Changed;
        private bool editable = true;

        public bool Editable { get => editable; set { editable = value; Changed?.Invoke(); } }
    }

    public class GridOptionsNavigation
    {
        // Enter moves to the next cell of the row instead of the next row.
        public bool EnterMoveNextColumn { get; set; }
    }

    public class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
    }

    public class GridOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowDetailButtons { get; set; } = true;
        public bool ShowPreviewLines { get; set; } = true;
        public ShowFilterPanelMode ShowFilterPanelMode { get; set; } = ShowFilterPanelMode.Default;
    }

    public class GridViewAppearances
    {
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
    }

    public class GridView : ColumnView
    {
        public GridView()
        {
            OptionsBehavior.Changed = OnColumnOptionsChanged;
        }

        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsNavigation OptionsNavigation { get; } = new GridOptionsNavigation();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();

        internal override bool Editable => OptionsBehavior.Editable;
        internal override bool EnterMoveNextColumn => OptionsNavigation.EnterMoveNextColumn;
        internal override bool AllowSort => OptionsCustomization.AllowSort;
        internal override bool AllowColumnResizing => OptionsCustomization.AllowColumnResizing;
        internal override bool ShowIndicator => OptionsView.ShowIndicator;
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    using DevExpress.XtraGrid.Views.Grid;

    public class BandedGridColumn : GridColumn
    {
    }

    // The columns of one band, in the order shown.
    public class GridBandColumnCollection : Collection<BandedGridColumn>
    {
        private readonly GridBand band;

        internal GridBandColumnCollection(GridBand band) { this.band = band; }

        protected override void InsertItem(int index, BandedGridColumn item) { base.InsertItem(index, item); band.Changed(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); band.Changed(); }
        protected override void ClearItems() { base.ClearItems(); band.Changed(); }
    }

    // A header over a group of columns; membership also fixes the column order.
    public class GridBand : Component
    {
        internal BandedGridView View;

        public GridBand() { Columns = new GridBandColumnCollection(this); }

        public GridBandColumnCollection Columns { get; }
        public string Caption { get; set; } = "";
        public string Name { get; set; } = "";
        public int Width { get; set; }
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();

        internal void Changed() { View?.OnColumnsChanged(); }
    }

    public class GridBandCollection : Collection<GridBand>
    {
        private readonly BandedGridView view;

        internal GridBandCollection(BandedGridView view) { this.view = view; }

        public void AddRange(GridBand[] bands)
        {
            foreach (GridBand band in bands) Add(band);
        }

        protected override void InsertItem(int index, GridBand item) { base.InsertItem(index, item); item.View = view; view.OnColumnsChanged(); }
        protected override void RemoveItem(int index) { this[index].View = null; base.RemoveItem(index); view.OnColumnsChanged(); }
        protected override void ClearItems() { foreach (GridBand band in this) band.View = null; base.ClearItems(); view.OnColumnsChanged(); }
    }

    public class BandedGridView : GridView
    {
        public BandedGridView() { Bands = new GridBandCollection(this); }

        public GridBandCollection Bands { get; }

        // Band by band, each band's visible columns in its own order.
        internal override List<GridColumn> ShownColumns()
        {
            var shown = new List<GridColumn>();
            foreach (GridBand band in Bands)
                foreach (BandedGridColumn column in band.Columns)
                    if (column.Visible && column.View == this) shown.Add(column);
            return shown;
        }
    }
}
