// Stands in for DevExpress WinForms grid (DevExpress.XtraGrid): GridControl hosts a System.Windows.Forms
// DataGridView in virtual mode; GridView keeps the bound rows, applies the active filter (criteria language)
// and sorting, answers row handles, saves/restores layouts as XML and exports the visible rows to .xlsx.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Drawing;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Windows.Forms;
using System.Xml;
using DevExpress.Data;
using DevExpress.Data.Filtering;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using DevExpress.XtraGrid.Views.Base;
using DevExpress.XtraGrid.Views.Grid;
using DevExpress.XtraGrid.Views.Grid.ViewInfo;

namespace DevExpress.XtraGrid
{
    public class ViewCollection : CollectionBase
    {
        readonly GridControl owner;
        internal ViewCollection(GridControl owner) { this.owner = owner; }
        public BaseView this[int index] => (BaseView)List[index];
        public int Add(BaseView view) { int i = List.Contains(view) ? List.IndexOf(view) : List.Add(view); view.SetGridControl(owner); return i; }
        public void AddRange(BaseView[] views) { foreach (var v in views) Add(v); }
        public bool Contains(BaseView view) => List.Contains(view);
    }

    public class GridControl : UserControl, ISupportInitialize
    {
        public const int InvalidRowHandle = int.MinValue;
        public const int AutoFilterRowHandle = -2147483646;
        public const int NewItemRowHandle = -2147483647;
        internal readonly DataGridView Grid;
        internal readonly Panel FilterPanel;
        internal readonly CheckBox FilterEnabledBox;
        internal readonly Label FilterLabel;
        internal readonly Button FilterClearButton;
        BaseView mainView;
        object dataSource;

        public GridControl()
        {
            Grid = new DataGridView
            {
                Dock = DockStyle.Fill,
                VirtualMode = true,
                ReadOnly = true,
                AllowUserToAddRows = false,
                AllowUserToDeleteRows = false,
                AllowUserToResizeRows = false,
                RowHeadersWidth = 24,
                SelectionMode = DataGridViewSelectionMode.FullRowSelect,
                MultiSelect = false,
                AutoGenerateColumns = false,
                BackgroundColor = SystemColors.Window,
                ColumnHeadersHeightSizeMode = DataGridViewColumnHeadersHeightSizeMode.DisableResizing,
                ColumnHeadersHeight = 22,
                StandardTab = true,
            };
            FilterPanel = new Panel { Dock = DockStyle.Bottom, Height = 22, Visible = false, BackColor = SystemColors.Info };
            FilterClearButton = new Button { Text = "×", Dock = DockStyle.Left, Width = 22, FlatStyle = FlatStyle.Flat, TabStop = false };
            FilterEnabledBox = new CheckBox { Dock = DockStyle.Left, Width = 20, Checked = true, TabStop = false };
            FilterLabel = new Label { Dock = DockStyle.Fill, TextAlign = ContentAlignment.MiddleLeft, AutoEllipsis = true };
            FilterPanel.Controls.Add(FilterLabel);
            FilterPanel.Controls.Add(FilterEnabledBox);
            FilterPanel.Controls.Add(FilterClearButton);
            Controls.Add(Grid);
            Controls.Add(FilterPanel);
            ViewCollection = new ViewCollection(this);
            Size = new Size(400, 200);
        }

        public ViewCollection ViewCollection { get; }
        public ViewCollection Views => ViewCollection;
        public RepositoryItemCollection RepositoryItems { get; } = new RepositoryItemCollection();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public bool UseEmbeddedNavigator { get; set; }
        public bool ShowOnlyPredefinedDetails { get; set; }
        public string DataMember { get; set; } = "";

        public BaseView MainView
        {
            get => mainView;
            set
            {
                if (mainView == value) return;
                mainView?.Detach();
                mainView = value;
                if (value != null) { ViewCollection.Add(value); value.Attach(); value.OnDataSourceChanged(); }
            }
        }
        public BaseView FocusedView { get => mainView; set => MainView = value; }
        public BaseView DefaultView => mainView;

        /// <summary>The bound rows: a DataTable, DataView, DataSet (first table), IListSource or IList.</summary>
        public object DataSource
        {
            get => dataSource;
            set { dataSource = value; mainView?.OnDataSourceChanged(); }
        }

