// Stand-in for DevExpress XtraGrid: GridControl over DataGridView showing the rows of its DataSource
// (DataTable, DataView, DataSet member, BindingSource, any IList such as an XPO collection) through its
// MainView's visible columns; row handles are the shown row indexes. Cell edits are written back to
// the source, changes of an IBindingList source are shown again. Visual options are stored only.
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
    public enum SummaryItemType { Sum, Min, Max, Count, Average, Custom, None }
    public enum UnboundColumnType { Bound, Integer, Decimal, DateTime, String, Boolean, Object }
}

namespace DevExpress.XtraGrid
{
    public enum ColumnSortMode { Default, Value, DisplayText, Custom }
    public enum FormatConditionEnum { None, Equal, NotEqual, Between, NotBetween, Less, Greater, GreaterOrEqual, LessOrEqual, Expression }

    public partial class GridSummaryItem
    {
        public GridSummaryItem() { }
        public GridSummaryItem(SummaryItemType type, string fieldName, string displayFormat) { SummaryType = type; FieldName = fieldName; DisplayFormat = displayFormat; }
        public SummaryItemType SummaryType { get; set; }
        public string FieldName { get; set; }
        public string DisplayFormat { get; set; }
    }
    public partial class GridColumnSummaryItem : GridSummaryItem
    {
        public GridColumnSummaryItem() { }
        public GridColumnSummaryItem(SummaryItemType type) : base(type, null, null) { }
        public GridColumnSummaryItem(SummaryItemType type, string fieldName, string displayFormat) : base(type, fieldName, displayFormat) { }
    }

