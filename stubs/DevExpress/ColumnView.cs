// Stands in for DevExpress WinForms grid views (DevExpress.XtraGrid.Views.Base.ColumnView): the rows of the
// bound list after the active filter and sorting, row handles (index into those rows), the cell texts the
// DataGridView of the GridControl shows, layouts as XML (file, stream, registry) and .xlsx export (NPOI).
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
using DevExpress.Export;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;
using DevExpress.XtraGrid.Columns;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace DevExpress.XtraGrid.Views.Base
{
    public class ColumnView : BaseView
    {
        IList list;
        IBindingList bindingList;
        PropertyDescriptorCollection props;
        List<object> rows = new List<object>();
        bool dirty = true, filterEnabled = true, refreshQueued;
        internal DataGridView Attached;
        readonly Dictionary<string, Dictionary<object, object>> unboundValues = new Dictionary<string, Dictionary<object, object>>();

        public ColumnView()
        {
            Columns = new GridColumnCollection(this);
            ActiveFilter = new ViewFilter(this);
        }
        public GridColumnCollection Columns { get; }
        public ViewFilter ActiveFilter { get; }
        public event CustomColumnDisplayTextEventHandler CustomColumnDisplayText;

        DevExpress.XtraGrid.Views.Grid.GridView Grid => this as DevExpress.XtraGrid.Views.Grid.GridView;

        // ---------- rows ----------
        internal override void OnDataSourceChanged()
        {
            if (bindingList != null) bindingList.ListChanged -= OnListChanged;
            list = GridControl?.ResolveList();
            bindingList = list as IBindingList;
            if (bindingList != null) bindingList.ListChanged += OnListChanged;
            props = list == null ? new PropertyDescriptorCollection(null) : ListBindingHelper.GetListItemProperties(list);
            unboundValues.Clear();
            if (Columns.Count == 0 && list != null) PopulateColumns();
            dirty = true;
            RefreshGrid(resetFocus: true);
        }

        void OnListChanged(object sender, ListChangedEventArgs e)
        {
            if (e.ListChangedType == ListChangedType.PropertyDescriptorAdded || e.ListChangedType == ListChangedType.PropertyDescriptorDeleted || e.ListChangedType == ListChangedType.PropertyDescriptorChanged)
                props = ListBindingHelper.GetListItemProperties(list);
            dirty = true;
            var g = Attached;
            if (g != null && g.IsHandleCreated && !refreshQueued)
            {
                refreshQueued = true;
                g.BeginInvoke((Action)(() => { refreshQueued = false; RefreshGrid(resetFocus: false); }));
            }
        }

        /// <summary>Creates a visible column for every field of the bound rows.</summary>
        void PopulateColumns()
        {
            // Private in this stub, so callers cannot repopulate columns through a public
            // PopulateColumns as they can in DevExpress. It runs only when a data source arrives
            // and the view has no columns.
            Columns.Clear();
            if (props == null) return;
            int i = 0;
            foreach (PropertyDescriptor p in props)
            {
                var c = new GridColumn { FieldName = p.Name, Caption = p.DisplayName, Name = "col" + p.Name };
                Columns.Add(c);
                c.VisibleIndex = i++;
            }
        }

        /// <summary>
        /// Rows are only filtered and sorted, never grouped, unlike DevExpress, where columns with
        /// a group index form group rows with negative row handles.
        /// </summary>
        void EnsureRows()
        {
            if (!dirty) return;
            dirty = false;
            var all = new List<object>();
            if (list != null) foreach (var r in list) all.Add(r);
            IEnumerable<object> q = all;
            var crit = filterEnabled ? ActiveFilter.Criteria : null;
            if (!ReferenceEquals(crit, null)) q = q.Where(r => crit.Fit(name => FieldValue(r, name)));
            var sorts = Columns.Cast<GridColumn>().Where(c => c.SortOrder != ColumnSortOrder.None).OrderBy(c => c.SortIndex).ToList();
            if (sorts.Count > 0)
            {
                IOrderedEnumerable<object> o = null;
                foreach (var c in sorts)
                {
                    Func<object, object> key = r => CellValue(r, c);
                    var cmp = Comparer<object>.Create(CriteriaOperator.Compare);
                    if (o == null) o = c.SortOrder == ColumnSortOrder.Ascending ? q.OrderBy(key, cmp) : q.OrderByDescending(key, cmp);
                    else o = c.SortOrder == ColumnSortOrder.Ascending ? o.ThenBy(key, cmp) : o.ThenByDescending(key, cmp);
                }
                q = o;
            }
            rows = q.ToList();
        }

        sealed class ReferenceEqualityComparer : IEqualityComparer<object>
        {
            public static readonly ReferenceEqualityComparer Instance = new ReferenceEqualityComparer();
            public new bool Equals(object x, object y) => ReferenceEquals(x, y);
            public int GetHashCode(object o) => System.Runtime.CompilerServices.RuntimeHelpers.GetHashCode(o);
        }

        /// <summary>Value of a field of one bound row (a DataRowView column or an object property).</summary>
        internal object FieldValue(object row, string name)
        {
            if (row == null || string.IsNullOrEmpty(name)) return null;
            if (row is DataRowView rv)
            {
                var t = rv.Row.Table;
                int i = t.Columns.IndexOf(name);
                if (i < 0) return null;
                var v = rv.Row.RowState == DataRowState.Deleted ? null : rv[i];
                return v == DBNull.Value ? null : v;
            }
            var p = props?.Find(name, false) ?? props?.Find(name, true) ?? TypeDescriptor.GetProperties(row).Find(name, true);
            if (p == null) return null;
            var val = p.GetValue(row);
            return val == DBNull.Value ? null : val;
        }
        /// <summary>
        /// An unbound column's value comes only from what SetRowCellValue stored, with no event or
        /// expression consulted, unlike DevExpress, which raises CustomUnboundColumnData and
        /// evaluates UnboundExpression.
        /// </summary>
        object CellValue(object row, GridColumn c)
        {
            if (c.IsUnbound && !HasField(c.FieldName))
                return unboundValues.TryGetValue(c.FieldName, out var d) && d.TryGetValue(row, out var v) ? v : null;
            return FieldValue(row, c.FieldName);
        }
        bool HasField(string name)
        {
            if (list is DataView dv) return dv.Table.Columns.Contains(name);
            return props?.Find(name, true) != null;
        }

        /// <summary>The list the view shows (a DataView for a DataTable).</summary>
        public object DataSource => list;
        public override int RowCount { get { EnsureRows(); return rows.Count; } }
        /// <summary>
        /// Equals RowCount here because no group rows exist; in DevExpress the two differ once rows
        /// are grouped.
        /// </summary>
        public int DataRowCount => RowCount;

        public object GetRow(int rowHandle) { EnsureRows(); return rowHandle >= 0 && rowHandle < rows.Count ? rows[rowHandle] : null; }

        /// <summary>The row handle of a row of the bound list, or InvalidRowHandle when the filter hides it.</summary>
        public int GetRowHandle(int dataSourceIndex)
        {
            EnsureRows();
            if (list == null || dataSourceIndex < 0 || dataSourceIndex >= list.Count) return GridControl.InvalidRowHandle;
            int h = rows.IndexOf(list[dataSourceIndex]);
            return h < 0 ? GridControl.InvalidRowHandle : h;
        }

        public object GetRowCellValue(int rowHandle, GridColumn column) { var r = GetRow(rowHandle); return r == null || column == null ? null : CellValue(r, column); }
        public object GetRowCellValue(int rowHandle, string fieldName)
        {
            var r = GetRow(rowHandle);
            if (r == null) return null;
            var c = Columns.ColumnByFieldName(fieldName);
            return c != null ? CellValue(r, c) : FieldValue(r, fieldName);
        }

        /// <summary>
        /// Private in this stub, so only the view's own grid edits reach it, unlike DevExpress,
        /// where SetRowCellValue is public.
        /// </summary>
        void SetRowCellValue(int rowHandle, GridColumn column, object value)
        {
            var r = GetRow(rowHandle);
            if (r == null || column == null) return;
            if (column.IsUnbound && !HasField(column.FieldName))
            {
                if (!unboundValues.TryGetValue(column.FieldName, out var d)) unboundValues[column.FieldName] = d = new Dictionary<object, object>(ReferenceEqualityComparer.Instance);
                d[r] = value;
            }
            else if (r is DataRowView rv) rv[column.FieldName] = value ?? DBNull.Value;
            else props?.Find(column.FieldName, true)?.SetValue(r, value);
            Attached?.InvalidateRow(rowHandle);
        }
        // The text a cell shows: the column's format, its editor's text, then CustomColumnDisplayText.
        string DisplayText(int rowHandle, object row, GridColumn column, object value)
        {
            string text;
            if (!column.DisplayFormat.IsEmpty || column.ColumnEdit == null) text = column.DisplayFormat.IsEmpty ? DefaultText(value) : column.DisplayFormat.GetDisplayText(value);
            else text = column.ColumnEdit.GetDisplayText(value);
            var h = CustomColumnDisplayText;
            if (h != null)
            {
                var e = new CustomColumnDisplayTextEventArgs(column, value, text);
                h(this, e);
                text = e.DisplayText;
            }
            return text ?? "";
        }
        static string DefaultText(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            if (value is DateTime d) return d.TimeOfDay == TimeSpan.Zero ? d.ToString("d", CultureInfo.CurrentCulture) : d.ToString("g", CultureInfo.CurrentCulture);
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }

        // ---------- focus and selection ----------
        int focused = GridControl.InvalidRowHandle;
        public int FocusedRowHandle
        {
            get { EnsureRows(); return focused >= 0 && focused < rows.Count ? focused : rows.Count > 0 && focused >= 0 ? rows.Count - 1 : GridControl.InvalidRowHandle; }
            set
            {
                EnsureRows();
                int v = value >= 0 && value < rows.Count ? value : rows.Count > 0 && value >= rows.Count ? rows.Count - 1 : GridControl.InvalidRowHandle;
                SetFocus(v, fromGrid: false);
            }
        }
        void SetFocus(int handle, bool fromGrid)
        {
            focused = handle;
            if (!fromGrid && Attached != null && handle >= 0 && handle < Attached.RowCount)
            {
                var col = Attached.CurrentCell?.ColumnIndex ?? FirstVisibleGridColumn();
                if (col >= 0) { syncing = true; try { Attached.CurrentCell = Attached.Rows[handle].Cells[col]; } catch (InvalidOperationException) { } finally { syncing = false; } }
            }
        }
        int FirstVisibleGridColumn() { if (Attached == null) return -1; foreach (DataGridViewColumn c in Attached.Columns) if (c.Visible) return c.Index; return -1; }

        // ---------- filter and sorting ----------
        public string ActiveFilterString
        {
            get => ActiveFilter.Expression;
            set => ActiveFilter.SetCriteria(CriteriaOperator.Parse(value));
        }
        // The filter panel's check box turns the filter off and on without losing it.
        bool ActiveFilterEnabled { set { if (filterEnabled == value) return; filterEnabled = value; OnFilterChanged(); } }
        public void ClearSorting() { foreach (GridColumn c in Columns) { c.SortIndex = -1; } foreach (GridColumn c in Columns) if (c.SortOrder != ColumnSortOrder.None) c.SortOrder = ColumnSortOrder.None; }
        internal void OnFilterChanged()
        {
            dirty = true;
            RefreshGrid(resetFocus: true);
        }
        internal void OnSortChanged() { dirty = true; RefreshGrid(resetFocus: false); }
        public override void RefreshData() { dirty = true; RefreshGrid(resetFocus: false); }

        // ---------- the DataGridView ----------
        bool syncing, columnsDirty = true;
        internal override void Attach()
        {
            var g = GridControl?.Grid;
            if (g == null || Attached == g) { if (g != null) RefreshGrid(false); return; }
            if (GridControl.MainView != this) return;
            Attached = g;
            g.CellValueNeeded += OnCellValueNeeded;
            g.CellValuePushed += OnCellValuePushed;
            g.CurrentCellChanged += OnCurrentCellChanged;
            g.CellContentClick += OnCellContentClick;
            g.DoubleClick += OnGridDoubleClick;
            g.MouseDown += OnGridMouseDown;
            g.MouseUp += OnGridMouseUp;
            g.ColumnHeaderMouseClick += OnHeaderClick;
            g.CellPainting += OnCellPainting;
            g.ColumnWidthChanged += OnColumnWidthChanged;
            var gc = GridControl;
            gc.FilterClearButton.Click += OnFilterClear;
            gc.FilterEnabledBox.CheckedChanged += OnFilterEnabledBox;
            columnsDirty = true;
            RefreshGrid(true);
        }
        internal override void Detach()
        {
            var g = Attached;
            if (g == null) return;
            g.CellValueNeeded -= OnCellValueNeeded;
            g.CellValuePushed -= OnCellValuePushed;
            g.CurrentCellChanged -= OnCurrentCellChanged;
            g.CellContentClick -= OnCellContentClick;
            g.DoubleClick -= OnGridDoubleClick;
            g.MouseDown -= OnGridMouseDown;
            g.MouseUp -= OnGridMouseUp;
            g.ColumnHeaderMouseClick -= OnHeaderClick;
            g.CellPainting -= OnCellPainting;
            g.ColumnWidthChanged -= OnColumnWidthChanged;
            GridControl.FilterClearButton.Click -= OnFilterClear;
            GridControl.FilterEnabledBox.CheckedChanged -= OnFilterEnabledBox;
            Attached = null;
        }
        void OnFilterClear(object s, EventArgs e) => ActiveFilter.Clear();
        void OnFilterEnabledBox(object s, EventArgs e) { if (!syncing) ActiveFilterEnabled = GridControl.FilterEnabledBox.Checked; }

        internal void OnColumnsChanged()
        {
            columnsDirty = true;
            if (Attached != null && !rebuilding) RefreshGrid(false);
        }
        bool rebuilding;
        readonly HashSet<RepositoryItem> watched = new HashSet<RepositoryItem>();
        void RebuildColumns()
        {
            var g = Attached;
            rebuilding = true;
            try
            {
                g.Columns.Clear();
                foreach (var c in Columns.Cast<GridColumn>().Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ThenBy(c => Columns.IndexOf(c)))
                {
                    DataGridViewColumn dc;
                    if (c.ColumnEdit != null && watched.Add(c.ColumnEdit)) c.ColumnEdit.Changed += (s, e) => OnColumnsChanged();
                    if (c.ColumnEdit is RepositoryItemCheckEdit) dc = new DataGridViewCheckBoxColumn { ThreeState = false };
                    else if (c.ColumnEdit is RepositoryItemButtonEdit be && !(be is RepositoryItemComboBox) && !(be is RepositoryItemDateEdit) && !(be is RepositoryItemSpinEdit) && !(be is RepositoryItemHyperLinkEdit) && !(be is RepositoryItemCheckedComboBoxEdit))
                        dc = new DataGridViewButtonColumn { FlatStyle = FlatStyle.Standard };
                    else if (c.ColumnEdit is RepositoryItemHyperLinkEdit) dc = new DataGridViewLinkColumn();
                    else dc = new DataGridViewTextBoxColumn();
                    dc.HeaderText = c.GetCaption();
                    dc.Name = string.IsNullOrEmpty(c.Name) ? c.FieldName : c.Name;
                    dc.Width = Math.Max(GridColumn.MinWidth, c.Width);
                    dc.Tag = c;
                    dc.SortMode = DataGridViewColumnSortMode.Programmatic;
                    dc.ReadOnly = !CanEdit(c);
                    if (c.AppearanceCell.Options.UseTextOptions) dc.DefaultCellStyle.Alignment = Align(c.AppearanceCell.TextOptions.HAlignment);
                    if (Grid?.OptionsView.RowAutoHeight == true && c.ColumnEdit is RepositoryItemMemoEdit) dc.DefaultCellStyle.WrapMode = DataGridViewTriState.True;
                    g.Columns.Add(dc);
                }
                var gv = Grid;
                if (gv != null)
                {
                    g.ReadOnly = !gv.OptionsBehavior.Editable || gv.OptionsBehavior.ReadOnly;
                    if (gv.OptionsView.EnableAppearanceOddRow || gv.OptionsView.EnableAppearanceEvenRow) g.AlternatingRowsDefaultCellStyle.BackColor = Color.FromArgb(242, 245, 250);
                }
                SortGlyphs();
            }
            finally { rebuilding = false; }
            columnsDirty = false;
        }
        static DataGridViewContentAlignment Align(DevExpress.Utils.HorzAlignment h) =>
            h == DevExpress.Utils.HorzAlignment.Center ? DataGridViewContentAlignment.MiddleCenter : h == DevExpress.Utils.HorzAlignment.Far ? DataGridViewContentAlignment.MiddleRight : DataGridViewContentAlignment.MiddleLeft;
        bool CanEdit(GridColumn c)
        {
            var gv = Grid;
            if (gv != null && (!gv.OptionsBehavior.Editable || gv.OptionsBehavior.ReadOnly)) return false;
            return c.OptionsColumn.AllowEdit && !c.OptionsColumn.ReadOnly && !(c.ColumnEdit is RepositoryItemButtonEdit);
        }
        void SortGlyphs()
        {
            foreach (DataGridViewColumn dc in Attached.Columns)
            {
                var c = (GridColumn)dc.Tag;
                dc.HeaderCell.SortGlyphDirection = c.SortOrder == ColumnSortOrder.Ascending ? SortOrder.Ascending : c.SortOrder == ColumnSortOrder.Descending ? SortOrder.Descending : SortOrder.None;
            }
        }
        internal GridColumn ColumnAt(int gridColumnIndex) => Attached != null && gridColumnIndex >= 0 && gridColumnIndex < Attached.Columns.Count ? Attached.Columns[gridColumnIndex].Tag as GridColumn : null;

        void RefreshGrid(bool resetFocus)
        {
            var g = Attached;
            if (g != null && (Initializing || GridControl == null || GridControl.Initializing)) return;
            EnsureRows();
            if (g == null) { if (resetFocus) focused = rows.Count > 0 ? 0 : GridControl.InvalidRowHandle; return; }
            syncing = true;
            try
            {
                if (columnsDirty) RebuildColumns();
                else SortGlyphs();
                if (g.RowCount != rows.Count)
                {
                    if (rows.Count == 0) g.Rows.Clear();
                    else { if (g.RowCount > rows.Count) g.Rows.Clear(); g.RowCount = rows.Count; }
                }
                g.Invalidate();
                var gc = GridControl;
                gc.FilterPanel.Visible = !ActiveFilter.IsEmpty;
                gc.FilterLabel.Text = ActiveFilter.Expression;
                gc.FilterEnabledBox.Checked = filterEnabled;
            }
            finally { syncing = false; }
            int want = resetFocus ? (rows.Count > 0 ? 0 : GridControl.InvalidRowHandle) : (focused >= rows.Count ? rows.Count - 1 : focused);
            if (want < 0 && rows.Count > 0) want = 0;
            SetFocus(rows.Count == 0 ? GridControl.InvalidRowHandle : want, fromGrid: false);
        }

        void OnCellValueNeeded(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            var r = GetRow(e.RowIndex);
            if (c == null || r == null) return;
            var v = CellValue(r, c);
            if (c.ColumnEdit is RepositoryItemCheckEdit ce) { e.Value = ce.IsChecked(v); return; }
            if (c.ColumnEdit is RepositoryItemButtonEdit be && Attached.Columns[e.ColumnIndex] is DataGridViewButtonColumn)
            {
                var b = be.Buttons.Cast<EditorButton>().FirstOrDefault(x => x.Visible);
                e.Value = be.TextEditStyle != TextEditStyles.Standard && b != null ? b.FaceText() : DisplayText(e.RowIndex, r, c, v);
                return;
            }
            e.Value = DisplayText(e.RowIndex, r, c, v);
        }
        void OnCellValuePushed(object sender, DataGridViewCellValueEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            object v = e.Value;
            if (c.ColumnEdit is RepositoryItemCheckEdit ce) v = (v is bool b && b) ? ce.ValueChecked : ce.ValueUnchecked;
            else if (list is DataView dv && dv.Table.Columns.Contains(c.FieldName) && v is string s)
            {
                var t = dv.Table.Columns[c.FieldName].DataType;
                v = string.IsNullOrEmpty(s) ? null : t == typeof(string) ? s : Convert.ChangeType(s, t, CultureInfo.CurrentCulture);
            }
            SetRowCellValue(e.RowIndex, c, v);
        }
        void OnCurrentCellChanged(object sender, EventArgs e)
        {
            if (syncing) return;
            var cc = Attached.CurrentCell;
            if (cc != null && cc.RowIndex != focused) SetFocus(cc.RowIndex, fromGrid: true);
        }
        void OnCellContentClick(object sender, DataGridViewCellEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || e.RowIndex < 0) return;
            if (focused != e.RowIndex) SetFocus(e.RowIndex, fromGrid: false);
            if (c.ColumnEdit is RepositoryItemHyperLinkEdit he)
            {
                var edit = new DevExpress.XtraEditors.HyperLinkEdit();
                edit.EditValue = GetRowCellValue(e.RowIndex, c);
                he.RaiseOpenLink(edit, new OpenLinkEventArgs(edit.EditValue));
                return;
            }
            if (c.ColumnEdit is RepositoryItemButtonEdit be && Attached.Columns[e.ColumnIndex] is DataGridViewButtonColumn)
            {
                // The in-place editor is the sender, holding the cell's value, as in the grid's own editor.
                using (var edit = new DevExpress.XtraEditors.ButtonEdit())
                {
                    edit.EditValue = GetRowCellValue(e.RowIndex, c);
                    be.RaiseClick(edit);
                    be.RaiseButtonClick(edit, be.Buttons.Cast<EditorButton>().FirstOrDefault(x => x.Visible && x.Enabled));
                }
                return;
            }
            if (c.ColumnEdit is RepositoryItemCheckEdit && CanEdit(c)) Attached.CommitEdit(DataGridViewDataErrorContexts.Commit);
        }
        void OnGridDoubleClick(object sender, EventArgs e) => RaiseDoubleClick();
        void OnGridMouseDown(object sender, MouseEventArgs e)
        {
            if (e.Button == MouseButtons.Right)
            {
                var h = Attached.HitTest(e.X, e.Y);
                if (h.Type == DataGridViewHitTestType.Cell && h.RowIndex >= 0 && h.RowIndex != focused) SetFocus(h.RowIndex, fromGrid: false);
            }
        }
        void OnGridMouseUp(object sender, MouseEventArgs e)
        {
            if (e.Button != MouseButtons.Right) return;
            var h = Attached.HitTest(e.X, e.Y);
            if (h.Type == DataGridViewHitTestType.ColumnHeader) return;
            var menu = GridControl.ContextMenuStrip;
            if (menu != null) menu.Show(GridControl, GridControl.PointToClient(Attached.PointToScreen(e.Location)));
        }

        const int FilterGlyphWidth = 14;
        void OnCellPainting(object sender, DataGridViewCellPaintingEventArgs e)
        {
            if (e.RowIndex != -1 || e.ColumnIndex < 0) return;
            var c = ColumnAt(e.ColumnIndex);
            if (c == null || !c.OptionsFilter.AllowFilter) return;
            e.Paint(e.CellBounds, DataGridViewPaintParts.All);
            var r = new Rectangle(e.CellBounds.Right - FilterGlyphWidth - 2, e.CellBounds.Top + (e.CellBounds.Height - 12) / 2, FilterGlyphWidth, 12);
            bool on = !ReferenceEquals(c.FilterInfo.FilterCriteria, null);
            TextRenderer.DrawText(e.Graphics, "▼", SystemFonts.DefaultFont, r, on ? Color.RoyalBlue : Color.Gray, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter);
            e.Handled = true;
        }
        void OnHeaderClick(object sender, DataGridViewCellMouseEventArgs e)
        {
            var c = ColumnAt(e.ColumnIndex);
            if (c == null) return;
            int w = Attached.Columns[e.ColumnIndex].Width;
            if (e.Button == MouseButtons.Right || (e.Button == MouseButtons.Left && e.X >= w - FilterGlyphWidth - 4 && c.OptionsFilter.AllowFilter)) { ShowColumnMenu(c, e.ColumnIndex, e.Button == MouseButtons.Left); return; }
            if (e.Button != MouseButtons.Left || !c.OptionsColumn.AllowSort) return;
            var next = c.SortOrder == ColumnSortOrder.Ascending ? ColumnSortOrder.Descending : ColumnSortOrder.Ascending;
            // Shift+click adds this column to the sort and a plain click replaces the sort.
            // Ctrl+click sorts like a plain click here, whereas DevExpress clears the column's
            // sorting on Ctrl+click.
            if ((Control.ModifierKeys & Keys.Shift) == 0) foreach (GridColumn o in Columns) if (o != c && o.SortOrder != ColumnSortOrder.None) { o.SortIndex = -1; o.SortOrder = ColumnSortOrder.None; }
            c.SortIndex = Columns.Cast<GridColumn>().Count(x => x != c && x.SortOrder != ColumnSortOrder.None);
            c.SortOrder = next;
        }
        void ShowColumnMenu(GridColumn c, int gridIndex, bool filterOnly)
        {
            var rect = Attached.GetCellDisplayRectangle(gridIndex, -1, false);
            var at = new Point(rect.Left, rect.Bottom);
            if (filterOnly) { ShowFilterPopup(c, Attached.PointToScreen(at)); return; }
            // This header menu offers only sorting, filtering and hiding, while DevExpress's
            // column header menu also offers grouping, the column chooser and best fit.
            var menu = new ContextMenuStrip();
            menu.Items.Add("Artan Sırala", null, (s, e) => { ClearSortingExcept(c); c.SortOrder = ColumnSortOrder.Ascending; });
            menu.Items.Add("Azalan Sırala", null, (s, e) => { ClearSortingExcept(c); c.SortOrder = ColumnSortOrder.Descending; });
            menu.Items.Add("Sıralamayı Temizle", null, (s, e) => c.SortOrder = ColumnSortOrder.None);
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add("Filtrele...", null, (s, e) => ShowFilterPopup(c, Attached.PointToScreen(at)));
            var clear = menu.Items.Add("Filtreyi Temizle", null, (s, e) => c.ClearFilter());
            clear.Enabled = !ReferenceEquals(c.FilterInfo.FilterCriteria, null);
            menu.Items.Add("Tüm Filtreleri Temizle", null, (s, e) => ActiveFilter.Clear());
            menu.Items.Add(new ToolStripSeparator());
            menu.Items.Add("Sütunu Gizle", null, (s, e) => c.Visible = false);
            menu.Show(Attached, at);
        }
        void ClearSortingExcept(GridColumn keep) { foreach (GridColumn o in Columns) if (o != keep && o.SortOrder != ColumnSortOrder.None) { o.SortIndex = -1; o.SortOrder = ColumnSortOrder.None; } keep.SortIndex = 0; }

        /// <summary>Distinct values of a column among the rows the other columns' filters leave (or all rows).</summary>
        internal List<object> FilterValues(GridColumn c)
        {
            IEnumerable<object> src = list == null ? Enumerable.Empty<object>() : list.Cast<object>();
            bool all = Grid?.OptionsFilter.ShowAllTableValuesInCheckedFilterPopup ?? true;
            if (!all)
            {
                var other = GroupOperator.Combine(GroupOperatorType.And, ActiveFilter.Cast<ViewColumnFilterInfo>().Where(i => i.Column != c).Select(i => i.Filter.FilterCriteria));
                if (!ReferenceEquals(other, null)) src = src.Where(r => other.Fit(n => FieldValue(r, n)));
            }
            var vals = new List<object>();
            var seen = new HashSet<string>();
            foreach (var r in src)
            {
                var v = CellValue(r, c);
                var key = v == null ? "\0null" : v.GetType().Name + ":" + Convert.ToString(v, CultureInfo.InvariantCulture);
                if (seen.Add(key)) vals.Add(v);
            }
            vals.Sort(CriteriaOperator.Compare);
            return vals;
        }

        // Sets a column's filter to the values chosen (all chosen clears it).
        void ApplyColumnValuesFilter(GridColumn c, IList<object> chosen, int total)
        {
            if (chosen.Count == total) { c.ClearFilter(); return; }
            var prop = new OperandProperty(c.FieldName);
            var nonNull = chosen.Where(v => v != null).Select(v => (CriteriaOperator)new OperandValue(v)).ToList();
            CriteriaOperator crit = nonNull.Count == 0 ? null : nonNull.Count == 1 ? new BinaryOperator(prop, nonNull[0], BinaryOperatorType.Equal) : (CriteriaOperator)new InOperator(prop, nonNull);
            if (chosen.Any(v => v == null)) crit = GroupOperator.Combine(GroupOperatorType.Or, new[] { crit, new UnaryOperator(UnaryOperatorType.IsNull, prop) });
            if (ReferenceEquals(crit, null)) crit = new BinaryOperator(prop, new OperandValue(null), BinaryOperatorType.Equal);
            c.FilterInfo = new ColumnFilterInfo(crit);
        }

        void ShowFilterPopup(GridColumn c, Point screen)
        {
            var values = FilterValues(c);
            var current = c.FilterInfo.FilterCriteria;
            using (var f = new Form { FormBorderStyle = FormBorderStyle.SizableToolWindow, StartPosition = FormStartPosition.Manual, Location = screen, Size = new Size(260, 320), Text = c.GetCaption(), ShowInTaskbar = false, MinimizeBox = false, MaximizeBox = false })
            {
                var search = new TextBox { Dock = DockStyle.Top };
                var lst = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
                var all = new CheckBox { Dock = DockStyle.Top, Text = "(Tümünü Seç)", Height = 22 };
                var buttons = new FlowLayoutPanel { Dock = DockStyle.Bottom, Height = 32, FlowDirection = FlowDirection.RightToLeft };
                var ok = new Button { Text = "Tamam", DialogResult = DialogResult.OK };
                var cancel = new Button { Text = "İptal", DialogResult = DialogResult.Cancel };
                buttons.Controls.Add(cancel); buttons.Controls.Add(ok);
                f.Controls.Add(lst); f.Controls.Add(all); f.Controls.Add(search); f.Controls.Add(buttons);
                f.AcceptButton = ok; f.CancelButton = cancel;
                var texts = values.Select(v => v == null ? "(Boş)" : c.DisplayFormat.IsEmpty ? DefaultText(v) : c.DisplayFormat.GetDisplayText(v)).ToList();
                var state = values.Select(v => ReferenceEquals(current, null) || current.Fit(n => n == c.FieldName ? v : null)).ToArray();
                Action fill = () =>
                {
                    lst.Items.Clear();
                    for (int i = 0; i < values.Count; i++)
                        if (search.Text.Length == 0 || texts[i].IndexOf(search.Text, StringComparison.CurrentCultureIgnoreCase) >= 0) lst.Items.Add(new FilterItem(i, texts[i]), state[i]);
                };
                fill();
                bool inAll = false;
                lst.ItemCheck += (s, e) => { var it = (FilterItem)lst.Items[e.Index]; state[it.Index] = e.NewValue == CheckState.Checked; };
                all.Checked = state.All(x => x);
                all.CheckedChanged += (s, e) => { if (inAll) return; inAll = true; for (int i = 0; i < lst.Items.Count; i++) lst.SetItemChecked(i, all.Checked); inAll = false; };
                search.TextChanged += (s, e) => fill();
                if (f.ShowDialog(GridControl.FindForm()) != DialogResult.OK) return;
                var chosen = values.Where((v, i) => state[i]).ToList();
                ApplyColumnValuesFilter(c, chosen, values.Count);
            }
        }
        sealed class FilterItem
        {
            public FilterItem(int i, string t) { Index = i; Text = t; }
            public int Index { get; }
            public string Text { get; }
            public override string ToString() => Text;
        }

        void OnColumnWidthChanged(object sender, DataGridViewColumnEventArgs e)
        {
            if (rebuilding || syncing) return;
            if (e.Column.Tag is GridColumn c) c.SetWidthFromGrid(e.Column.Width);
        }

        // ---------- layouts ----------
        public void SaveLayoutToXml(string path) { using (var fs = File.Create(path)) SaveLayoutToStream(fs); }
        public void RestoreLayoutFromXml(string path) { using (var fs = File.OpenRead(path)) RestoreLayoutFromStream(fs); }
        /// <summary>
        /// Only column names, captions, visibility, order, width, sorting and the filter are
        /// written, whereas DevExpress's layout also stores other view and column settings.
        /// </summary>
        void SaveLayoutToStream(Stream stream)
        {
            SyncFromGrid();
            var doc = new XmlDocument();
            var root = doc.AppendChild(doc.CreateElement("XtraSerializer")) as XmlElement;
            root.SetAttribute("version", "1.0");
            root.SetAttribute("application", "View");
            var cols = (XmlElement)root.AppendChild(doc.CreateElement("property"));
            cols.SetAttribute("name", "Columns");
            foreach (GridColumn c in Columns)
            {
                var e = (XmlElement)cols.AppendChild(doc.CreateElement("column"));
                e.SetAttribute("Name", c.Name);
                e.SetAttribute("FieldName", c.FieldName);
                e.SetAttribute("Caption", c.Caption);
                e.SetAttribute("Visible", c.Visible ? "true" : "false");
                e.SetAttribute("VisibleIndex", c.VisibleIndex.ToString(CultureInfo.InvariantCulture));
                e.SetAttribute("Width", c.Width.ToString(CultureInfo.InvariantCulture));
                e.SetAttribute("SortOrder", c.SortOrder.ToString());
                e.SetAttribute("SortIndex", c.SortIndex.ToString(CultureInfo.InvariantCulture));
            }
            var fe = (XmlElement)root.AppendChild(doc.CreateElement("property"));
            fe.SetAttribute("name", "ActiveFilterString");
            fe.InnerText = ActiveFilterString;
            var en = (XmlElement)root.AppendChild(doc.CreateElement("property"));
            en.SetAttribute("name", "ActiveFilterEnabled");
            en.InnerText = filterEnabled ? "true" : "false";
            doc.Save(stream);
        }
        void RestoreLayoutFromStream(Stream stream)
        {
            var doc = new XmlDocument();
            doc.Load(stream);
            var root = doc.DocumentElement;
            string filter = "";
            bool enabled = true;
            rebuilding = true;
            try
            {
                foreach (XmlElement p in root.SelectNodes("property"))
                {
                    switch (p.GetAttribute("name"))
                    {
                        case "Columns":
                            int pos = 0;
                            var used = new HashSet<GridColumn>();
                            foreach (XmlElement e in p.SelectNodes("column"))
                            {
                                // Columns are matched by Name; unnamed ones by place, then by field name.
                                string name = e.GetAttribute("Name"), field = e.GetAttribute("FieldName");
                                GridColumn c = name.Length > 0 ? Columns.ColumnByName(name) : null;
                                if (c == null && pos < Columns.Count && Columns[pos].FieldName == field && !used.Contains(Columns[pos])) c = Columns[pos];
                                if (c == null) c = Columns.Cast<GridColumn>().FirstOrDefault(x => x.FieldName == field && !used.Contains(x));
                                pos++;
                                if (c == null || !used.Add(c)) continue;
                                if (e.HasAttribute("Caption")) c.Caption = e.GetAttribute("Caption");
                                c.Width = int.Parse(e.GetAttribute("Width"), CultureInfo.InvariantCulture);
                                int vi = int.Parse(e.GetAttribute("VisibleIndex"), CultureInfo.InvariantCulture);
                                if (e.GetAttribute("Visible") == "true") c.VisibleIndex = Math.Max(0, vi); else c.Visible = false;
                                c.SortIndex = int.Parse(e.GetAttribute("SortIndex"), CultureInfo.InvariantCulture);
                                c.SortOrder = (ColumnSortOrder)Enum.Parse(typeof(ColumnSortOrder), e.GetAttribute("SortOrder"));
                            }
                            break;
                        case "ActiveFilterString": filter = p.InnerText; break;
                        case "ActiveFilterEnabled": enabled = p.InnerText != "false"; break;
                    }
                }
            }
            finally { rebuilding = false; }
            filterEnabled = enabled;
            columnsDirty = true;
            ActiveFilterString = filter;
        }
        /// <summary>Keeps the layout under a registry key such as HKEY_CURRENT_USER\Software\...\Layout\Name.</summary>
        public void SaveLayoutToRegistry(string path)
        {
            using (var ms = new MemoryStream())
            {
                SaveLayoutToStream(ms);
                using (var key = OpenKey(path, true)) key.SetValue("Layout", System.Text.Encoding.UTF8.GetString(ms.ToArray()));
            }
        }
        public void RestoreLayoutFromRegistry(string path)
        {
            using (var key = OpenKey(path, false))
            {
                var xml = key?.GetValue("Layout") as string;
                if (string.IsNullOrEmpty(xml)) return;
                using (var ms = new MemoryStream(System.Text.Encoding.UTF8.GetBytes(xml))) RestoreLayoutFromStream(ms);
            }
        }
        static Microsoft.Win32.RegistryKey OpenKey(string path, bool create)
        {
            int i = path.IndexOf('\\');
            string hive = i < 0 ? path : path.Substring(0, i), sub = i < 0 ? "" : path.Substring(i + 1);
            Microsoft.Win32.RegistryKey root;
            switch (hive.ToUpperInvariant())
            {
                case "HKEY_LOCAL_MACHINE": case "HKLM": root = Microsoft.Win32.Registry.LocalMachine; break;
                default: root = Microsoft.Win32.Registry.CurrentUser; break;
            }
            return create ? root.CreateSubKey(sub) : root.OpenSubKey(sub);
        }
        void SyncFromGrid()
        {
            if (Attached == null || columnsDirty) return;
            foreach (DataGridViewColumn dc in Attached.Columns)
                if (dc.Tag is GridColumn c) c.SetWidthFromGrid(dc.Width);
        }

        // ---------- export ----------
        /// <summary>Writes the visible columns' captions and the visible (filtered, sorted) rows to an .xlsx file.</summary>
        public void ExportToXlsx(string path)
        {
            EnsureRows();
            bool dataAware = ExportSettings.DefaultExportType == ExportType.DataAware;
            var cols = Columns.Cast<GridColumn>().Where(c => c.Visible).OrderBy(c => c.VisibleIndex).ThenBy(c => Columns.IndexOf(c)).ToList();
            var wb = new XSSFWorkbook();
            var sheet = wb.CreateSheet("Sheet");
            var bold = wb.CreateFont(); bold.IsBold = true;
            var head = wb.CreateCellStyle(); head.SetFont(bold);
            var fmt = wb.CreateDataFormat();
            var dateStyles = new Dictionary<string, ICellStyle>();
            var hr = sheet.CreateRow(0);
            for (int i = 0; i < cols.Count; i++) { var cell = hr.CreateCell(i); cell.SetCellValue(cols[i].GetCaption()); cell.CellStyle = head; }
            for (int r = 0; r < rows.Count; r++)
            {
                var xr = sheet.CreateRow(r + 1);
                for (int i = 0; i < cols.Count; i++)
                {
                    var c = cols[i];
                    var v = CellValue(rows[r], c);
                    var cell = xr.CreateCell(i);
                    string text = DisplayText(r, rows[r], c, v);
                    bool customText = !string.Equals(text, c.DisplayFormat.IsEmpty ? DefaultText(v) : c.DisplayFormat.GetDisplayText(v), StringComparison.Ordinal);
                    if (v == null) { if (text.Length > 0) cell.SetCellValue(text); continue; }
                    if (c.ColumnEdit is RepositoryItemCheckEdit ce && !customText) { cell.SetCellValue(ce.IsChecked(v)); continue; }
                    if (customText || (!dataAware && !(CriteriaOperator.IsNumber(v) || v is DateTime || v is bool))) { cell.SetCellValue(text); continue; }
                    if (v is DateTime d)
                    {
                        string f = c.DisplayFormat.FormatType == DevExpress.Utils.FormatType.DateTime && !string.IsNullOrEmpty(c.DisplayFormat.FormatString) && c.DisplayFormat.FormatString.Length > 1 ? c.DisplayFormat.FormatString : (d.TimeOfDay == TimeSpan.Zero ? "dd.MM.yyyy" : "dd.MM.yyyy HH:mm:ss");
                        if (!dateStyles.TryGetValue(f, out var st)) { st = wb.CreateCellStyle(); st.DataFormat = fmt.GetFormat(f); dateStyles[f] = st; }
                        cell.SetCellValue(d); cell.CellStyle = st;
                    }
                    else if (v is bool b) cell.SetCellValue(b);
                    else if (CriteriaOperator.IsNumber(v)) cell.SetCellValue(Convert.ToDouble(v, CultureInfo.InvariantCulture));
                    else cell.SetCellValue(text);
                }
            }
            for (int i = 0; i < cols.Count; i++) sheet.SetColumnWidth(i, Math.Min(255 * 256, Math.Max(8, cols[i].Width / 7) * 256));
            using (var fs = File.Create(path)) wb.Write(fs, false);
        }
    }
}