        internal IList ResolveList()
        {
            object ds = dataSource;
            if (ds == null) return null;
            if (ds is DataSet set)
            {
                if (!string.IsNullOrEmpty(DataMember) && set.Tables.Contains(DataMember)) return set.Tables[DataMember].DefaultView;
                return set.Tables.Count > 0 ? set.Tables[0].DefaultView : null;
            }
            if (ds is DataTable t) return t.DefaultView;
            if (ds is IListSource ls) return ls.GetList();
            if (ds is IList l) return l;
            if (ds is IEnumerable e) return e.Cast<object>().ToList();
            return new[] { ds };
        }

        public override ContextMenuStrip ContextMenuStrip { get => base.ContextMenuStrip; set => base.ContextMenuStrip = value; }

        public void RefreshDataSource() => mainView?.OnDataSourceChanged();
        public void ForceInitialize() { }
        public void BeginUpdate() { Grid.SuspendLayout(); }
        public void EndUpdate() { Grid.ResumeLayout(); mainView?.RefreshData(); }
        // While the designer builds the grid the DataGridView is left alone; EndInit builds it once.
        internal bool Initializing;
        public void BeginInit() { Initializing = true; }
        public void EndInit() { Initializing = false; mainView?.Attach(); }
        public void ExportToXlsx(string path) => (mainView as ColumnView)?.ExportToXlsx(path);
        public void ExportToXlsx(string path, XtraPrinting.XlsxExportOptions options) => (mainView as ColumnView)?.ExportToXlsx(path, options);
    }
}

namespace DevExpress.XtraPrinting
{
    public enum TextExportMode { Value, Text }
    public class XlsxExportOptions
    {
        public XlsxExportOptions() { }
        public XlsxExportOptions(TextExportMode mode) { TextExportMode = mode; }
        public TextExportMode TextExportMode { get; set; } = TextExportMode.Value;
        public string SheetName { get; set; } = "Sheet";
        public bool ShowGridLines { get; set; } = true;
    }
    public class XlsxExportOptionsEx : XlsxExportOptions
    {
        public DevExpress.Export.ExportType ExportType { get; set; }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FilterPopupMode { Default, List, CheckedList, Excel, DateSmart, Date, DateAlt, Custom }
    public enum ColumnFilterType { None, Value, AutoFilter, Custom }

    public class ColumnFilterInfo
    {
        public static readonly ColumnFilterInfo Empty = new ColumnFilterInfo();
        public ColumnFilterInfo() { }
        public ColumnFilterInfo(string filterString) : this(CriteriaOperator.Parse(filterString)) { }
        public ColumnFilterInfo(CriteriaOperator criteria) { FilterCriteria = criteria; Type = ReferenceEquals(criteria, null) ? ColumnFilterType.None : ColumnFilterType.Custom; }
        public ColumnFilterInfo(ColumnFilterType type, CriteriaOperator criteria) { FilterCriteria = criteria; Type = type; }
        public CriteriaOperator FilterCriteria { get; }
        public string FilterString => CriteriaOperator.ToString(FilterCriteria);
        public ColumnFilterType Type { get; }
        public object Value { get; set; }
        public override string ToString() => FilterString;
    }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowFocus { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowMove { get; set; } = true;
        public bool AllowSize { get; set; } = true;
        public bool AllowGroup { get; set; } = true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowInExpressionEditor { get; set; } = true;
        public bool ShowCaption { get; set; } = true;
        public bool FixedWidth { get; set; }
    }

    public class OptionsColumnFilter
    {
        public FilterPopupMode FilterPopupMode { get; set; }
        public bool AllowFilter { get; set; } = true;
        public bool AllowAutoFilter { get; set; } = true;
        public bool ImmediateUpdateAutoFilter { get; set; } = true;
        public DefaultBoolean ShowEmptyDateFilter { get; set; }
    }

    public class GridColumn : Component
    {
        internal ColumnView view;
        string fieldName = "", caption = "";
        bool visible;
        int visibleIndex = -1, width = 75;
        ColumnSortOrder sortOrder;
        RepositoryItem columnEdit;