    public partial class StyleFormatCondition
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public GridColumn Column { get; set; }
        public FormatConditionEnum Condition { get; set; }
        public object Value1 { get; set; }
        public object Value2 { get; set; }
        public object Value { get => Value1; set => Value1 = value; }
        public bool ApplyToRow { get; set; }
        public string Expression { get; set; }
    }

    public partial class GridLevelNode
    {
        public string RelationName { get; set; }
        public BaseView LevelTemplate { get; set; }
        public List<GridLevelNode> Nodes { get; } = new List<GridLevelNode>();
    }
    public partial class GridLevelTree { public GridLevelNodeCollection Nodes { get; } = new GridLevelNodeCollection(); }
    public partial class GridLevelNodeCollection : Collection<GridLevelNode> { public void AddRange(GridLevelNode[] nodes) { foreach (var n in nodes) Add(n); } }

    public partial class NavigatorButton { public bool Visible { get; set; } = true; public bool Enabled { get; set; } = true; public string Hint { get; set; } }
    public partial class NavigatorButtons
    {
        public NavigatorButton First { get; } = new NavigatorButton();
        public NavigatorButton PrevPage { get; } = new NavigatorButton();
        public NavigatorButton Prev { get; } = new NavigatorButton();
        public NavigatorButton Next { get; } = new NavigatorButton();
        public NavigatorButton NextPage { get; } = new NavigatorButton();
        public NavigatorButton Last { get; } = new NavigatorButton();
        public NavigatorButton Append { get; } = new NavigatorButton();
        public NavigatorButton Remove { get; } = new NavigatorButton();
        public NavigatorButton Edit { get; } = new NavigatorButton();
        public NavigatorButton EndEdit { get; } = new NavigatorButton();
        public NavigatorButton CancelEdit { get; } = new NavigatorButton();
    }
    public partial class ControlNavigator { public NavigatorButtons Buttons { get; } = new NavigatorButtons(); public bool Visible { get; set; } = true; }

    public partial class ViewCollection : Collection<BaseView> { public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); } }

    public partial class GridControl : DataGridView, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;
        object dataSource;
        string dataMember = "";
        BaseView mainView;
        IBindingList watched;
        bool refreshPending;
        internal List<object> rows = new List<object>();
        internal IList list;
        Panel navigator;

        public GridControl()
        {
            AutoGenerateColumns = false;
            AllowUserToAddRows = false;
            AllowUserToDeleteRows = false;
            AllowUserToResizeRows = false;
            RowHeadersWidth = 24;
            SelectionMode = DataGridViewSelectionMode.FullRowSelect;
            MultiSelect = false;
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
        string bindingMember;
        void OnBindingMember(object sender, EventArgs e) { var b = (BindingSource)sender; if (b.DataMember.Length > 0) bindingMember = b.DataMember; }
        public new string DataMember { get => dataMember; set { dataMember = value ?? ""; RefreshDataSource(); } }
        public BaseView MainView { get => mainView; set { mainView = value; if (value != null) value.GridControl = this; RefreshDataSource(); } }
        public BaseView DefaultView => mainView;
        public BaseView FocusedView => mainView;
        public ViewCollection ViewCollection { get; } = new ViewCollection();
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public GridLevelTree LevelTree { get; } = new GridLevelTree();
        public bool ShowOnlyPredefinedDetails { get; set; }
        public bool UseEmbeddedNavigator { get; set; }
        public ControlNavigator EmbeddedNavigator { get; } = new ControlNavigator();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        bool initializing;
        void ISupportInitialize.BeginInit() => initializing = true;
        void ISupportInitialize.EndInit() { initializing = false; RefreshDataSource(); }
        public void BeginUpdate() { }
        public void EndUpdate() => RefreshDataSource();
        public void ForceInitialize() => RefreshDataSource();

        protected override void OnCreateControl() { base.OnCreateControl(); RefreshDataSource(); BuildNavigator(); }

        IList ResolveList()
        {
            if (dataSource == null) return null;
            if (dataSource is DataSet ds && dataMember.Length == 0) return ds.Tables.Count > 0 ? ds.Tables[0].DefaultView : null;
            // Mono's BindingSource drops a member set before its table was named: set it again once the table is there.
            if (dataSource is BindingSource b && b.List is DataViewManager && bindingMember != null && b.DataSource is DataSet set && set.Tables.Contains(bindingMember))
                b.DataMember = bindingMember;
            return ListBindingHelper.GetList(dataSource, dataMember) as IList;
        }

        public void RefreshDataSource()
        {
            var gv = mainView as GridView;
            if (gv == null || initializing || gv.IsInitializing) return;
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
            if (mainView is GridView gv && gv.writing) return;
            if (!IsHandleCreated) { RefreshDataSource(); return; }
            if (refreshPending) return;
            refreshPending = true;
            BeginInvoke((Action)(() => { refreshPending = false; RefreshDataSource(); }));
        }

        void BuildNavigator()
        {
            if (!UseEmbeddedNavigator || navigator != null) return;
            navigator = new Panel { Height = 24, Anchor = AnchorStyles.Left | AnchorStyles.Right | AnchorStyles.Bottom, Bounds = new Rectangle(0, Height - 24, Width, 24) };
            var b = EmbeddedNavigator.Buttons;
            var gv = mainView as GridView;
            var specs = new (NavigatorButton nb, string text, Action act)[]
            {
                (b.First, "|<", () => gv?.MoveFirst()), (b.Prev, "<", () => gv?.MovePrev()),
                (b.Next, ">", () => gv?.MoveNext()), (b.Last, ">|", () => gv?.MoveLast()),
                (b.Remove, "-", () => { if (gv != null && gv.OptionsBehavior.AllowDeleteRows != DefaultBoolean.False) gv.DeleteRow(gv.FocusedRowHandle); }),
            };
            int x = 2;
            foreach (var s in specs)
            {
                if (!s.nb.Visible) continue;
                var act = s.act;
                var btn = new Button { Text = s.text, Width = 28, Height = 22, Location = new Point(x, 1), TabStop = false };
                btn.Click += (o, e) => act();
                navigator.Controls.Add(btn);
                x += 30;
            }
            Controls.Add(navigator);
        }

        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); if (navigator != null) navigator.Bounds = new Rectangle(0, Height - 24, Width, 24); }
        protected override void OnCurrentCellChanged(EventArgs e) { base.OnCurrentCellChanged(e); (mainView as GridView)?.OnFocusChanged(); }
        protected override void OnDoubleClick(EventArgs e) { base.OnDoubleClick(e); (mainView as GridView)?.RaiseDoubleClick(e); }
        protected override void OnCellClick(DataGridViewCellEventArgs e) { base.OnCellClick(e); (mainView as GridView)?.RaiseRowCellClick(e); }
        protected override void OnCellValueChanged(DataGridViewCellEventArgs e) { base.OnCellValueChanged(e); (mainView as GridView)?.WriteBack(e.RowIndex, e.ColumnIndex); }
        protected override void OnCurrentCellDirtyStateChanged(EventArgs e)
        {
            base.OnCurrentCellDirtyStateChanged(e);
            if (IsCurrentCellDirty && CurrentCell is DataGridViewCheckBoxCell) CommitEdit(DataGridViewDataErrorContexts.Commit);
        }
        protected override void OnKeyDown(KeyEventArgs e)
        {
            base.OnKeyDown(e);
            if (e.KeyCode == Keys.Delete && mainView is GridView gv && gv.OptionsBehavior.AllowDeleteRows == DefaultBoolean.True && !IsCurrentCellInEditMode)
            { gv.DeleteRow(gv.FocusedRowHandle); e.Handled = true; }
        }
        // Format conditions colour the cells whose value meets them.
        protected override void OnCellFormatting(DataGridViewCellFormattingEventArgs e)
        {
            base.OnCellFormatting(e);
            if (!(mainView is GridView gv) || e.RowIndex < 0 || e.ColumnIndex < 0 || !(Columns[e.ColumnIndex].Tag is GridColumn col)) return;
            foreach (var fc in gv.FormatConditions)
            {
                if (fc.Column != col && !fc.ApplyToRow) continue;
                object v = gv.GetRowCellValue(e.RowIndex, fc.Column ?? col);
                bool eq = Equals(Convert.ToString(v), Convert.ToString(fc.Value1));
                if (!(fc.Condition == FormatConditionEnum.Equal ? eq : fc.Condition == FormatConditionEnum.NotEqual && !eq)) continue;
                if (fc.Appearance.Options.UseForeColor) e.CellStyle.ForeColor = fc.Appearance.ForeColor;
                if (fc.Appearance.Options.UseBackColor) e.CellStyle.BackColor = fc.Appearance.BackColor;
                if (fc.Appearance.Options.UseFont && fc.Appearance.Font != null) e.CellStyle.Font = fc.Appearance.Font;
            }
        }
        protected override void OnDataError(bool displayErrorDialogIfNoHandler, DataGridViewDataErrorEventArgs e) { e.ThrowException = false; }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public partial class GridColumn : Component
    {
        bool visible;
        public string Name { get; set; }
        public string Caption { get; set; } = "";
        public string FieldName { get; set; } = "";
        public bool Visible { get => visible; set { visible = value; View?.Layout(); } }
        public int VisibleIndex { get; set; } = -1;
        public int Width { get; set; } = 75;
        public int MinWidth { get; set; }
        public int AbsoluteIndex => View?.Columns.IndexOf(this) ?? -1;
        public ColumnSortOrder SortOrder { get; set; }
        public int SortIndex { get; set; } = -1;
        public int GroupIndex { get; set; } = -1;
        public ColumnSortMode SortMode { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public RepositoryItem ColumnEdit { get; set; }
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public GridColumnSummaryItemCollection Summary { get; } = new GridColumnSummaryItemCollection();
        public GridSummaryItem SummaryItem { get; } = new GridColumnSummaryItem();
        public UnboundColumnType UnboundType { get; set; }
        public string ToolTip { get; set; }
        public object Tag { get; set; }
        public GridView View { get; internal set; }
        public override string ToString() => Caption.Length > 0 ? Caption : FieldName;
    }
    public partial class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowFocus { get; set; } = true;
        public DefaultBoolean AllowSort { get; set; }
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool FixedWidth { get; set; }
        public bool ShowCaption { get; set; } = true;
        public DefaultBoolean AllowGroup { get; set; }
    }
    public partial class OptionsColumnFilter { public bool AllowFilter { get; set; } = true; public bool AllowAutoFilter { get; set; } = true; }
    public partial class GridColumnSummaryItemCollection : Collection<GridSummaryItem> { public void AddRange(GridSummaryItem[] items) { foreach (var i in items) Add(i); } }

    public partial class GridColumnSortInfo
    {
        public GridColumnSortInfo(GridColumn column, ColumnSortOrder sortOrder) { Column = column; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public ColumnSortOrder SortOrder { get; }
    }
    public partial class GridColumnSortInfoCollection : Collection<GridColumnSortInfo>
    {
        public void AddRange(GridColumnSortInfo[] items) { foreach (var i in items) Add(i); }
    }

    public partial class GridColumnCollection : Collection<GridColumn>
    {
        readonly GridView view;
        public GridColumnCollection(GridView view) { this.view = view; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) Add(c); }
        public GridColumn this[string fieldName] => ColumnByFieldName(fieldName);
        public GridColumn ColumnByFieldName(string fieldName) => this.FirstOrDefault(c => string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase));
        public GridColumn ColumnByName(string name) => this.FirstOrDefault(c => c.Name == name);
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Caption = fieldName }; Add(c); return c; }
        public GridColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        protected override void InsertItem(int index, GridColumn item) { item.View = view; base.InsertItem(index, item); view.Layout(); }
        protected override void RemoveItem(int index) { base.RemoveItem(index); view.Layout(); }
        protected override void ClearItems() { base.ClearItems(); view.Layout(); }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public partial class BaseView : Component, ISupportInitialize
    {
        public string Name { get; set; }
        public GridControl GridControl { get; set; }
        public bool IsInitializing { get; private set; }
        public virtual void BeginInit() => IsInitializing = true;
        public virtual void EndInit() { IsInitializing = false; GridControl?.RefreshDataSource(); }
        public void BeginUpdate() { }
        public void EndUpdate() { }
        public void BeginDataUpdate() { }
        public void EndDataUpdate() => GridControl?.RefreshDataSource();
        public event EventHandler DoubleClick;
        public event EventHandler Click;
        internal void RaiseDoubleClick(EventArgs e) => DoubleClick?.Invoke(this, e);
        internal void RaiseClick(EventArgs e) => Click?.Invoke(this, e);
    }

    public partial class ColumnView : BaseView { }

    public partial class CustomColumnSortEventArgs : EventArgs
    {
        public CustomColumnSortEventArgs(GridColumn column, object value1, object value2, int listSourceRowIndex1, int listSourceRowIndex2, ColumnSortOrder sortOrder)
        { Column = column; Value1 = value1; Value2 = value2; ListSourceRowIndex1 = listSourceRowIndex1; ListSourceRowIndex2 = listSourceRowIndex2; SortOrder = sortOrder; }
        public GridColumn Column { get; }
        public object Value1 { get; }
        public object Value2 { get; }
        public int ListSourceRowIndex1 { get; }
        public int ListSourceRowIndex2 { get; }
        public ColumnSortOrder SortOrder { get; }
        public bool Handled { get; set; }
        public int Result { get; set; }
    }
    public delegate void CustomColumnSortEventHandler(object sender, CustomColumnSortEventArgs e);

    public partial class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prevFocusedRowHandle, int focusedRowHandle) { PrevFocusedRowHandle = prevFocusedRowHandle; FocusedRowHandle = focusedRowHandle; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public partial class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public partial class RowCellCustomDrawEventArgs : EventArgs
    {
        public int RowHandle { get; set; }
        public GridColumn Column { get; set; }
        public object CellValue { get; set; }
        public string DisplayText { get; set; }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool Handled { get; set; }
    }
    public delegate void RowCellCustomDrawEventHandler(object sender, RowCellCustomDrawEventArgs e);
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public partial class GridViewAppearances
    {
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupRow { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
    }
    public partial class GridOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public DefaultBoolean AllowDeleteRows { get; set; }
        public DefaultBoolean AllowAddRows { get; set; }
        public bool AllowIncrementalSearch { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
    }
    public partial class GridOptionsView
    {
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowFooter { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        public bool ShowIndicator { get; set; } = true;
        public bool ShowGroupedColumns { get; set; }
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowBands { get; set; } = true;
        public bool RowAutoHeight { get; set; }
    }
    public partial class GridOptionsSelection { public bool MultiSelect { get; set; } public bool EnableAppearanceFocusedCell { get; set; } = true; public bool EnableAppearanceFocusedRow { get; set; } = true; }
    public partial class GridOptionsCustomization
    {
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
    }
    public partial class GridOptionsFilter { public bool AllowFilterEditor { get; set; } = true; public bool AllowColumnMRUFilterList { get; set; } = true; }
    public partial class GridOptionsFind { public bool AllowFindPanel { get; set; } = true; public bool AlwaysVisible { get; set; } }
    public partial class OptionsColumnLayout { public bool AddNewColumns { get; set; } = true; public bool RemoveOldColumns { get; set; } = true; public bool StoreAllOptions { get; set; } }
    public partial class GridOptionsLayout { public OptionsColumnLayout Columns { get; } = new OptionsColumnLayout(); }
    public partial class GridOptionsMenu { public bool EnableColumnMenu { get; set; } = true; public bool ShowGroupSortSummaryItems { get; set; } = true; public bool EnableFooterMenu { get; set; } = true; public bool EnableGroupPanelMenu { get; set; } = true; }
    public partial class StyleFormatConditionCollection : Collection<StyleFormatCondition> { public void AddRange(StyleFormatCondition[] items) { foreach (var i in items) Add(i); } }

    public partial class RowCellClickEventArgs : MouseEventArgs
    {
        public RowCellClickEventArgs(MouseEventArgs e, int rowHandle, GridColumn column) : base(e.Button, e.Clicks, e.X, e.Y, e.Delta) { RowHandle = rowHandle; Column = column; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object CellValue { get; internal set; }
    }
    public delegate void RowCellClickEventHandler(object sender, RowCellClickEventArgs e);

    public partial class GridView : ColumnView
    {
        public GridView() { Columns = new GridColumnCollection(this); }
        public GridView(GridControl grid) : this() { GridControl = grid; }
        internal bool writing;
        bool filling;
        int lastFocused = GridControl.InvalidRowHandle, lastCount = -1;

        public GridColumnCollection Columns { get; }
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
        public int RowHeight { get; set; }
        public Rectangle CustomizationFormBounds { get; set; }
        public string ViewCaption { get; set; }

        public event FocusedRowChangedEventHandler FocusedRowChanged;
        public event CellValueChangedEventHandler CellValueChanged;
        public event CustomColumnSortEventHandler CustomColumnSort;
        public event RowCellClickEventHandler RowCellClick;
        public event RowCellCustomDrawEventHandler CustomDrawCell;
        public event EventHandler RowCountChanged;
        public event EventHandler SelectionChanged;

        DataGridView Grid => GridControl;
        List<object> Rows => GridControl?.rows ?? new List<object>();

        protected virtual IEnumerable<GridColumn> ShownColumns() => Columns.Where(c => c.Visible).OrderBy(c => c.VisibleIndex < 0 ? int.MaxValue : c.VisibleIndex).ThenBy(c => Columns.IndexOf(c));
        public IList<GridColumn> VisibleColumns => ShownColumns().ToList();

        internal void Layout() { if (!IsInitializing && GridControl != null && GridControl.IsHandleCreated) GridControl.RefreshDataSource(); }
        public override void EndInit() { base.EndInit(); }

        static PropertyDescriptor Prop(object row, string field, IList list)
        {
            if (row == null || string.IsNullOrEmpty(field)) return null;
            var props = list is ITypedList tl ? tl.GetItemProperties(null) : TypeDescriptor.GetProperties(row);
            return props.Find(field, true) ?? TypeDescriptor.GetProperties(row).Find(field, true);
        }
        static object ValueOf(object row, string field, IList list)
        {
            if (row is DataRowView drv) return drv.Row.Table.Columns.Contains(field) ? drv[field] : null;
            if (row is DataRow dr) return dr.Table.Columns.Contains(field) ? dr[field] : null;
            return Prop(row, field, list)?.GetValue(row);
        }

        // Reads the rows of the source, sorts them and shows them in the grid.
        internal void Fill()
        {
            var g = GridControl;
            if (g == null || filling) return;
            filling = true;
            try
            {
                object focusedRow = IsDataRow(FocusedRowHandle) ? Rows[FocusedRowHandle] : null;
                IList list = g.list;
                var items = list == null ? new List<object>() : list.Cast<object>().ToList();
                var sorts = SortInfo.Select(s => (s.Column, s.SortOrder)).Concat(Columns.Where(c => c.SortOrder != ColumnSortOrder.None && !SortInfo.Any(s => s.Column == c)).Select(c => (c, c.SortOrder))).ToList();
                if (sorts.Count > 0)
                {
                    var index = items.Select((x, i) => (x, i)).ToDictionary(p => p.x, p => p.i);
                    var keyed = items.Select((x, i) => (x, i)).ToList();
                    keyed.Sort((a, b) =>
                    {
                        foreach (var (col, order) in sorts)
                        {
                            object v1 = ValueOf(a.x, col.FieldName, list), v2 = ValueOf(b.x, col.FieldName, list);
                            int r = 0;
                            bool handled = false;
                            if (col.SortMode == ColumnSortMode.Custom && CustomColumnSort != null)
                            {
                                var e = new CustomColumnSortEventArgs(col, v1, v2, a.i, b.i, order);
                                CustomColumnSort(this, e);
                                if (e.Handled) { r = e.Result; handled = true; }
                            }
                            if (!handled) r = Compare(v1, v2);
                            if (order == ColumnSortOrder.Descending) r = -r;
                            if (r != 0) return r;
                        }
                        return a.i.CompareTo(b.i);
                    });
                    items = keyed.Select(p => p.x).ToList();
                }
                g.rows = items;

                if (Columns.Count == 0 && OptionsBehavior.AutoPopulateColumns && list != null) PopulateColumns();
                var shown = ShownColumns().ToList();
                bool editable = OptionsBehavior.Editable && !OptionsBehavior.ReadOnly;
                g.ReadOnly = !editable;
                g.MultiSelect = OptionsSelection.MultiSelect;
                g.Rows.Clear();
                if (g.Columns.Count != shown.Count || shown.Where((c, i) => g.Columns[i].Tag != c).Any())
                {
                    g.Columns.Clear();
                    foreach (var c in shown)
                    {
                        object sample = items.Select(x => ValueOf(x, c.FieldName, list)).FirstOrDefault(v => v != null && !(v is DBNull));
                        bool check = c.ColumnEdit is RepositoryItemCheckEdit || sample is bool;
                        DataGridViewColumn dc = check ? (DataGridViewColumn)new DataGridViewCheckBoxColumn() : new DataGridViewTextBoxColumn();
                        dc.Name = c.Name ?? c.FieldName; dc.HeaderText = c.Caption.Length > 0 ? c.Caption : c.FieldName; dc.Width = Math.Max(20, c.Width); dc.Tag = c;
                        dc.SortMode = DataGridViewColumnSortMode.NotSortable;
                        dc.ReadOnly = !c.OptionsColumn.AllowEdit || c.OptionsColumn.ReadOnly;
                        g.Columns.Add(dc);
                    }
                }
                if (g.Columns.Count > 0) foreach (var x in items)
                {
                    var r = new DataGridViewRow();
                    r.CreateCells(g);
                    for (int i = 0; i < shown.Count; i++) r.Cells[i].Value = CellValue(x, shown[i], list, r.Cells[i] is DataGridViewCheckBoxCell);
                    g.Rows.Add(r);
                }
                int again = focusedRow == null ? (items.Count > 0 ? 0 : -1) : items.IndexOf(focusedRow);
                if (again < 0 && items.Count > 0) again = Math.Min(Math.Max(0, lastFocused), items.Count - 1);
                SetCurrent(again);
            }
            finally { filling = false; }
            if (lastCount != RowCount) { bool first = lastCount < 0; lastCount = RowCount; if (!first) RowCountChanged?.Invoke(this, EventArgs.Empty); }
            OnFocusChanged();
        }

        static int Compare(object v1, object v2)
        {
            if (v1 is DBNull) v1 = null; if (v2 is DBNull) v2 = null;
            if (v1 == null || v2 == null) return v1 == null ? (v2 == null ? 0 : -1) : 1;
            if (v1 is IComparable c && v1.GetType() == v2.GetType()) return c.CompareTo(v2);
            return string.Compare(Convert.ToString(v1), Convert.ToString(v2), StringComparison.CurrentCulture);
        }

        object CellValue(object row, GridColumn c, IList list, bool check)
        {
            object v = ValueOf(row, c.FieldName, list);
            if (check)
            {
                var ce = c.ColumnEdit as RepositoryItemCheckEdit;
                return ce != null && !(v is bool) ? (object)(v != null && Equals(Convert.ToString(v), Convert.ToString(ce.ValueChecked))) : v is bool b && b;
            }
            string fs = c.DisplayFormat.FormatString;
            if (v is IFormattable f && !string.IsNullOrEmpty(fs)) return fs.Contains("{") ? string.Format(CultureInfo.CurrentCulture, fs, v) : f.ToString(fs, CultureInfo.CurrentCulture);
            return v is DBNull ? null : v;
        }

        void SetCurrent(int handle)
        {
            var g = Grid;
            if (g == null) return;
            if (handle < 0 || handle >= g.Rows.Count || g.Columns.Count == 0) { if (g.Rows.Count == 0) lastFocused = GridControl.InvalidRowHandle; return; }
            try { g.CurrentCell = g.Rows[handle].Cells[0]; g.ClearSelection(); g.Rows[handle].Selected = true; } catch (InvalidOperationException) { }
        }

        internal void OnFocusChanged()
        {
            if (filling) return;
            int now = FocusedRowHandle;
            if (now == lastFocused || (now < 0 && RowCount > 0)) return;
            int prev = lastFocused;
            lastFocused = now;
            FocusedRowChanged?.Invoke(this, new FocusedRowChangedEventArgs(prev, now));
        }

        internal void RaiseRowCellClick(DataGridViewCellEventArgs e)
        {
            if (e.RowIndex < 0 || RowCellClick == null) return;
            var col = e.ColumnIndex >= 0 ? Grid.Columns[e.ColumnIndex].Tag as GridColumn : null;
            var pos = Grid.PointToClient(Control.MousePosition);
            var args = new RowCellClickEventArgs(new MouseEventArgs(Control.MouseButtons == MouseButtons.None ? MouseButtons.Left : Control.MouseButtons, 1, pos.X, pos.Y, 0), e.RowIndex, col);
            args.CellValue = col == null ? null : GetRowCellValue(e.RowIndex, col);
            RowCellClick(this, args);
        }

        // A cell edited in the grid is written to the source row.
        internal void WriteBack(int rowIndex, int colIndex)
        {
            if (filling || rowIndex < 0 || colIndex < 0 || !(Grid.Columns[colIndex].Tag is GridColumn col)) return;
            object v = Grid.Rows[rowIndex].Cells[colIndex].Value;
            if (col.ColumnEdit is RepositoryItemCheckEdit ce && v is bool b) v = b ? ce.ValueChecked : ce.ValueUnchecked;
            Store(rowIndex, col, v);
            CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowIndex, col, GetRowCellValue(rowIndex, col)));
        }

        void Store(int handle, GridColumn col, object value)
        {
            object row = GetRow(handle);
            if (row == null) return;
            writing = true;
            try
            {
                if (row is DataRowView drv) { drv[col.FieldName] = value ?? DBNull.Value; drv.EndEdit(); }
                else
                {
                    var p = Prop(row, col.FieldName, GridControl.list);
                    if (p != null && !p.IsReadOnly)
                    {
                        Type t = Nullable.GetUnderlyingType(p.PropertyType) ?? p.PropertyType;
                        p.SetValue(row, value == null || t.IsInstanceOfType(value) ? value : Convert.ChangeType(value, t, CultureInfo.CurrentCulture));
                    }
                }
            }
            finally { writing = false; }
        }

        public int FocusedRowHandle
        {
            get { var g = Grid; return g?.CurrentCell != null && g.CurrentCell.RowIndex >= 0 ? g.CurrentCell.RowIndex : GridControl.InvalidRowHandle; }
            set { SetCurrent(value); OnFocusChanged(); }
        }
        public GridColumn FocusedColumn
        {
            get => Grid?.CurrentCell?.OwningColumn?.Tag as GridColumn;
            set { var g = Grid; int h = FocusedRowHandle; int i = g == null ? -1 : g.Columns.Cast<DataGridViewColumn>().ToList().FindIndex(c => c.Tag == value); if (h >= 0 && i >= 0) g.CurrentCell = g.Rows[h].Cells[i]; }
        }
        public int RowCount => Rows.Count;
        public int DataRowCount => Rows.Count;
        public bool IsDataRow(int rowHandle) => rowHandle >= 0 && rowHandle < Rows.Count;
        public bool IsValidRowHandle(int rowHandle) => IsDataRow(rowHandle);
        public object GetRow(int rowHandle) => IsDataRow(rowHandle) ? Rows[rowHandle] : null;
        public object GetFocusedRow() => GetRow(FocusedRowHandle);
        public DataRow GetDataRow(int rowHandle) => (GetRow(rowHandle) as DataRowView)?.Row ?? GetRow(rowHandle) as DataRow;
        public DataRow GetFocusedDataRow() => GetDataRow(FocusedRowHandle);
        public object GetRowCellValue(int rowHandle, GridColumn column) => column == null ? null : GetRowCellValue(rowHandle, column.FieldName);
        public object GetRowCellValue(int rowHandle, string fieldName) => IsDataRow(rowHandle) ? ValueOf(Rows[rowHandle], fieldName, GridControl.list) : null;
        public string GetRowCellDisplayText(int rowHandle, GridColumn column) => Convert.ToString(IsDataRow(rowHandle) ? CellValue(Rows[rowHandle], column, GridControl.list, false) : null);
        public object GetFocusedRowCellValue(GridColumn column) => GetRowCellValue(FocusedRowHandle, column);
        public object GetFocusedRowCellValue(string fieldName) => GetRowCellValue(FocusedRowHandle, fieldName);
        public void SetRowCellValue(int rowHandle, GridColumn column, object value) { if (column == null || !IsDataRow(rowHandle)) return; Store(rowHandle, column, value); RefreshRow(rowHandle); CellValueChanged?.Invoke(this, new CellValueChangedEventArgs(rowHandle, column, value)); }
        public void SetRowCellValue(int rowHandle, string fieldName, object value) => SetRowCellValue(rowHandle, Columns.ColumnByFieldName(fieldName) ?? new GridColumn { FieldName = fieldName }, value);
        public void SetFocusedRowCellValue(GridColumn column, object value) => SetRowCellValue(FocusedRowHandle, column, value);
        public void SetFocusedRowCellValue(string fieldName, object value) => SetRowCellValue(FocusedRowHandle, fieldName, value);
        public void RefreshData() => GridControl?.RefreshDataSource();
        public void RefreshRow(int rowHandle)
        {
            var g = Grid;
            if (g == null || !IsDataRow(rowHandle) || rowHandle >= g.Rows.Count) return;
            for (int i = 0; i < g.Columns.Count; i++)
                if (g.Columns[i].Tag is GridColumn c) g.Rows[rowHandle].Cells[i].Value = CellValue(Rows[rowHandle], c, GridControl.list, g.Rows[rowHandle].Cells[i] is DataGridViewCheckBoxCell);
        }
        public void SelectRow(int rowHandle) { if (Grid != null && IsDataRow(rowHandle) && rowHandle < Grid.Rows.Count) { Grid.Rows[rowHandle].Selected = true; SelectionChanged?.Invoke(this, EventArgs.Empty); } }
        public void UnselectRow(int rowHandle) { if (Grid != null && IsDataRow(rowHandle) && rowHandle < Grid.Rows.Count) Grid.Rows[rowHandle].Selected = false; }
        public void SelectAll() { Grid?.SelectAll(); }
        public void ClearSelection() { Grid?.ClearSelection(); }
        public int[] GetSelectedRows() => Grid == null ? new int[0] : Grid.SelectedRows.Cast<DataGridViewRow>().Select(r => r.Index).OrderBy(i => i).ToArray();
        public int SelectedRowsCount => GetSelectedRows().Length;
        public void MoveFirst() => FocusedRowHandle = 0;
        public void MoveLast() => FocusedRowHandle = RowCount - 1;
        public void MoveNext() { if (FocusedRowHandle + 1 < RowCount) FocusedRowHandle = FocusedRowHandle + 1; }
        public void MovePrev() { if (FocusedRowHandle > 0) FocusedRowHandle = FocusedRowHandle - 1; }
        public void DeleteRow(int rowHandle)
        {
            object row = GetRow(rowHandle);
            if (row == null) return;
            if (row is DataRowView drv) drv.Delete();
            else if (GridControl.list != null && !GridControl.list.IsReadOnly && !GridControl.list.IsFixedSize) GridControl.list.Remove(row);
            if (!(GridControl.list is IBindingList)) GridControl.RefreshDataSource();
        }
        public void DeleteSelectedRows() { foreach (var r in GetSelectedRows().Select(GetRow).ToList()) DeleteRow(Rows.IndexOf(r)); }
        public void PopulateColumns()
        {
            var list = GridControl?.list;
            if (list == null) return;
            PropertyDescriptorCollection props = list is ITypedList tl ? tl.GetItemProperties(null) : list.Count > 0 ? TypeDescriptor.GetProperties(list[0]) : new PropertyDescriptorCollection(null);
            if (props.Count == 0) return;
            Columns.Clear();
            int i = 0;
            foreach (PropertyDescriptor p in props) { var c = Columns.AddField(p.Name); c.Visible = true; c.VisibleIndex = i++; }
        }
        public void ExpandAllGroups() { }
        public void CollapseAllGroups() { }
        public void BestFitColumns() => Grid?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.AllCells);
        public void ShowEditor() => Grid?.BeginEdit(true);
        public void CloseEditor() => Grid?.EndEdit();
        public void PostEditor() => Grid?.CommitEdit(DataGridViewDataErrorContexts.Commit);
        public bool UpdateCurrentRow() { Grid?.EndEdit(); return true; }
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    public partial class BandedGridColumn : GridColumn
    {
        public GridBand OwnerBand { get; internal set; }
        public int RowIndex { get; set; }
        public int ColVIndex { get; set; }
    }
    public partial class BandedGridColumnCollection : Collection<BandedGridColumn>
    {
        readonly GridBand band;
        public BandedGridColumnCollection(GridBand band) { this.band = band; }
        protected override void InsertItem(int index, BandedGridColumn item) { item.OwnerBand = band; base.InsertItem(index, item); }
        public void AddRange(BandedGridColumn[] columns) { foreach (var c in columns) Add(c); }
    }
    public partial class GridBand : Component
    {
        public GridBand() { Columns = new BandedGridColumnCollection(this); }
        public string Name { get; set; }
        public string Caption { get; set; } = "";
        public bool Visible { get; set; } = true;
        public int VisibleIndex { get; set; }
        public int Width { get; set; }
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public BandedGridColumnCollection Columns { get; }
        public GridBandCollection Children { get; } = new GridBandCollection();
    }
    public partial class GridBandCollection : Collection<GridBand> { public void AddRange(GridBand[] bands) { foreach (var b in bands) Add(b); } }

    // Columns show band by band, in each band's order.
    public partial class BandedGridView : GridView
    {
        public BandedGridView() { }
        public GridBandCollection Bands { get; } = new GridBandCollection();
        public int BandPanelRowHeight { get; set; }
        protected override IEnumerable<GridColumn> ShownColumns()
        {
            if (Bands.Count == 0) return base.ShownColumns();
            var inBands = Bands.Where(b => b.Visible).OrderBy(b => b.VisibleIndex).SelectMany(b => b.Columns).Where(c => c.Visible).Cast<GridColumn>();
            var loose = base.ShownColumns().Where(c => !(c is BandedGridColumn bc && bc.OwnerBand != null));
            return inBands.Concat(loose);
        }
    }
}
