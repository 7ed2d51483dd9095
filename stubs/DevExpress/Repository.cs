// Stands in for DevExpress WinForms editors' settings (DevExpress.XtraEditors.Controls / .Repository / .Mask):
// the members Selviren's VB code uses. Looks-only settings are plain properties.
using System;
using System.Collections;
using System.Collections.Generic;
using System.ComponentModel;
using System.Drawing;
using System.Windows.Forms;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;

namespace DevExpress.XtraEditors
{
    /// <summary>
    /// Editor settings raise the internal Changed event when a property that affects what the
    /// editor shows is set. The button, combo and checked-item collections forward their own
    /// Changed events to the repository item that owns them, so a listener on the item also hears
    /// about collection edits. GetDisplayText turns a stored value into cell text. The check,
    /// checked-combo and masked text editors override the base formatting.
    /// </summary>
    public enum ImageLocation { Default, TopLeft, TopCenter, TopRight, MiddleLeft, MiddleCenter, MiddleRight, BottomLeft, BottomCenter, BottomRight }
}

namespace DevExpress.XtraEditors.Mask
{
    public class MaskProperties
    {
        public string EditMask { get; set; } = "";
        public bool UseMaskAsDisplayFormat { get; set; }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    public enum ButtonPredefines { Glyph, Combo, OK, Ellipsis }
    public enum TextEditStyles { Standard, DisableTextEditor, HideTextEditor }
    public enum BorderStyles { Default, NoBorder, Style3D }
    public enum StyleIndeterminate { Grayed, Unchecked }

    public class EditorButtonImageOptions
    {
        public Image Image { get; set; }
        public ImageLocation Location { get; set; }
        public bool EnableTransparency { get; set; } = true;
    }

    public class EditorButton
    {
        public EditorButton() : this(ButtonPredefines.Ellipsis) { }
        public EditorButton(ButtonPredefines kind) { Kind = kind; }
        /// <summary>
        /// This stub keeps only the kind, caption, width, the enabled and visible flags, and the
        /// image location and image. The left-side placement, shortcut, appearances, tooltip, tag,
        /// super tip and image transparency are ignored, whereas DevExpress stores them on the
        /// button.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance,
            string toolTip, object tag, object superTip, bool enableImageTransparency)
            : this(kind)
        {
            Caption = caption; Width = width; Enabled = enabled; Visible = visible;
            ImageOptions.Location = imageLocation; ImageOptions.Image = image;
        }
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            ImageLocation imageLocation, Image image, KeyShortcut shortcut, AppearanceObject appearance, AppearanceObject appearanceHovered,
            AppearanceObject appearancePressed, AppearanceObject appearanceDisabled, string toolTip, object tag, object superTip, bool enableImageTransparency)
            : this(kind, caption, width, enabled, visible, isLeft, imageLocation, image, shortcut, appearance, toolTip, tag, superTip, enableImageTransparency) { }
        /// <summary>
        /// As with the constructor above, only the kind, caption, width, enabled and visible flags
        /// and the image options are kept here. The appearances, tooltip, tag and tooltip anchor
        /// are dropped.
        /// </summary>
        public EditorButton(ButtonPredefines kind, string caption, int width, bool enabled, bool visible, bool isLeft,
            EditorButtonImageOptions imageOptions, KeyShortcut shortcut, AppearanceObject appearance, AppearanceObject appearanceHovered,
            AppearanceObject appearancePressed, AppearanceObject appearanceDisabled, string toolTip, object tag, object superTip, ToolTipAnchor toolTipAnchor)
            : this(kind)
        {
            Caption = caption; Width = width; Enabled = enabled; Visible = visible;
            if (imageOptions != null) ImageOptions = imageOptions;
        }

        internal ButtonPredefines Kind { get; }
        internal string Caption { get; } = "";
        internal int Width { get; } = -1;
        internal bool Enabled { get; } = true;
        internal bool Visible { get; } = true;
        internal EditorButtonImageOptions ImageOptions { get; } = new EditorButtonImageOptions();