        public string Name { get; set; } = "";
        public string FieldName { get => fieldName; set { fieldName = value ?? ""; Changed(); } }
        public string Caption { get => caption; set { caption = value ?? ""; Changed(); } }
        public string CustomizationCaption { get; set; } = "";
        public string ToolTip { get; set; } = "";
        public object Tag { get; set; }
        public int MinWidth { get; set; } = 20;
        public int MaxWidth { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo GroupFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public AppearanceObject AppearanceHeader { get; } = new AppearanceObject();
        public UnboundColumnType UnboundType { get; set; }
        public string UnboundExpression { get; set; } = "";
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public int GroupIndex { get; set; } = -1;
        public int SortIndex { get; set; } = -1;
        public ColumnView View => view;
        public int AbsoluteIndex => view == null ? -1 : view.Columns.IndexOf(this);
        public bool IsUnbound => UnboundType != UnboundColumnType.Bound;

        public bool Visible
        {
            get => visible;
            set
            {
                if (visible == value) return;
                visible = value;
                if (value && visibleIndex < 0) visibleIndex = view == null ? 0 : view.Columns.Cast<GridColumn>().Where(c => c.visible && c != this).Select(c => c.visibleIndex + 1).DefaultIfEmpty(0).Max();
                if (!value) visibleIndex = -1;
                Changed();
            }
        }
        public int VisibleIndex
        {
            get => visible ? visibleIndex : -1;
            set { visibleIndex = value; visible = value >= 0; Changed(); }
        }
        public int Width { get => width; set { width = value; Changed(); } }
        internal void SetWidthFromGrid(int w) => width = w;
        public RepositoryItem ColumnEdit { get => columnEdit; set { columnEdit = value; Changed(); } }
        public RepositoryItem RealColumnEdit => columnEdit;
        public ColumnSortOrder SortOrder
        {
            get => sortOrder;
            set { sortOrder = value; if (value == ColumnSortOrder.None) SortIndex = -1; else if (SortIndex < 0) SortIndex = 0; view?.OnSortChanged(); }
        }
        /// <summary>The column's filter: the part of the view's active filter that concerns this column.</summary>
        public ColumnFilterInfo FilterInfo
        {
            get => view?.ActiveFilter.GetColumnFilter(this) ?? ColumnFilterInfo.Empty;
            set => view?.ActiveFilter.SetColumnFilter(this, value);
        }
        public string FilterString => FilterInfo.FilterString;
        public void ClearFilter() => FilterInfo = ColumnFilterInfo.Empty;
        public void BestFit() { }
        public string GetCaption() => string.IsNullOrEmpty(caption) ? fieldName : caption;
        public override string ToString() => GetCaption();
        void Changed() => view?.OnColumnsChanged();
    }

    public class GridColumnCollection : CollectionBase, IEnumerable<GridColumn>
    {
        readonly ColumnView view;
        internal GridColumnCollection(ColumnView view) { this.view = view; }
        public GridColumn this[int index] => (GridColumn)List[index];
        /// <summary>The column bound to this field name (or, failing that, with this Name).</summary>
        public GridColumn this[string fieldName] => ColumnByFieldName(fieldName) ?? ColumnByName(fieldName);
        public GridColumn ColumnByFieldName(string fieldName)
        {
            foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.Ordinal)) return c;
            foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }
        public GridColumn ColumnByName(string name) { foreach (GridColumn c in List) if (c.Name == name) return c; return null; }
        public int Add(GridColumn column) { column.view = view; int i = List.Add(column); view.OnColumnsChanged(); return i; }
        public GridColumn AddField(string fieldName) { var c = new GridColumn { FieldName = fieldName, Name = "col" + fieldName }; Add(c); return c; }
        public GridColumn AddVisible(string fieldName) { var c = AddField(fieldName); c.Visible = true; return c; }
        public GridColumn AddVisible(string fieldName, string caption) { var c = AddVisible(fieldName); c.Caption = caption; return c; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) { c.view = view; List.Add(c); } view.OnColumnsChanged(); }
        public void Remove(GridColumn column) { List.Remove(column); view.OnColumnsChanged(); }
        public int IndexOf(GridColumn column) => List.IndexOf(column);
        public bool Contains(GridColumn column) => List.Contains(column);
        protected override void OnClearComplete() { view.OnColumnsChanged(); }
        IEnumerator<GridColumn> IEnumerable<GridColumn>.GetEnumerator() { foreach (GridColumn c in List) yield return c; }
    }
}

namespace DevExpress.XtraGrid.Views.Base
{
    public enum ShowButtonModeEnum { Default, ShowAlways, ShowForFocusedRow, ShowForFocusedCell, ShowOnlyInEditor }

