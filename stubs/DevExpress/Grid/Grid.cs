// Stand-in for DevExpress XtraGrid: GridControl over DataGridView showing the rows of its DataSource
// (DataTable, DataView, BindingSource, any IList such as an XPO collection) through its MainView's
// visible columns, sorted by the view's SortInfo; row handles are the shown row indexes. Changes of an
// IBindingList source are shown again. Grouping, filtering and the other options are stored only.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Collections.ObjectModel;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.Linq;
using System.Windows.Forms;
using DevExpress.Data;
using DevExpress.Utils;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;

namespace DevExpress.Data
{
    public enum ColumnSortOrder { None, Ascending, Descending }
    public enum SummaryItemType { Sum, Count }
}

namespace DevExpress.XtraGrid
{
    public enum ColumnSortMode { Default, Custom }
    public enum FormatConditionEnum { None, Equal, NotEqual }

    public partial class GridSummaryItem { }
    public partial class GridColumnSummaryItem : GridSummaryItem
    {
        /// <summary>
        /// Both constructors ignore their arguments and no footer totals are computed, unlike
        /// DevExpress, which stores the summary type, field and display format and shows the result
        /// in the footer.
        /// </summary>
        public GridColumnSummaryItem(SummaryItemType type) { }
        public GridColumnSummaryItem(SummaryItemType type, string fieldName, string displayFormat) { }
    }