        // Text shown on the button face.
        internal string FaceText()
        {
            if (!string.IsNullOrEmpty(Caption)) return Caption;
            switch (Kind)
            {
                case ButtonPredefines.Combo: return "▼";
                case ButtonPredefines.OK: return "OK";
                case ButtonPredefines.Glyph: return "";
                default: return "...";
            }
        }
    }

    public class EditorButtonCollection : CollectionBase
    {
        internal event EventHandler Changed;
        public EditorButton this[int index] => (EditorButton)List[index];
        public void AddRange(EditorButton[] buttons) { foreach (var b in buttons) List.Add(b); Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class ButtonPressedEventArgs : EventArgs
    {
        internal ButtonPressedEventArgs(EditorButton button) { Button = button; }
        internal EditorButton Button { get; }
    }
    public delegate void ButtonPressedEventHandler(object sender, ButtonPressedEventArgs e);

    public class OpenLinkEventArgs : EventArgs
    {
        internal OpenLinkEventArgs(object editValue) { EditValue = editValue; }
        public object EditValue { get; set; }
        internal bool Handled { get; set; }
    }
    public delegate void OpenLinkEventHandler(object sender, OpenLinkEventArgs e);

    public class ComboBoxItemCollection : CollectionBase
    {
        internal event EventHandler Changed;
        public object this[int index] => List[index];
        public int Add(object item) { int i = List.Add(item); Changed?.Invoke(this, EventArgs.Empty); return i; }
        public void AddRange(object[] items) { foreach (var o in items) List.Add(o); Changed?.Invoke(this, EventArgs.Empty); }
        public void Remove(object item) { List.Remove(item); Changed?.Invoke(this, EventArgs.Empty); }
        public bool Contains(object item) => List.Contains(item);
        public int IndexOf(object item) => List.IndexOf(item);
        protected override void OnClearComplete() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class CheckedListBoxItem
    {
        public CheckedListBoxItem(object value, string description, CheckState checkState) { Value = value; Description = description; CheckState = checkState; }
        public object Value { get; }
        internal string Description { get; }
        internal CheckedListBoxItemCollection Owner;
        CheckState state;
        public CheckState CheckState { get => state; set { if (state == value) return; state = value; Owner?.OnItemCheck(this); } }
        public override string ToString() => Description ?? Convert.ToString(Value);
    }

    public class CheckedListBoxItemCollection : CollectionBase
    {
        internal event EventHandler Changed;
        internal Action<CheckedListBoxItem> ItemCheckChanged;
        internal void OnItemCheck(CheckedListBoxItem item) => ItemCheckChanged?.Invoke(item);
        public CheckedListBoxItem this[int index] => (CheckedListBoxItem)List[index];
        public CheckedListBoxItem this[object value]
        {
            get
            {
                if (value is int i) return this[i];
                foreach (CheckedListBoxItem it in List)
                    if (Equals(it.Value, value) || string.Equals(Convert.ToString(it.Value), Convert.ToString(value), StringComparison.OrdinalIgnoreCase)) return it;
                return null;
            }
        }
        internal int Add(CheckedListBoxItem item) { item.Owner = this; int i = List.Add(item); Changed?.Invoke(this, EventArgs.Empty); return i; }
        // The item is always enabled here; the flag is the designer's.
        public int Add(object value, CheckState state, bool enabled) => Add(new CheckedListBoxItem(value, null, state));
        public void AddRange(CheckedListBoxItem[] items) { foreach (var i in items) { i.Owner = this; List.Add(i); } Changed?.Invoke(this, EventArgs.Empty); }
        protected override void OnClearComplete() { Changed?.Invoke(this, EventArgs.Empty); }
    }

    public class ItemCheckEventArgs : EventArgs
    {
        internal ItemCheckEventArgs() { }
    }
    public delegate void ItemCheckEventHandler(object sender, ItemCheckEventArgs e);
}

namespace DevExpress.XtraEditors.Repository
{
    using DevExpress.XtraEditors.Mask;

    public class RepositoryItem : Component, ISupportInitialize
    {
        public string Name { get; set; } = "";
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public bool AutoHeight { get; set; } = true;
        public BorderStyles BorderStyle { get; set; }
        public FormatInfo DisplayFormat { get; } = new FormatInfo();
        public FormatInfo EditFormat { get; } = new FormatInfo();
        public DevExpress.LookAndFeel.UserLookAndFeel LookAndFeel { get; } = new DevExpress.LookAndFeel.UserLookAndFeel();
        public bool AllowFocused { get; set; } = true;
        internal event EventHandler Changed;
        internal void RaiseChanged() => Changed?.Invoke(this, EventArgs.Empty);
        bool readOnly;
        public bool ReadOnly { get => readOnly; set { readOnly = value; RaiseChanged(); } }
        public event EventHandler EditValueChanged;
        public event EventHandler Click;
        internal void RaiseClick(object sender) => Click?.Invoke(sender, EventArgs.Empty);
        internal void RaiseEditValueChanged(object sender) => EditValueChanged?.Invoke(sender, EventArgs.Empty);
        public void BeginInit() { }
        public void EndInit() { }

        // Text shown for a value, as the editor would show it in a grid cell.
        public virtual string GetDisplayText(object value) => DisplayFormat.GetDisplayText(value);
    }

    public class RepositoryItemTextEdit : RepositoryItem
    {
        public MaskProperties Mask { get; } = new MaskProperties();
        int maxLength;
        public int MaxLength { get => maxLength; set { maxLength = value; RaiseChanged(); } }
        char passwordChar;
        public char PasswordChar { get => passwordChar; set { passwordChar = value; RaiseChanged(); } }
        public override string GetDisplayText(object value)
        {
            if (!DisplayFormat.IsEmpty || !Mask.UseMaskAsDisplayFormat || string.IsNullOrEmpty(Mask.EditMask)) return base.GetDisplayText(value);
            return new FormatInfo { FormatType = FormatType.Custom, FormatString = Mask.EditMask }.GetDisplayText(value);
        }
    }

    public class RepositoryItemButtonEdit : RepositoryItemTextEdit
    {
        public RepositoryItemButtonEdit() { Buttons.Changed += (s, e) => RaiseChanged(); }
        public EditorButtonCollection Buttons { get; } = new EditorButtonCollection();
        TextEditStyles style;
        public TextEditStyles TextEditStyle { get => style; set { style = value; RaiseChanged(); } }
        public event ButtonPressedEventHandler ButtonClick;
        // Raises ButtonClick with the editor as sender, as a button press does.
        internal void RaiseButtonClick(object editor, EditorButton button) => ButtonClick?.Invoke(editor, new ButtonPressedEventArgs(button));
    }

    public class RepositoryItemComboBox : RepositoryItemButtonEdit
    {
        public RepositoryItemComboBox() { Items.Changed += (s, e) => RaiseChanged(); }
        public ComboBoxItemCollection Items { get; } = new ComboBoxItemCollection();
        public bool AutoComplete { get; set; } = true;
        public event EventHandler SelectedIndexChanged;
        internal void RaiseSelectedIndexChanged(object sender) => SelectedIndexChanged?.Invoke(sender, EventArgs.Empty);
    }

    public class RepositoryItemSpinEdit : RepositoryItemButtonEdit
    {
        decimal min, max;
        public decimal MinValue { get => min; set { min = value; RaiseChanged(); } }
        public decimal MaxValue { get => max; set { max = value; RaiseChanged(); } }
    }

    public class RepositoryItemTimeEdit : RepositoryItemButtonEdit { }

    public class RepositoryItemDateEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemTimeEdit CalendarTimeProperties { get; } = new RepositoryItemTimeEdit();
        DateTime min = DateTime.MinValue;
        public DateTime MinValue { get => min; set { min = value; RaiseChanged(); } }
    }

    public class RepositoryItemMemoEdit : RepositoryItemTextEdit
    {
        ScrollBars scroll = ScrollBars.Vertical;
        public ScrollBars ScrollBars { get => scroll; set { scroll = value; RaiseChanged(); } }
        public bool WordWrap { get; set; } = true;
    }

    public class RepositoryItemHyperLinkEdit : RepositoryItemButtonEdit
    {
        string caption = "";
        public string Caption { get => caption; set { caption = value; RaiseChanged(); } }
        public event OpenLinkEventHandler OpenLink;
        internal void RaiseOpenLink(object sender, OpenLinkEventArgs e) => OpenLink?.Invoke(sender, e);
    }

    public class RepositoryItemCheckEdit : RepositoryItem
    {
        string caption = "";
        public string Caption { get => caption; set { caption = value; RaiseChanged(); } }
        public object ValueChecked { get; set; } = true;
        public object ValueUnchecked { get; set; } = false;
        public StyleIndeterminate NullStyle { get; set; } = StyleIndeterminate.Grayed;
        public string DisplayValueChecked { get; set; } = "";
        public string DisplayValueUnchecked { get; set; } = "";

        // Whether a stored value counts as checked (ValueChecked, or a true/non-zero value).
        public bool IsChecked(object value)
        {
            if (value == null || value == DBNull.Value) return false;
            if (ValueChecked != null && (Equals(value, ValueChecked) || string.Equals(Convert.ToString(value), Convert.ToString(ValueChecked), StringComparison.OrdinalIgnoreCase))) return true;
            if (ValueUnchecked != null && (Equals(value, ValueUnchecked) || string.Equals(Convert.ToString(value), Convert.ToString(ValueUnchecked), StringComparison.OrdinalIgnoreCase))) return false;
            if (value is bool b) return b;
            try { return Convert.ToDecimal(value) != 0; } catch { return false; }
        }
        public override string GetDisplayText(object value)
        {
            bool c = IsChecked(value);
            string s = c ? DisplayValueChecked : DisplayValueUnchecked;
            return string.IsNullOrEmpty(s) ? (c ? "Checked" : "Unchecked") : s;
        }
    }

    public class RepositoryItemCheckedComboBoxEdit : RepositoryItemButtonEdit
    {
        public RepositoryItemCheckedComboBoxEdit() { Items.Changed += (s, e) => RaiseChanged(); }
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
        /// <summary>
        /// In this stub the separator is fixed to a comma. DevExpress exposes it as the settable
        /// SeparatorChar property, with a comma as the default.
        /// </summary>
        const char SeparatorChar = ',';
        /// <summary>The checked items' values joined by the separator and a space, as EditValue holds them.</summary>
        public object GetCheckedItems()
        {
            var vals = new List<string>();
            foreach (CheckedListBoxItem it in Items) if (it.CheckState == CheckState.Checked) vals.Add(Convert.ToString(it.Value));
            return string.Join(SeparatorChar + " ", vals);
        }
        internal void SetCheckedItems(object editValue)
        {
            var set = new HashSet<string>();
            foreach (var part in Convert.ToString(editValue ?? "").Split(SeparatorChar)) if (part.Trim().Length > 0) set.Add(part.Trim());
            foreach (CheckedListBoxItem it in Items) it.CheckState = set.Contains(Convert.ToString(it.Value)) ? CheckState.Checked : CheckState.Unchecked;
        }
        public override string GetDisplayText(object value)
        {
            var set = new HashSet<string>();
            foreach (var part in Convert.ToString(value ?? "").Split(SeparatorChar)) if (part.Trim().Length > 0) set.Add(part.Trim());
            var texts = new List<string>();
            foreach (CheckedListBoxItem it in Items) if (set.Contains(Convert.ToString(it.Value))) texts.Add(it.ToString());
            return string.Join(SeparatorChar + " ", texts);
        }
    }

    public class RepositoryItemCollection : CollectionBase
    {
        public void AddRange(RepositoryItem[] items) { foreach (var i in items) List.Add(i); }
    }
}