    public class CustomColumnDisplayTextEventArgs : EventArgs
    {
        public CustomColumnDisplayTextEventArgs(GridColumn column, object value, string displayText, int rowHandle, int listSourceRowIndex)
        { Column = column; Value = value; DisplayText = displayText; RowHandle = rowHandle; ListSourceRowIndex = listSourceRowIndex; }
        public GridColumn Column { get; }
        public object Value { get; }
        public string DisplayText { get; set; }
        public int RowHandle { get; }
        public int ListSourceRowIndex { get; }
        public int GroupRowHandle => RowHandle;
        public bool IsForGroupRow => false;
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);

    public class FocusedRowChangedEventArgs : EventArgs
    {
        public FocusedRowChangedEventArgs(int prev, int focused) { PrevFocusedRowHandle = prev; FocusedRowHandle = focused; }
        public int PrevFocusedRowHandle { get; }
        public int FocusedRowHandle { get; }
    }
    public delegate void FocusedRowChangedEventHandler(object sender, FocusedRowChangedEventArgs e);

    public class CellValueChangedEventArgs : EventArgs
    {
        public CellValueChangedEventArgs(int rowHandle, GridColumn column, object value) { RowHandle = rowHandle; Column = column; Value = value; }
        public int RowHandle { get; }
        public GridColumn Column { get; }
        public object Value { get; }
    }
    public delegate void CellValueChangedEventHandler(object sender, CellValueChangedEventArgs e);

    public class ViewColumnFilterInfo
    {
        public ViewColumnFilterInfo(GridColumn column, ColumnFilterInfo filter) { Column = column; Filter = filter; }
        public GridColumn Column { get; }
        public ColumnFilterInfo Filter { get; }
    }

    /// <summary>The view's active filter: one entry per filtered column (Column is Nothing for a filter over several).</summary>
    public class ViewFilter : IEnumerable, ICloneable
    {
        readonly List<ViewColumnFilterInfo> items = new List<ViewColumnFilterInfo>();
        internal ColumnView View;
        internal ViewFilter(ColumnView view) { View = view; }
        public int Count => items.Count;
        public bool IsEmpty => items.Count == 0;
        public ViewColumnFilterInfo this[int index] => items[index];
        public ViewColumnFilterInfo this[GridColumn column] => items.FirstOrDefault(i => i.Column == column);
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
        public object Clone() { var f = new ViewFilter(null); f.items.AddRange(items); return f; }

        public CriteriaOperator Criteria => GroupOperator.Combine(GroupOperatorType.And, items.Select(i => i.Filter.FilterCriteria));
        public string Expression => CriteriaOperator.ToString(Criteria);

        public void Add(ViewColumnFilterInfo info)
        {
            if (info == null || ReferenceEquals(info.Filter?.FilterCriteria, null)) return;
            var col = info.Column;
            // A filter read from another layout is matched to this view's column by field name.
            if (col != null && View != null && !View.Columns.Contains(col)) col = View.Columns.ColumnByFieldName(col.FieldName);
            if (col != null) items.RemoveAll(i => i.Column == col);
            items.Add(new ViewColumnFilterInfo(col, info.Filter));
            View?.OnFilterChanged();
        }
        public void Add(GridColumn column, ColumnFilterInfo filter) => Add(new ViewColumnFilterInfo(column, filter));
        public void Remove(GridColumn column) { if (items.RemoveAll(i => i.Column == column) > 0) View?.OnFilterChanged(); }
        public void Clear() { if (items.Count == 0) return; items.Clear(); View?.OnFilterChanged(); }

        internal ColumnFilterInfo GetColumnFilter(GridColumn column) => items.FirstOrDefault(i => i.Column == column)?.Filter ?? ColumnFilterInfo.Empty;
        internal void SetColumnFilter(GridColumn column, ColumnFilterInfo filter)
        {
            items.RemoveAll(i => i.Column == column);
            if (filter != null && !ReferenceEquals(filter.FilterCriteria, null)) items.Add(new ViewColumnFilterInfo(column, filter));
            View?.OnFilterChanged();
        }
        /// <summary>Replaces the filter with this criteria, splitting a top-level And into per-column parts.</summary>
        internal void SetCriteria(CriteriaOperator criteria)
        {
            items.Clear();
            if (!ReferenceEquals(criteria, null))
            {
                var parts = criteria is GroupOperator g && g.OperatorType == GroupOperatorType.And ? g.Operands : new List<CriteriaOperator> { criteria };
                foreach (var part in parts)
                {
                    var names = new HashSet<string>();
                    part.CollectProperties(names);
                    GridColumn col = names.Count == 1 && View != null ? View.Columns.ColumnByFieldName(names.First()) : null;
                    if (col != null && items.Any(i => i.Column == col)) col = null;
                    items.Add(new ViewColumnFilterInfo(col, new ColumnFilterInfo(part)));
                }
            }
            View?.OnFilterChanged();
        }
    }