    public partial class StyleFormatCondition
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public GridColumn Column { get; set; }
        public FormatConditionEnum Condition { get; set; }
        public object Value1 { get; set; }
    }

    public partial class GridLevelNode { public string RelationName { get; set; } }
    public partial class GridLevelTree { public GridLevelNodeCollection Nodes { get; } = new GridLevelNodeCollection(); }
    public partial class GridLevelNodeCollection : Collection<GridLevelNode> { public void AddRange(GridLevelNode[] nodes) { foreach (var n in nodes) Add(n); } }

    public partial class NavigatorButton { public bool Visible { get; set; } = true; }
    public partial class NavigatorButtons
    {
        public NavigatorButton First { get; } = new NavigatorButton();
        public NavigatorButton PrevPage { get; } = new NavigatorButton();
        public NavigatorButton NextPage { get; } = new NavigatorButton();
        public NavigatorButton Last { get; } = new NavigatorButton();
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
        public NavigatorButton CancelEdit { get; } = new NavigatorButton();
    }
    public partial class ControlNavigator { public NavigatorButtons Buttons { get; } = new NavigatorButtons(); }

    public partial class ViewCollection : Collection<BaseView> { public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); } }

    public partial class GridControl : DataGridView, ISupportInitialize
    {
        internal const int InvalidRowHandle = int.MinValue;
        object dataSource;
        BaseView mainView;
        IBindingList watched;
        bool refreshPending, initializing;
        string bindingMember;
        Panel navigator;
        internal List<object> rows = new List<object>();
        internal IList list;

        public GridControl()
        {
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            RowHeadersWidth = 24;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            MultiSelect = false;
            // Cells stay read-only whatever OptionsBehavior.Editable or ReadOnly are set to,
            // whereas DevExpress grids let users edit cells in place by default.
            ReadOnly = true;
            BackgroundColor = SystemColors.Window;
        }

        public new object DataSource
        {
            get => dataSource;
            set
            {
                if (dataSource is BindingSource old) old.DataMemberChanged -= OnBindingMember;
                dataSource = value;
                if (value is BindingSource b) { bindingMember = b.DataMember.Length > 0 ? b.DataMember : null; b.DataMemberChanged += OnBindingMember; }
                RefreshDataSource();
            }
        }
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) value.GridControl = this; RefreshDataSource(); } }
        public ViewCollection ViewCollection { get; } = new ViewCollection();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public GridLevelTree LevelTree { get; } = new GridLevelTree();
        public bool ShowOnlyPredefinedDetails { get; set; }
        public bool UseEmbeddedNavigator { get; set; }
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();
        void ISupportInitialize.BeginInit() => initializing = true;
        void ISupportInitialize.EndInit() { initializing = false; RefreshDataSource(); }

        protected override void OnCreateControl() { base.OnCreateControl(); RefreshDataSource(); BuildNavigator(); }

        void OnBindingMember(object sender, EventArgs e) { var b = (BindingSource)sender; if (b.DataMember.Length > 0) bindingMember = b.DataMember; }

        IList ResolveList()
        {
            // Mono's BindingSource drops a member set before its table was named: set it again once the table is there.
            if (dataSource is BindingSource b && b.List is DataViewManager && bindingMember != null && b.DataSource is DataSet set && set.Tables.Contains(bindingMember))
                b.DataMember = bindingMember;
            return dataSource == null ? null : ListBindingHelper.GetList(dataSource, "") as IList;
        }

        internal void RefreshDataSource()
        {
            var gv = mainView as GridView;
            if (gv == null || initializing || gv.initializing) return;
            list = ResolveList();
            var bl = list as IBindingList;
            if (bl != watched)
            {
                if (watched != null) watched.ListChanged -= OnListChanged;
                watched = bl;
                if (watched != null) watched.ListChanged += OnListChanged;
            }
            gv.Fill();
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (!IsHandleCreated) { RefreshDataSource(); return; }
            if (refreshPending) return;
            refreshPending = true;
            BeginInvoke((Action)(() => { refreshPending = false; RefreshDataSource(); }));
        }

        // The navigator under the rows: first, previous, next, last and remove.
        void BuildNavigator()
        {
            if (!UseEmbeddedNavigator || navigator != null || !(mainView is GridView gv)) return;
            navigator = new Panel { Anchor = AnchorStyles.Left | AnchorStyles.Right | AnchorStyles.Bottom, Bounds = new Rectangle(0, Height - 24, Width, 24) };
            var b = EmbeddedNavigator.Buttons;
            // Only these five buttons are built, and the < and > buttons step one row and are
            // always shown. PrevPage, NextPage, Append, Edit, EndEdit and CancelEdit get no button
            // here, while the DevExpress navigator shows them unless they are hidden.
            var specs = new (bool show, string text, Action act)[]
            {
                (b.First.Visible, "|<", () => gv.FocusedRowHandle = 0),
                (true, "<", () => { if (gv.FocusedRowHandle > 0) gv.FocusedRowHandle--; }),
                (true, ">", () => { if (gv.FocusedRowHandle + 1 < gv.RowCount) gv.FocusedRowHandle++; }),
                (b.Last.Visible, ">|", () => gv.FocusedRowHandle = gv.RowCount - 1),
                (b.Remove.Visible, "-", () => { if (gv.OptionsBehavior.AllowDeleteRows != DefaultBoolean.False) gv.DeleteRow(gv.FocusedRowHandle); }),
            };
            int x = 2;
            foreach (var s in specs.Where(s => s.show))
            {
                var act = s.act;
                var btn = new Button { Text = s.text, Width = 28, Height = 22, Location = new Point(x, 1), TabStop = false };
                btn.Click += (o, e) => act();
                navigator.Controls.Add(btn);
                x += 30;
            }
            Controls.Add(navigator);
        }

        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (navigator != null) navigator.Bounds = new Rectangle(0, Height - 24, Width, 24); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); (mainView as GridView)?.RaiseDoubleClick(e); }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Delete && mainView is GridView gv && gv.OptionsBehavior.AllowDeleteRows == DefaultBoolean.True) { gv.DeleteRow(gv.FocusedRowHandle); e.Handled = true; }
        }

        protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public partial class GridColumn : Component
    {
        public string Name { get; set; }
        public string Caption { get; set; } = "";
        public string FieldName { get; set; } = "";
        /// <summary>
        /// Visible and VisibleIndex are independent here: a column shows only when Visible is true,
        /// and setting VisibleIndex to 0 or more does not show it. DevExpress links the two, so a
        /// non-negative VisibleIndex makes the column visible and -1 hides it.
        /// </summary>
        public bool Visible { get; set; }
        public int VisibleIndex { get; set; } = -1;
        public int Width { get; set; } = 75;
        public ColumnSortMode SortMode { get; set; }
        public RepositoryItem ColumnEdit { get; set; }
        public GridColumnSummaryItemCollection Summary { get; } = new GridColumnSummaryItemCollection();
    }
    public partial class GridColumnSummaryItemCollection : Collection<GridSummaryItem> { public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); } }

    public partial class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        internal GridColumn Column { get; }
        internal ColumnSortOrder SortOrder { get; }
    }
    public partial class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        public void AddRange(GridColumnSortInfo[] items) { foreach (var i in items) Add(i); }
    }

    public partial class GridColumnCollection : Collection<GridColumn>
    {
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public partial class BaseView : Component, ISupportInitialize
    {
        internal bool initializing;
        public string Name { get; set; }
        public GridControl GridControl { get; set; }
        public void BeginInit() => initializing = true;
        public void EndInit() { initializing = false; GridControl?.RefreshDataSource(); }
        public event EventHandler DoubleClick;
        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
    }

    public partial class CustomColumnSortEventArgs : EventArgs
    {
        /// <summary>
        /// These args carry only the two values, while the DevExpress ones also give the column,
        /// the list row indexes of both rows and the sort order.
        /// </summary>
        internal CustomColumnSortEventArgs(object value1, object value2) { Value1 = value1; Value2 = value2; }
        public object Value1 { get; }
        public object Value2 { get; }
        public bool Handled { get; set; }
        public int Result { get; set; }
    }
    public delegate void CustomColumnSortEventHandler(object sender, CustomColumnSortEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridViewAppearances { public AppearanceObject HeaderPanel { get; } = new AppearanceObject(); }
    public partial class GridOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
        public bool AllowIncrementalSearch { get; set; }
    }
    public partial class GridOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowFooter { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        public bool RowAutoHeight { get; set; }
    }
    public partial class GridOptionsSelection { public bool MultiSelect { get; set; } }
    public partial class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowSort { get; set; } = true;
    }
    public partial class GridOptionsFilter { public bool AllowFilterEditor { get; set; } = true; }
    public partial class GridOptionsFind { public bool AllowFindPanel { get; set; } = true; }
    public partial class OptionsColumnLayout { public bool AddNewColumns { get; set; } = true; public bool RemoveOldColumns { get; set; } = true; }
    public partial class GridOptionsLayout { public OptionsColumnLayout Columns { get; } = new OptionsColumnLayout(); }
    public partial class GridOptionsMenu { public bool EnableColumnMenu { get; set; } = true; public bool ShowGroupSortSummaryItems { get; set; } = true; }
    public partial class StyleFormatConditionCollection : Collection<StyleFormatCondition> { public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); } }

    public partial class GridView : BaseView
    {
        bool filling;
        int lastCount = -1;

        public GridColumnCollection Columns { get; } = new GridColumnCollection();
        public GridColumnSortInfoCollection SortInfo { get; } = new GridColumnSortInfoCollection();
        public StyleFormatConditionCollection FormatConditions { get; } = new StyleFormatConditionCollection();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsFilter OptionsFilter { get; } = new GridOptionsFilter();
        public GridOptionsFind OptionsFind { get; } = new GridOptionsFind();
        public GridOptionsLayout OptionsLayout { get; } = new GridOptionsLayout();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public int GroupCount { get; set; }
        public string GroupFormat { get; set; }
        public int ColumnPanelRowHeight { get; set; }
        public Rectangle CustomizationFormBounds { get; set; }

        public event CustomColumnSortEventHandler CustomColumnSort;
        public event EventHandler RowCountChanged;

        List<object> Rows => GridControl?.rows ?? new List<object>();

        protected virtual IEnumerable<GridColumn> ShownColumns() => Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex).ThenBy(c => Columns.IndexOf(c));

        static object ValueOf(object row, string field, IList list)
        {
            if (row is DataRowView drv) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            if (row == null || string.IsNullOrEmpty(field)) return null;
            var props = list is ITypedList tl ? tl.GetItemProperties(null) : TypeDescriptor.GetProperties(row);
            return (props.Find(field, true) ?? TypeDescriptor.GetProperties(row).Find(field, true))?.GetValue(row);
        }

        // Reads the rows of the source, sorts them and shows them in the grid.
        internal void Fill()
        {
            var g = GridControl;
            if (g == null || filling) return;
            filling = true;
            try
            {
                object focusedRow = GetRow(FocusedRowHandle);
                int focused = FocusedRowHandle;
                IList list = g.list;
                var items = list == null ? new List<object>() : list.Cast<object>().ToList();
                if (SortInfo.Count > 0)
                {
                    var keyed = items.Select((x, i) => (x, i)).ToList();
                    keyed.Sort((a, b) =>
                    {
                        foreach (var s in SortInfo)
                        {
                            object v1 = ValueOf(a.x, s.Column.FieldName, list), v2 = ValueOf(b.x, s.Column.FieldName, list);
                            var e = new CustomColumnSortEventArgs(v1, v2);
                            if (s.Column.SortMode == ColumnSortMode.Custom) CustomColumnSort?.Invoke(this, e);
                            int r = e.Handled ? e.Result : Compare(v1, v2);
                            if (s.SortOrder == ColumnSortOrder.Descending) r = -r;
                            if (r != 0) return r;
                        }
                        return a.i.CompareTo(b.i);
                    });
                    items = keyed.Select(p => p.x).ToList();
                }
                g.rows = items;

                var shown = ShownColumns().ToList();
                g.MultiSelect = OptionsSelection.MultiSelect;
                g.Rows.Clear();
                if (g.Columns.Count != shown.Count || shown.Where((c, i) => g.Columns[i].Tag != c).Any())
                {
                    g.Columns.Clear();
                    foreach (var c in shown)
                    {
                        object sample = items.Select(x => ValueOf(x, c.FieldName, list)).FirstOrDefault(v => v != null && !(v is DBNull));
                        // Only check editors change how a column looks. Other ColumnEdit items,
                        // such as combo boxes, spin or date editors, are shown as plain text cells
                        // here, whereas DevExpress draws and edits cells with the column's
                        // repository item.
                        bool check = c.ColumnEdit is RepositoryItemCheckEdit || sample is bool;
                        DataGridViewColumn dc = check ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                        dc.Name = c.Name ?? c.FieldName; dc.HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName; dc.Width = Math.Max(20, c.Width); dc.Tag = c;
                        // Header clicks never sort here, whatever OptionsCustomization.AllowSort
                        // says, and rows are ordered only by SortInfo. DevExpress sorts a column
                        // when its header is clicked if sorting is allowed.
                        dc.SortMode = DataGridViewColumnSortMode.NotSortable;
                        g.Columns.Add(dc);
                    }
                }
                if (g.Columns.Count > 0)
                    foreach (var x in items)
                    {
                        var r = new DataGridViewRow();
                        r.CreateCells(g);
                        for (int i = 0; i < shown.Count; i++) r.Cells[i].Value = CellValue(x, shown[i], list);
                        g.Rows.Add(r);
                    }
                int again = focusedRow == null ? 0 : items.IndexOf(focusedRow);
                if (again < 0) again = Math.Min(Math.Max(0, focused), items.Count - 1);
                SetCurrent(again);
            }
            finally { filling = false; }
            if (lastCount != RowCount) { bool first = lastCount < 0; lastCount = RowCount; if (!first) RowCountChanged?.Invoke(this, EventArgs.Empty); }
        }

        static int Compare(object v1, object v2)
        {
            if (v1 is DBNull) v1 = null;
            if (v2 is DBNull) v2 = null;
            if (v1 == null || v2 == null) return v1 == null ? (v2 == null ? 0 : -1) : 1;
            if (v1 is IComparable c && v1.GetType() == v2.GetType()) return c.CompareTo(v2);
            return string.Compare(Convert.ToString(v1), Convert.ToString(v2), StringComparison.CurrentCulture);
        }

        static object CellValue(object row, GridColumn c, IList list)
        {
            object v = ValueOf(row, c.FieldName, list);
            if (c.ColumnEdit is RepositoryItemCheckEdit ce && !(v is bool)) return v != null && Convert.ToString(v) == Convert.ToString(ce.ValueChecked);
            return v is DBNull ? null : v;
        }

        void SetCurrent(int handle)
        {
            var g = GridControl;
            if (g == null || handle < 0 || handle >= g.Rows.Count || g.Columns.Count == 0) return;
            try { g.CurrentCell = g.Rows[handle].Cells[0]; g.ClearSelection(); g.Rows[handle].Selected = true; } catch (InvalidOperationException) { }
        }

        public int FocusedRowHandle
        {
            get { var g = GridControl; return g?.CurrentCell != null && g.CurrentCell.RowIndex >= 0 ? g.CurrentCell.RowIndex : GridControl.InvalidRowHandle; }
            set => SetCurrent(value);
        }
        public int RowCount => Rows.Count;
        public bool IsDataRow(int rowHandle) => rowHandle >= 0 && rowHandle < Rows.Count;
        public object GetRow(int rowHandle) => IsDataRow(rowHandle) ? Rows[rowHandle] : null;
        public void RefreshData() => GridControl?.RefreshDataSource();
        public void RefreshRow(int rowHandle)
        {
            var g = GridControl;
            if (g == null || !IsDataRow(rowHandle) || rowHandle >= g.Rows.Count) return;
            for (int i = 0; i < g.Columns.Count; i++)
                if (g.Columns[i].Tag is GridColumn c) g.Rows[rowHandle].Cells[i].Value = CellValue(Rows[rowHandle], c, g.list);
        }
        /// <summary>
        /// DeleteRow is internal in this stub but public on the DevExpress GridView, where calling
        /// code can use it directly.
        /// </summary>
        internal void DeleteRow(int rowHandle)
        {
            object row = GetRow(rowHandle);
            if (row is DataRowView drv) drv.Delete();
            else if (row != null && GridControl.list != null && !GridControl.list.IsReadOnly && !GridControl.list.IsFixedSize) GridControl.list.Remove(row);
            if (row != null && !(GridControl.list is IBindingList)) GridControl.RefreshDataSource();
        }
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    public partial class BandedGridColumn : GridColumn { internal GridBand OwnerBand; }
    public partial class BandedGridColumnCollection : Collection<BandedGridColumn>
    {
        readonly GridBand band;
        public BandedGridColumnCollection(GridBand band) { this.band = band; }
        protected override void InsertItem(int index, BandedGridColumn item) { item.OwnerBand = band; base.InsertItem(index, item); }
    }
    public partial class GridBand : Component
    {
        public GridBand() { Columns = new BandedGridColumnCollection(this); }
        public string Name { get; set; }
        public string Caption { get; set; } = "";
        public int VisibleIndex { get; set; }
        public int Width { get; set; }
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public BandedGridColumnCollection Columns { get; }
    }
    public partial class GridBandCollection : Collection<GridBand> { public void AddRange(GridBand[] bands) { foreach (var b in bands) Add(b); } }

    // Columns show band by band, in each band's order.
    public partial class BandedGridView : GridView
    {
        public GridBandCollection Bands { get; } = new GridBandCollection();
        /// <summary>
        /// Band headers are not drawn: the bands only order the columns, and a band's Caption,
        /// Width and AppearanceHeader are stored only. DevExpress shows a row of band headers above
        /// the column headers.
        /// </summary>
        protected override IEnumerable<GridColumn> ShownColumns()
        {
            var inBands = Bands.OrderBy(b => b.VisibleIndex).SelectMany(b => b.Columns).Where(c => c.Visible).Cast<GridColumn>();
            return inBands.Concat(base.ShownColumns().Where(c => !(c is BandedGridColumn bc && bc.OwnerBand != null)));
        }
    }
}
