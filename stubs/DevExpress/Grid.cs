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
    /// <summary>
    /// Views reach a control through ViewCollection.Add or the GridControl property, and a view
    /// handed to a control that has no main view becomes its MainView. Setting MainView detaches
    /// the old view, attaches the new one and tells it about the data source. GridControl.EndInit
    /// and BaseView.EndInit attach the main view again. Column, sort and filter changes report back
    /// to the owning view through OnColumnsChanged, OnSortChanged and OnFilterChanged. ViewFilter
    /// keeps one criteria part per column and joins all parts with And.
    /// </summary>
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
                return set.Tables.Count > 0 ? set.Tables[0].DefaultView : null;
            }
            if (ds is DataTable t) return t.DefaultView;
            if (ds is IListSource ls) return ls.GetList();
            if (ds is IList l) return l;
            if (ds is IEnumerable e) return e.Cast<object>().ToList();
            return new[] { ds };
        }

        // While the designer builds the grid the DataGridView is left alone; EndInit builds it once.
        internal bool Initializing;
        public void BeginInit() { Initializing = true; }
        public void EndInit() { Initializing = false; mainView?.Attach(); }
    }
}

namespace DevExpress.XtraGrid.Columns
{
    public enum FilterPopupMode { Default, List, CheckedList, Excel, DateSmart, Date, DateAlt, Custom }

    // One column's filter: the criteria over that column.
    class ColumnFilterInfo
    {
        public static readonly ColumnFilterInfo Empty = new ColumnFilterInfo(null);
        public ColumnFilterInfo(CriteriaOperator criteria) { FilterCriteria = criteria; }
        public CriteriaOperator FilterCriteria { get; }
    }

    public class OptionsColumn
    {
        public bool AllowEdit { get; set; } = true;
        public bool ReadOnly { get; set; }
        /// <summary>
        /// In this stub sorting is always allowed and cannot be turned off per column, whereas
        /// DevExpress lets the application set AllowSort on OptionsColumn.
        /// </summary>
        internal bool AllowSort => true;
        public bool ShowInCustomizationForm { get; set; } = true;
        public bool ShowInExpressionEditor { get; set; } = true;
    }

    public class OptionsColumnFilter
    {
        public FilterPopupMode FilterPopupMode { get; set; }
        public bool AllowFilter { get; set; } = true;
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
        public object Tag { get; set; }
        internal const int MinWidth = 20;
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo GroupFormat { get; } = new FormatInfo();
        public OptionsColumn OptionsColumn { get; } = new OptionsColumn();
        public OptionsColumnFilter OptionsFilter { get; } = new OptionsColumnFilter();
        public AppearanceObject AppearanceCell { get; } = new AppearanceObject();
        public UnboundColumnType UnboundType { get; set; }
        public ShowButtonModeEnum ShowButtonMode { get; set; }
        public int SortIndex { get; set; } = -1;
        internal bool IsUnbound => UnboundType != UnboundColumnType.Bound;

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
        public ColumnSortOrder SortOrder
        {
            get => sortOrder;
            set { sortOrder = value; if (value == ColumnSortOrder.None) SortIndex = -1; else if (SortIndex < 0) SortIndex = 0; view?.OnSortChanged(); }
        }
        /// <summary>The column's filter: the part of the view's active filter that concerns this column.</summary>
        internal ColumnFilterInfo FilterInfo
        {
            get => view?.ActiveFilter.GetColumnFilter(this) ?? ColumnFilterInfo.Empty;
            set => view?.ActiveFilter.SetColumnFilter(this, value);
        }
        internal void ClearFilter() => FilterInfo = ColumnFilterInfo.Empty;
        internal string GetCaption() => string.IsNullOrEmpty(caption) ? fieldName : caption;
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
        internal GridColumn ColumnByFieldName(string fieldName)
        {
            foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.Ordinal)) return c;
            foreach (GridColumn c in List) if (string.Equals(c.FieldName, fieldName, StringComparison.OrdinalIgnoreCase)) return c;
            return null;
        }
        internal GridColumn ColumnByName(string name) { foreach (GridColumn c in List) if (c.Name == name) return c; return null; }
        public int Add(GridColumn column) { column.view = view; int i = List.Add(column); view.OnColumnsChanged(); return i; }
        public void AddRange(GridColumn[] columns) { foreach (var c in columns) { c.view = view; List.Add(c); } view.OnColumnsChanged(); }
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
        internal CustomColumnDisplayTextEventArgs(GridColumn column, object value, string displayText)
        { Column = column; Value = value; DisplayText = displayText; }
        public GridColumn Column { get; }
        public object Value { get; }
        public string DisplayText { get; set; }
    }
    public delegate void CustomColumnDisplayTextEventHandler(object sender, CustomColumnDisplayTextEventArgs e);

    public class ViewColumnFilterInfo
    {
        internal ViewColumnFilterInfo(GridColumn column, ColumnFilterInfo filter) { Column = column; Filter = filter; }
        internal GridColumn Column { get; }
        internal ColumnFilterInfo Filter { get; }
    }

    /// <summary>The view's active filter: one entry per filtered column (Column is Nothing for a filter over several).</summary>
    public class ViewFilter : IEnumerable, ICloneable
    {
        readonly List<ViewColumnFilterInfo> items = new List<ViewColumnFilterInfo>();
        internal ColumnView View;
        internal ViewFilter(ColumnView view) { View = view; }
        public int Count => items.Count;
        internal bool IsEmpty => items.Count == 0;
        public IEnumerator GetEnumerator() => items.ToList().GetEnumerator();
        public object Clone() { var f = new ViewFilter(null); f.items.AddRange(items); return f; }

        internal CriteriaOperator Criteria => GroupOperator.Combine(GroupOperatorType.And, items.Select(i => i.Filter.FilterCriteria));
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
        protected internal void RaiseDoubleClick() => DoubleClick?.Invoke(this, EventArgs.Empty);
        internal abstract void Attach();
        internal abstract void Detach();
        internal abstract void OnDataSourceChanged();
        public abstract void RefreshData();
        internal bool Initializing;
        public void BeginInit() { Initializing = true; }
        public void EndInit() { Initializing = false; if (GridControl != null && GridControl.MainView == this) Attach(); }
    }
}