    public abstract class BaseView : Component, ISupportInitialize
    {
        GridControl grid;
        public string Name { get; set; } = "";
        public object Tag { get; set; }
        public GridControl GridControl { get => grid; set => SetGridControl(value); }
        internal void SetGridControl(GridControl g)
        {
            if (grid == g) return;
            grid = g;
            if (g != null && g.MainView == null) g.MainView = this;
        }
        public abstract int RowCount { get; }
        public event EventHandler DoubleClick;
        public event EventHandler Click;
        public event KeyEventHandler KeyDown;
        public event MouseEventHandler MouseDown;
        protected internal void RaiseDoubleClick() => DoubleClick?.Invoke(this, EventArgs.Empty);
        protected internal void RaiseClick() => Click?.Invoke(this, EventArgs.Empty);
        protected internal void RaiseKeyDown(KeyEventArgs e) => KeyDown?.Invoke(this, e);
        protected internal void RaiseMouseDown(MouseEventArgs e) => MouseDown?.Invoke(this, e);
        internal abstract void Attach();
        internal abstract void Detach();
        internal abstract void OnDataSourceChanged();
        public abstract void RefreshData();
        public virtual void BeginUpdate() { }
        public virtual void EndUpdate() { }
        internal bool Initializing;
        public void BeginInit() { Initializing = true; }
        public void EndInit() { Initializing = false; if (GridControl != null && GridControl.MainView == this) Attach(); }
        public bool IsDataRow(int rowHandle) => rowHandle >= 0 && rowHandle < RowCount;
        public bool IsValidRowHandle(int rowHandle) => IsDataRow(rowHandle);
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public class GridOptionsView
    {
        public bool ShowFooter { get; set; }
        public bool ShowGroupPanel { get; set; } = true;
        public bool ShowAutoFilterRow { get; set; }
        public bool ShowIndicator { get; set; } = true;
        public bool ShowColumnHeaders { get; set; } = true;
        public bool ShowHorizontalLines { get; set; } = true;
        public bool ShowVerticalLines { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool RowAutoHeight { get; set; }
        public bool ColumnAutoWidth { get; set; } = true;
        public DefaultBoolean ColumnHeaderAutoHeight { get; set; }
        public Base.ShowFilterPanelMode ShowFilterPanelMode { get; set; }
        public string NewItemRowPosition { get; set; }
    }
    public class GridOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
        public bool AllowIncrementalSearch { get; set; }
        public bool AutoPopulateColumns { get; set; } = true;
    }
    public class GridOptionsSelection
    {
        public bool MultiSelect { get; set; }
        public GridMultiSelectMode MultiSelectMode { get; set; }
        public bool EnableAppearanceFocusedCell { get; set; } = true;
        public bool EnableAppearanceFocusedRow { get; set; } = true;
    }
    public enum GridMultiSelectMode { RowSelect, CellSelect, CheckBoxRowSelect }
    public class GridOptionsCustomization
    {
        public bool AllowGroup { get; set; } = true;
        public bool AllowFilter { get; set; } = true;
        public bool AllowSort { get; set; } = true;
        public bool AllowColumnMoving { get; set; } = true;
        public bool AllowColumnResizing { get; set; } = true;
        public bool AllowQuickHideColumns { get; set; } = true;
    }
    public class GridOptionsFilter
    {
        public bool ShowAllTableValuesInCheckedFilterPopup { get; set; } = true;
        public bool AllowFilterEditor { get; set; } = true;
        public bool AllowColumnMRUFilterList { get; set; } = true;
        public bool AllowMRUFilterList { get; set; } = true;
        public DefaultBoolean ColumnFilterPopupMode { get; set; }
    }
    public class GridOptionsPrint
    {
        public bool ExpandAllDetails { get; set; }
        public bool AutoWidth { get; set; } = true;
        public bool UsePrintStyles { get; set; } = true;
        public bool PrintFooter { get; set; } = true;
        public bool PrintHeader { get; set; } = true;
        public bool PrintVertLines { get; set; } = true;
        public bool PrintHorzLines { get; set; } = true;
        public bool PrintGroupFooter { get; set; } = true;
        public bool PrintDetails { get; set; }
    }
    public class GridOptionsMenu
    {
        public bool EnableColumnMenu { get; set; } = true;
        public bool EnableFooterMenu { get; set; } = true;
        public bool ShowGroupSummaryEditorItem { get; set; }
        public bool ShowAutoFilterRowItem { get; set; } = true;
    }
    public class GridOptionsFind
    {
        public bool AlwaysVisible { get; set; }
        public bool AllowFindPanel { get; set; } = true;
    }
    public class GridViewAppearances
    {
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
        public AppearanceObject Row { get; } = new AppearanceObject();
        public AppearanceObject EvenRow { get; } = new AppearanceObject();
        public AppearanceObject OddRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedRow { get; } = new AppearanceObject();
        public AppearanceObject FocusedCell { get; } = new AppearanceObject();
        public AppearanceObject SelectedRow { get; } = new AppearanceObject();
        public AppearanceObject FooterPanel { get; } = new AppearanceObject();
        public AppearanceObject GroupPanel { get; } = new AppearanceObject();
        public AppearanceObject Empty { get; } = new AppearanceObject();
    }