namespace DevExpress.XtraGrid.Views.Grid
{
    public class GridOptionsView
    {
        public bool ShowFooter { get; set; }
        public bool ShowGroupPanel { get; set; } = true;
        public bool EnableAppearanceEvenRow { get; set; }
        public bool EnableAppearanceOddRow { get; set; }
        public bool RowAutoHeight { get; set; }
        public DefaultBoolean ColumnHeaderAutoHeight { get; set; }
    }
    public class GridOptionsBehavior
    {
        public bool Editable { get; set; } = true;
        public bool ReadOnly { get; set; }
    }
    public class GridOptionsCustomization
    {
        public bool AllowGroup { get; set; } = true;
    }
    public class GridOptionsFilter
    {
        public bool ShowAllTableValuesInCheckedFilterPopup { get; set; } = true;
    }
    public class GridOptionsPrint
    {
        public bool ExpandAllDetails { get; set; }
        public bool AutoWidth { get; set; } = true;
        public bool UsePrintStyles { get; set; } = true;
        public bool PrintFooter { get; set; } = true;
        public bool PrintVertLines { get; set; } = true;
        public bool PrintHorzLines { get; set; } = true;
    }
    public class GridOptionsMenu
    {
        public bool ShowGroupSummaryEditorItem { get; set; }
    }
    public class GridViewAppearances
    {
        public AppearanceObject HeaderPanel { get; } = new AppearanceObject();
    }

    public class GridView : ColumnView
    {
        public GridView() { }
        public GridOptionsView OptionsView { get; } = new GridOptionsView();
        public GridOptionsBehavior OptionsBehavior { get; } = new GridOptionsBehavior();
        public GridOptionsCustomization OptionsCustomization { get; } = new GridOptionsCustomization();
        public GridOptionsFilter OptionsFilter { get; } = new GridOptionsFilter();
        public GridOptionsPrint OptionsPrint { get; } = new GridOptionsPrint();
        public GridOptionsMenu OptionsMenu { get; } = new GridOptionsMenu();
        public GridViewAppearances Appearance { get; } = new GridViewAppearances();
        public Rectangle CustomizationFormBounds { get; set; }
        /// <summary>
        /// Both bodies are empty in this stub, so no group is expanded and no grouping is removed.
        /// In DevExpress, ExpandAllGroups expands every group row and ClearGrouping removes
        /// grouping by all columns.
        /// </summary>
        public void ExpandAllGroups() { }
        public void ClearGrouping() { }

        /// <summary>Which part of the grid lies at a point given in the grid control's client coordinates.</summary>
        public GridHitInfo CalcHitInfo(Point pt)
        {
            var hi = new GridHitInfo();
            var g = Attached;
            if (g == null) return hi;
            var p = g.PointToClient(GridControl.PointToScreen(pt));
            var h = g.HitTest(p.X, p.Y);
            // Only data cells and row headers are told apart here. Column headers and every other
            // area give None, whereas DevExpress reports those as hit areas of their own.
            hi.HitTest = h.Type == DataGridViewHitTestType.Cell ? GridHitTest.RowCell : h.Type == DataGridViewHitTestType.RowHeader ? GridHitTest.RowIndicator : GridHitTest.None;
            return hi;
        }
    }
}

namespace DevExpress.XtraGrid.Views.Grid.ViewInfo
{
    enum GridHitTest { None, RowCell, RowIndicator }

    public class GridHitInfo
    {
        internal GridHitTest HitTest { get; set; }
        public bool InRow => HitTest == GridHitTest.RowCell || HitTest == GridHitTest.RowIndicator;
        public bool InRowCell => HitTest == GridHitTest.RowCell;
    }
}