    public class GridView : ColumnView
    {
        public GridView() { }
        public GridView(GridControl grid) { GridControl = grid; }
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsSelection OptionsSelection { get; } = new GridOptionsSelection();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsFilter OptionsFilter { get; } = new GridOptionsFilter();
        public GridOptionsPrint OptionsPrint { get; } = new GridOptionsPrint();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public GridOptionsFind OptionsFind { get; } = new GridOptionsFind();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public int GroupCount => 0;
        public string GroupPanelText { get; set; } = "";
        public int RowHeight { get; set; } = -1;
        public Rectangle CustomizationFormBounds { get; set; }
        public void ExpandAllGroups() { }
        public void CollapseAllGroups() { }
        public void ClearGrouping() { foreach (GridColumn c in Columns) c.GroupIndex = -1; }
        public void BestFitColumns() { Attached?.AutoResizeColumns(DataGridViewAutoSizeColumnsMode.DisplayedCells); }
        public void ShowCustomization() { }

        /// <summary>Which part of the grid lies at a point given in the grid control's client coordinates.</summary>
        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo();
            var g = Attached;
            if (g == null) return hi;
            var p = g.PointToClient(GridControl.PointToScreen(pt));
            var h = g.HitTest(p.X, p.Y);
            hi.HitPoint = pt;
            switch (h.Type)
            {
                case DataGridViewHitTestType.Cell:
                    hi.HitTest = GridHitTest.RowCell; hi.RowHandle = h.RowIndex; hi.Column = ColumnAt(h.ColumnIndex); break;
                case DataGridViewHitTestType.RowHeader:
                    hi.HitTest = GridHitTest.RowIndicator; hi.RowHandle = h.RowIndex; break;
                case DataGridViewHitTestType.ColumnHeader:
                    hi.HitTest = GridHitTest.Column; hi.Column = ColumnAt(h.ColumnIndex); break;
                default:
                    hi.HitTest = GridHitTest.EmptyRow; break;
            }
            return hi;
        }
        public GridHitInfo CalcHitInfo(int x, int y) => CalcHitInfo(new Point(x, y));
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    public enum GridHitTest { None, Row, RowCell, RowIndicator, Column, ColumnButton, ColumnPanel, EmptyRow, Footer, FilterPanel, GroupPanel }

    public class GridHitInfo
    {
        public GridHitTest HitTest { get; set; }
        public int RowHandle { get; set; } = GridControl.InvalidRowHandle;
        public GridColumn Column { get; set; }
        public Point HitPoint { get; set; }
        public bool InRow => HitTest == GridHitTest.Row || HitTest == GridHitTest.RowCell || HitTest == GridHitTest.RowIndicator;
        public bool InRowCell => HitTest == GridHitTest.RowCell;
        public bool InColumn => HitTest == GridHitTest.Column;
        public bool InColumnPanel => HitTest == GridHitTest.Column || HitTest == GridHitTest.ColumnPanel;
        public bool InDataRow => InRow && RowHandle >= 0;
        public bool IsValid => HitTest != GridHitTest.None;
    }
}

namespace DevExpress.XtraGrid.Views.BandedGrid
{
    public class BandedGridView : GridView { }
    public class AdvBandedGridView : BandedGridView { }
}
