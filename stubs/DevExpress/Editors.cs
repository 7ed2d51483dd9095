// Stands in for DevExpress WinForms editors and containers (DevExpress.XtraEditors): XtraForm, panels,
// buttons and the edit controls Selviren's VB code uses, each a System.Windows.Forms control.
using System;
using System.Collections;
using System.ComponentModel;
using System.Diagnostics;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;
using DevExpress.LookAndFeel;
using DevExpress.Utils;
using DevExpress.XtraEditors.Controls;
using DevExpress.XtraEditors.Repository;

namespace DevExpress.XtraEditors
{
    public class XtraForm : Form
    {
        public FormIconOptions IconOptions { get; }
        public XtraForm() { IconOptions = new FormIconOptions(this); }
    }
    public class FormIconOptions
    {
        readonly Form form;
        internal FormIconOptions(Form form) { this.form = form; }
        public Icon Icon { get => form.Icon; set => form.Icon = value; }
    }

    public class StyleController : Component, ISupportInitialize
    {
        public StyleController(IContainer container) { container?.Add(this); }
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class PanelControl : Panel, ISupportInitialize
    {
        public PanelControl() { base.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle; }
        BorderStyles borderStyle;
        public new BorderStyles BorderStyle
        {
            get => borderStyle;
            // Only NoBorder changes anything in this stub: every other BorderStyles value gives
            // the same single flat line border, whereas DevExpress draws the other styles, or the
            // skin's border, each in its own way.
            set { borderStyle = value; base.BorderStyle = value == BorderStyles.NoBorder ? System.Windows.Forms.BorderStyle.None : System.Windows.Forms.BorderStyle.FixedSingle; }
        }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class GroupControl : PanelControl
    {
        /// <summary>
        /// The caption band is a fixed 21 pixels whatever the caption font, whereas DevExpress
        /// sizes the caption from its font and skin. DisplayRectangle and OnPaint both use this
        /// height, so child controls always start 21 pixels down.
        /// </summary>
        const int CaptionHeight = 21;
        public GroupControl()
        {
            ((Panel)this).BorderStyle = System.Windows.Forms.BorderStyle.None;
            SetStyle(ControlStyles.ResizeRedraw | ControlStyles.OptimizedDoubleBuffer | ControlStyles.AllPaintingInWmPaint, true);
        }
        public AppearanceObject AppearanceCaption { get; } = new AppearanceObject();
        public override Rectangle DisplayRectangle
        {
            get { var r = ClientRectangle; int top = CaptionHeight; return new Rectangle(r.X + 2 + Padding.Left, r.Y + top + Padding.Top, Math.Max(0, r.Width - 4 - Padding.Horizontal), Math.Max(0, r.Height - top - 2 - Padding.Vertical)); }
        }
        protected override void OnTextChanged(EventArgs e) { base.OnTextChanged(e); Invalidate(); }
        protected override void OnPaint(PaintEventArgs e)
        {
            base.OnPaint(e);
            var r = ClientRectangle;
            using (var pen = new Pen(SystemColors.ControlDark)) e.Graphics.DrawRectangle(pen, 0, 0, r.Width - 1, r.Height - 1);
            var cap = new Rectangle(1, 1, r.Width - 2, CaptionHeight - 2);
            using (var b = new SolidBrush(SystemColors.ControlLight)) e.Graphics.FillRectangle(b, cap);
            var font = AppearanceCaption.Font ?? new Font(Font, FontStyle.Bold);
            TextRenderer.DrawText(e.Graphics, Text, font, new Rectangle(cap.X + 4, cap.Y, cap.Width - 8, cap.Height), ForeColor, TextFormatFlags.VerticalCenter | TextFormatFlags.Left | TextFormatFlags.EndEllipsis);
        }
    }

    public class SimpleButton : Button
    {
        public AppearanceObject Appearance { get; } = new AppearanceObject();
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
        readonly ToolTip tip = new ToolTip();
        string toolTip = "";
        public string ToolTip { get => toolTip; set { toolTip = value ?? ""; tip.SetToolTip(this, toolTip); } }

        // Painted here so the caption shows on buttons as low as the designers make them (20 px).
        bool pressed, hot;
        protected override void OnMouseDown(MouseEventArgs e) { if (e.Button == MouseButtons.Left) { pressed = true; Invalidate(); } base.OnMouseDown(e); }
        protected override void OnMouseUp(MouseEventArgs e) { pressed = false; Invalidate(); base.OnMouseUp(e); }
        protected override void OnMouseEnter(EventArgs e) { hot = true; Invalidate(); base.OnMouseEnter(e); }
        protected override void OnMouseLeave(EventArgs e) { hot = false; pressed = false; Invalidate(); base.OnMouseLeave(e); }
        protected override void OnPaint(PaintEventArgs e)
        {
            var g = e.Graphics;
            var r = ClientRectangle;
            using (var b = new SolidBrush(Appearance.Options.UseBackColor && !Appearance.BackColor.IsEmpty ? Appearance.BackColor : hot ? ControlPaint.Light(BackColor) : BackColor)) g.FillRectangle(b, r);
            ControlPaint.DrawBorder3D(g, r, pressed ? Border3DStyle.SunkenOuter : Border3DStyle.RaisedInner);
            var img = Image;
            var textBounds = r;
            textBounds.Inflate(-2, 0);
            if (img != null)
            {
                int ih = Math.Min(img.Height, r.Height - 4), iw = img.Height == 0 ? 0 : img.Width * ih / img.Height;
                bool alone = string.IsNullOrEmpty(Text);
                var ir = new Rectangle(alone ? r.X + (r.Width - iw) / 2 : r.X + 4, r.Y + (r.Height - ih) / 2, iw, ih);
                if (Enabled) g.DrawImage(img, ir); else ControlPaint.DrawImageDisabled(g, img, ir.X, ir.Y, BackColor);
                textBounds = new Rectangle(ir.Right + 2, r.Y, Math.Max(0, r.Right - ir.Right - 4), r.Height);
            }
            if (pressed) textBounds.Offset(1, 1);
            var font = Appearance.Options.UseFont && Appearance.Font != null ? Appearance.Font : Font;
            // Captions sized for the designers' font are drawn a little smaller when they would not fit.
            Font smaller = null;
            for (float size = font.Size - 0.5f; size >= 6f && TextRenderer.MeasureText(g, Text, smaller ?? font, Size.Empty, TextFormatFlags.NoPadding).Width > textBounds.Width; size -= 0.5f)
            {
                smaller?.Dispose();
                smaller = new Font(font.FontFamily, size, font.Style);
            }
            if (smaller != null) font = smaller;
            var color = !Enabled ? SystemColors.GrayText : ForeColor;
            TextRenderer.DrawText(g, Text, font, textBounds, color, TextFormatFlags.HorizontalCenter | TextFormatFlags.VerticalCenter | TextFormatFlags.SingleLine | TextFormatFlags.EndEllipsis | TextFormatFlags.NoPadding);
            smaller?.Dispose();
            if (Focused && ShowFocusCues) { var f = r; f.Inflate(-3, -3); ControlPaint.DrawFocusRectangle(g, f); }
        }
    }

    /// <summary>Base of the edit controls: a WinForms control holding one inner control.</summary>
    public abstract class BaseEdit : Control, ISupportInitialize
    {
        protected BaseEdit() { Size = new Size(100, 20); }
        internal abstract RepositoryItem PropertiesBase { get; }
        public event EventHandler EditValueChanged;
        public StyleController StyleController { get; set; }
        object editValue;
        protected bool updating;
        public virtual object EditValue
        {
            get => editValue;
            set
            {
                if (Equals(editValue, value)) return;
                editValue = value;
                updating = true;
                try { ShowValue(editValue); } finally { updating = false; }
                OnEditValueChanged();
            }
        }
        // The inner control changed the value: store it and raise EditValueChanged.
        protected void SetValueFromInner(object value)
        {
            if (updating || Equals(editValue, value)) return;
            editValue = value;
            OnEditValueChanged();
        }
        protected virtual void OnEditValueChanged()
        {
            EditValueChanged?.Invoke(this, EventArgs.Empty);
            PropertiesBase.RaiseEditValueChanged(this);
        }
        protected abstract void ShowValue(object value);
        public void BeginInit() { }
        public void EndInit() { }

        // Keyboard and mouse events of the inner control are the editor's own.
        protected void Forward(Control inner)
        {
            inner.KeyDown += (s, e) => OnKeyDown(e);
            inner.KeyUp += (s, e) => OnKeyUp(e);
            inner.KeyPress += (s, e) => OnKeyPress(e);
            inner.Click += (s, e) => OnClick(e);
            inner.DoubleClick += (s, e) => OnDoubleClick(e);
            inner.MouseDown += (s, e) => OnMouseDown(e);
            inner.MouseUp += (s, e) => OnMouseUp(e);
            inner.GotFocus += (s, e) => OnGotFocus(e);
            inner.LostFocus += (s, e) => OnLostFocus(e);
            inner.Validating += (s, e) => OnValidating(e);
        }
    }

    public class TextEdit : BaseEdit
    {
        protected Control inner;
        readonly RepositoryItemTextEdit props;
        public TextEdit()
        {
            props = CreateProperties();
            props.Changed += (s, e) => ApplyProperties();
            inner = CreateInner();
            inner.Dock = DockStyle.Fill;
            Controls.Add(inner);
            Forward(inner);
            inner.TextChanged += (s, e) => { if (!updating) { OnInnerTextChanged(); } base.OnTextChanged(e); };
            ApplyProperties();
        }
        protected virtual RepositoryItemTextEdit CreateProperties() => new RepositoryItemTextEdit();
        protected virtual Control CreateInner() => new TextBox { BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
        public RepositoryItemTextEdit Properties => props;
        internal override RepositoryItem PropertiesBase => props;
        protected TextBox Box => inner as TextBox;

        protected virtual void ApplyProperties()
        {
            if (Box == null) return;
            Box.ReadOnly = props.ReadOnly;
            // A MaxLength of zero gives the inner TextBox its default cap of 32767 characters,
            // whereas in DevExpress a MaxLength of zero means no limit.
            Box.MaxLength = props.MaxLength > 0 ? props.MaxLength : 32767;
            Box.PasswordChar = props.PasswordChar;
        }
        protected virtual void OnInnerTextChanged() => SetValueFromInner(inner.Text);
        protected override void ShowValue(object value) => inner.Text = FormatValue(value);
        protected virtual string FormatValue(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            return props.GetDisplayText(value);
        }
        public override string Text
        {
            get => inner == null ? base.Text : inner.Text;
            set { if (inner == null) base.Text = value; else EditValue = value; }
        }
        public bool ReadOnly { get => props.ReadOnly; set => props.ReadOnly = value; }
        protected override void OnGotFocus(EventArgs e) { base.OnGotFocus(e); if (!inner.Focused) inner.Focus(); }
        public override bool Focused => inner.Focused || base.Focused;
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); inner.Enabled = Enabled; }
        protected override void OnBackColorChanged(EventArgs e) { base.OnBackColorChanged(e); inner.BackColor = BackColor; }
        protected override void OnFontChanged(EventArgs e) { base.OnFontChanged(e); inner.Font = Font; }
    }

    public class MemoEdit : TextEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemMemoEdit();
        protected override Control CreateInner() => new TextBox { Multiline = true, ScrollBars = ScrollBars.Vertical, AcceptsReturn = true, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
        public new RepositoryItemMemoEdit Properties => (RepositoryItemMemoEdit)base.Properties;
        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            Box.ScrollBars = Properties.ScrollBars;
            Box.WordWrap = Properties.WordWrap;
        }
    }

    public class ButtonEdit : TextEdit
    {
        readonly FlowLayoutPanel buttonPanel;
        public ButtonEdit()
        {
            buttonPanel = new FlowLayoutPanel { Dock = DockStyle.Right, AutoSize = true, AutoSizeMode = AutoSizeMode.GrowAndShrink, WrapContents = false, Margin = Padding.Empty, Padding = Padding.Empty };
            Controls.Add(buttonPanel);
            buttonPanel.BringToFront();
            inner.BringToFront();
            RebuildButtons();
        }
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemButtonEdit();
        public new RepositoryItemButtonEdit Properties => (RepositoryItemButtonEdit)base.Properties;
        public event ButtonPressedEventHandler ButtonClick;

        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            if (buttonPanel == null) return;
            var style = Properties.TextEditStyle;
            if (Box != null)
            {
                Box.ReadOnly = Properties.ReadOnly || style == TextEditStyles.DisableTextEditor;
                Box.Visible = style != TextEditStyles.HideTextEditor;
            }
            RebuildButtons();
        }

        void RebuildButtons()
        {
            if (buttonPanel == null) return;
            buttonPanel.Controls.Clear();
            bool fill = Properties.TextEditStyle == TextEditStyles.HideTextEditor;
            buttonPanel.Dock = fill ? DockStyle.Fill : DockStyle.Right;
            foreach (EditorButton b in Properties.Buttons)
            {
                if (!b.Visible || !ShowsButton(b)) continue;
                var btn = new SimpleButton { Text = b.FaceText(), Enabled = b.Enabled, Margin = Padding.Empty, Padding = Padding.Empty, Tag = b, Image = b.ImageOptions.Image, TabStop = false };
                btn.Height = Math.Max(18, Height);
                btn.Width = b.Width > 0 ? b.Width : fill ? Math.Max(20, Width) : Math.Max(24, TextRenderer.MeasureText(btn.Text, Font).Width + 12);
                btn.Click += (s, e) => PerformClick(b);
                buttonPanel.Controls.Add(btn);
            }
        }
        protected virtual bool ShowsButton(EditorButton b) => true;
        protected override void OnSizeChanged(EventArgs e) { base.OnSizeChanged(e); RebuildButtons(); }

        /// <summary>Presses a button: raises ButtonPressed and ButtonClick on the editor and its Properties.</summary>
        public void PerformClick(EditorButton button)
        {
            if (button == null && Properties.Buttons.Count > 0) button = Properties.Buttons[0];
            var e = new ButtonPressedEventArgs(button);
            OnButtonPressed(e);
        }
        protected virtual void OnButtonPressed(ButtonPressedEventArgs e)
        {
            ButtonClick?.Invoke(this, e);
            Properties.RaiseButtonClick(this, e.Button);
        }
    }

    public class ComboBoxEdit : ButtonEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemComboBox();
        protected override Control CreateInner() => new ComboBox { DropDownStyle = ComboBoxStyle.DropDown, IntegralHeight = false };
        public new RepositoryItemComboBox Properties => (RepositoryItemComboBox)base.Properties;
        ComboBox Combo => (ComboBox)inner;
        public event EventHandler SelectedIndexChanged;
        bool hooked;
        protected override bool ShowsButton(EditorButton b) => b.Kind != ButtonPredefines.Combo;

        protected override void ApplyProperties()
        {
            if (!hooked)
            {
                hooked = true;
                Combo.SelectedIndexChanged += (s, e) =>
                {
                    if (syncing) return;
                    SetValueFromInner(Combo.SelectedItem);
                    SelectedIndexChanged?.Invoke(this, EventArgs.Empty);
                    Properties.RaiseSelectedIndexChanged(this);
                };
            }
            base.ApplyProperties();
            Combo.DropDownStyle = Properties.TextEditStyle == TextEditStyles.Standard && !Properties.ReadOnly ? ComboBoxStyle.DropDown : ComboBoxStyle.DropDownList;
            // ReadOnly disables the whole inner combo here, so it greys out and cannot take focus.
            // In DevExpress a read-only editor stays enabled and focusable and only refuses edits.
            Combo.Enabled = Enabled && !Properties.ReadOnly;
            SyncItems();
        }
        bool syncing;
        void SyncItems()
        {
            syncing = true;
            try
            {
                Combo.BeginUpdate();
                Combo.Items.Clear();
                foreach (var o in Properties.Items) Combo.Items.Add(o);
                Combo.EndUpdate();
                ShowValue(EditValue);
            }
            finally { syncing = false; }
        }
        protected override void OnInnerTextChanged()
        {
            if (syncing) return;
            if (Combo.DropDownStyle == ComboBoxStyle.DropDown && Combo.SelectedIndex < 0) SetValueFromInner(Combo.Text);
        }
        protected override void ShowValue(object value)
        {
            bool old = syncing; syncing = true;
            try
            {
                int i = value == null ? -1 : Properties.Items.IndexOf(value);
                if (i < 0 && value != null)
                    for (int k = 0; k < Properties.Items.Count; k++)
                        if (string.Equals(Convert.ToString(Properties.Items[k]), Convert.ToString(value), StringComparison.Ordinal)) { i = k; break; }
                if (i < Combo.Items.Count) Combo.SelectedIndex = i;
                if (i < 0)
                {
                    if (Combo.DropDownStyle == ComboBoxStyle.DropDown) Combo.Text = FormatValue(value);
                    else text = FormatValue(value);
                }
            }
            finally { syncing = old; }
        }
        string text;
        public override string Text
        {
            get { if (Combo.DropDownStyle == ComboBoxStyle.DropDownList && Combo.SelectedIndex < 0) return text ?? ""; return Combo.Text; }
            set => EditValue = value;
        }
        public object SelectedItem
        {
            get { int i = SelectedIndex; return i >= 0 ? Properties.Items[i] : null; }
            set => EditValue = value;
        }
        public int SelectedIndex
        {
            get => Properties.Items.IndexOf(EditValue) >= 0 ? Properties.Items.IndexOf(EditValue) : IndexByText();
            set => EditValue = value >= 0 && value < Properties.Items.Count ? Properties.Items[value] : null;
        }
        int IndexByText()
        {
            if (EditValue == null) return -1;
            for (int k = 0; k < Properties.Items.Count; k++)
                if (string.Equals(Convert.ToString(Properties.Items[k]), Convert.ToString(EditValue), StringComparison.Ordinal)) return k;
            return -1;
        }
        public override object EditValue
        {
            get => base.EditValue;
            set
            {
                int before = SelectedIndexSafe();
                base.EditValue = value;
                if (SelectedIndexSafe() != before && !syncing) { SelectedIndexChanged?.Invoke(this, EventArgs.Empty); Properties.RaiseSelectedIndexChanged(this); }
            }
        }
        int SelectedIndexSafe() => Properties == null ? -1 : Properties.Items.IndexOf(base.EditValue);
    }

    public class CheckedComboBoxEdit : ButtonEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemCheckedComboBoxEdit();
        public new RepositoryItemCheckedComboBoxEdit Properties => (RepositoryItemCheckedComboBoxEdit)base.Properties;
        protected override bool ShowsButton(EditorButton b) => true;
        protected override void ApplyProperties()
        {
            base.ApplyProperties();
            if (Box != null) Box.ReadOnly = true;
            inner.Text = Properties.GetDisplayText(Properties.GetCheckedItems());
        }
        protected override void OnInnerTextChanged() { }
        protected override void ShowValue(object value) { Properties.SetCheckedItems(value); inner.Text = Properties.GetDisplayText(value); }
        public override string Text { get => inner.Text; set => EditValue = value; }
        protected override void OnButtonPressed(ButtonPressedEventArgs e)
        {
            base.OnButtonPressed(e);
            if (e.Button != null && e.Button.Kind == ButtonPredefines.Combo) ShowPopup();
        }
        /// <summary>Opens the check list; the checked values become EditValue when it closes with OK.</summary>
        void ShowPopup()
        {
            // The check list opens as a modal window with its own OK button, whereas DevExpress
            // shows a drop-down popup under the editor. Closing this window any other way leaves
            // EditValue as it was.
            using (var f = new Form { FormBorderStyle = FormBorderStyle.SizableToolWindow, StartPosition = FormStartPosition.Manual, ShowInTaskbar = false, MinimizeBox = false, MaximizeBox = false })
            {
                f.Location = PointToScreen(new Point(0, Height));
                f.Size = new Size(Math.Max(Width, 160), Math.Min(300, 60 + Properties.Items.Count * 18 + 40));
                var lst = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
                foreach (CheckedListBoxItem it in Properties.Items) lst.Items.Add(it.ToString(), it.CheckState);
                var ok = new Button { Text = "Tamam", Dock = DockStyle.Bottom, DialogResult = DialogResult.OK };
                f.Controls.Add(lst); f.Controls.Add(ok);
                f.AcceptButton = ok;
                if (f.ShowDialog(FindForm()) != DialogResult.OK) return;
                var vals = new System.Collections.Generic.List<string>();
                for (int i = 0; i < Properties.Items.Count; i++) if (lst.GetItemChecked(i)) vals.Add(Convert.ToString(Properties.Items[i].Value));
                EditValue = string.Join(", ", vals);
            }
        }
    }

    public class SpinEdit : ButtonEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemSpinEdit();
        protected override Control CreateInner() => new NumericUpDown { Minimum = decimal.MinValue, Maximum = decimal.MaxValue, BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle };
        public new RepositoryItemSpinEdit Properties => (RepositoryItemSpinEdit)base.Properties;
        NumericUpDown Num => (NumericUpDown)inner;
        protected override bool ShowsButton(EditorButton b) => false;
        bool hooked;
        protected override void ApplyProperties()
        {
            if (!hooked) { hooked = true; Num.ValueChanged += (s, e) => { if (!updating) SetValueFromInner(Num.Value); }; base.EditValue = 0m; }
            base.ApplyProperties();
            bool limits = Properties.MinValue != 0 || Properties.MaxValue != 0;
            Num.Minimum = limits ? Properties.MinValue : decimal.MinValue;
            Num.Maximum = limits ? Properties.MaxValue : decimal.MaxValue;
            Num.ReadOnly = Properties.ReadOnly;
            // The spin box shows at most four decimals, counted from DisplayFormat's string: "n3"
            // gives 3, a bare "n" gives 2, and "0.00" gives 2 from the digits after the point.
            // DevExpress instead formats the shown text with DisplayFormat itself.
            Num.DecimalPlaces = Math.Min(4, Decimals());
        }
        int Decimals() { var f = Properties.DisplayFormat.FormatString ?? ""; int i = f.IndexOf('.'); return f.StartsWith("n") || f.StartsWith("N") ? (f.Length > 1 && char.IsDigit(f[1]) ? f[1] - '0' : 2) : i >= 0 ? f.Length - i - 1 : 0; }
        // A typed number within the limits is the value at once; the spin control keeps it only when it validates.
        protected override void OnInnerTextChanged() { if (decimal.TryParse(Num.Text, NumberStyles.Number, CultureInfo.CurrentCulture, out var d) && d >= Num.Minimum && d <= Num.Maximum) SetValueFromInner(d); }
        protected override void ShowValue(object value)
        {
            decimal d = 0;
            if (value != null && value != DBNull.Value) try { d = Convert.ToDecimal(value, CultureInfo.CurrentCulture); } catch (FormatException) { }
            Num.Value = Math.Max(Num.Minimum, Math.Min(Num.Maximum, d));
        }
        public decimal Value
        {
            get { var v = EditValue; if (v == null || v == DBNull.Value) return 0; try { return Convert.ToDecimal(v, CultureInfo.CurrentCulture); } catch (FormatException) { return 0; } }
            set => EditValue = value;
        }
        public override string Text { get => Num.Text; set { decimal d; if (decimal.TryParse(value, out d)) EditValue = d; } }
    }

    public class DateEdit : ButtonEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemDateEdit();
        protected override Control CreateInner() => new DateTimePicker { Format = DateTimePickerFormat.Custom, CustomFormat = " " };
        public new RepositoryItemDateEdit Properties => (RepositoryItemDateEdit)base.Properties;
        DateTimePicker Picker => (DateTimePicker)inner;
        protected override bool ShowsButton(EditorButton b) => b.Kind != ButtonPredefines.Combo;
        bool hooked;
        protected override void ApplyProperties()
        {
            if (!hooked)
            {
                hooked = true;
                Picker.ValueChanged += (s, e) => { if (!updating) { SetValueFromInner(Picker.Value); Picker.CustomFormat = Pattern(); } };
                // Picking the date the empty editor already points at is a choice too.
                Picker.CloseUp += (s, e) => { if (base.EditValue == null) { SetValueFromInner(Picker.Value); Picker.CustomFormat = Pattern(); } };
            }
            base.ApplyProperties();
            Picker.Enabled = Enabled && !Properties.ReadOnly;

            Picker.CustomFormat = base.EditValue == null ? " " : Pattern();
        }
        string Pattern()
        {
            if (Properties.Mask.UseMaskAsDisplayFormat && !string.IsNullOrEmpty(Properties.Mask.EditMask) && Properties.Mask.EditMask.Length > 1) return Properties.Mask.EditMask;
            if (Properties.DisplayFormat.FormatType == FormatType.DateTime && !string.IsNullOrEmpty(Properties.DisplayFormat.FormatString) && Properties.DisplayFormat.FormatString.Length > 1) return Properties.DisplayFormat.FormatString;
            return CultureInfo.CurrentCulture.DateTimeFormat.ShortDatePattern;
        }
        protected override void OnInnerTextChanged() { }
        // The shown date is the editor's text: a new value changes it (the picker does not say so itself).
        protected override void OnEditValueChanged() { base.OnEditValueChanged(); OnTextChanged(EventArgs.Empty); }
        protected override void ShowValue(object value)
        {
            DateTime d;
            if (value is DateTime dt) d = dt;
            else if (value != null && value != DBNull.Value && DateTime.TryParse(Convert.ToString(value), out var p)) d = p;
            else { Picker.CustomFormat = " "; return; }
            // The picker cannot hold dates outside its MinDate to MaxDate range, so such a value
            // is clamped for display only. EditValue keeps the original, because updating is still
            // true when Picker.Value changes. DevExpress DateEdit accepts the full DateTime range.
            if (d < Picker.MinDate) d = Picker.MinDate;
            if (d > Picker.MaxDate) d = Picker.MaxDate;
            Picker.Value = d;
            Picker.CustomFormat = Pattern();
        }
        public DateTime DateTime
        {
            get { var v = EditValue; if (v is DateTime d) return d; if (v != null && v != DBNull.Value && DateTime.TryParse(Convert.ToString(v), out var p)) return p; return DateTime.MinValue; }
            set => EditValue = value;
        }
        public override string Text
        {
            get { var v = EditValue; if (v == null || v == DBNull.Value) return ""; return DateTime.ToString(Pattern()); }
            set { if (string.IsNullOrEmpty(value)) EditValue = null; else if (DateTime.TryParse(value, out var d)) EditValue = d; }
        }
    }

    public class HyperLinkEdit : ButtonEdit
    {
        protected override RepositoryItemTextEdit CreateProperties() => new RepositoryItemHyperLinkEdit();
        protected override Control CreateInner()
        {
            var l = new LinkLabel { AutoSize = false, TextAlign = ContentAlignment.MiddleLeft };
            l.LinkClicked += (s, e) => ShowBrowser();
            return l;
        }
        public new RepositoryItemHyperLinkEdit Properties => (RepositoryItemHyperLinkEdit)base.Properties;
        public event OpenLinkEventHandler OpenLink;
        protected override bool ShowsButton(EditorButton b) => false;
        protected override void ApplyProperties() { base.ApplyProperties(); ShowValue(EditValue); }
        protected override void OnInnerTextChanged() { }
        protected override void ShowValue(object value)
        {
            var cap = Properties.Caption;
            inner.Text = string.IsNullOrEmpty(cap) ? FormatValue(value) : cap;
        }
        public override string Text { get => Convert.ToString(EditValue); set => EditValue = value; }

        /// <summary>Raises OpenLink; when no handler sets Handled, opens EditValue with the system's handler.</summary>
        public void ShowBrowser()
        {
            var e = new OpenLinkEventArgs(EditValue);
            OpenLink?.Invoke(this, e);
            Properties.RaiseOpenLink(this, e);
            if (e.Handled) return;
            var target = Convert.ToString(e.EditValue);
            if (string.IsNullOrEmpty(target)) return;
            try { Process.Start(target); }
            catch (Win32Exception) when (Environment.OSVersion.Platform == PlatformID.Unix)
            {
                // Mono does not hand documents to the desktop; its opener does.
                try { Process.Start(new ProcessStartInfo("xdg-open", "\"" + target.Replace("\"", "\\\"") + "\"") { UseShellExecute = false }); }
                catch (Exception ex) { Trace.WriteLine("HyperLinkEdit: " + ex.Message); }
            }
            catch (Exception ex) { Trace.WriteLine("HyperLinkEdit: " + ex.Message); }
        }
    }

    public class CheckEdit : BaseEdit
    {
        readonly CheckBox box;
        readonly RepositoryItemCheckEdit props = new RepositoryItemCheckEdit();
        public CheckEdit()
        {
            box = new CheckBox { Dock = DockStyle.Fill, AutoSize = false };
            Controls.Add(box);
            Forward(box);
            props.Changed += (s, e) => ApplyProperties();
            box.CheckStateChanged += (s, e) => { if (updating) return; SetValueFromInner(ValueFor(box.CheckState)); CheckedChanged?.Invoke(this, EventArgs.Empty); };
            base.EditValue = false;
            Size = new Size(75, 19);
        }
        public RepositoryItemCheckEdit Properties => props;
        internal override RepositoryItem PropertiesBase => props;
        public event EventHandler CheckedChanged;
        /// <summary>
        /// ReadOnly disables the inner CheckBox here, so it greys out. In DevExpress a read-only
        /// CheckEdit stays enabled and only refuses changes.
        /// </summary>
        void ApplyProperties() { box.Text = props.Caption; box.Enabled = Enabled && !props.ReadOnly; }
        object ValueFor(CheckState s) => s == CheckState.Checked ? props.ValueChecked : props.ValueUnchecked;
        protected override void ShowValue(object value)
        {
            var old = box.CheckState;
            box.CheckState = props.IsChecked(value) ? CheckState.Checked : CheckState.Unchecked;
            if (old != box.CheckState) { CheckedChanged?.Invoke(this, EventArgs.Empty); }
        }
        public bool Checked { get => box.Checked; set => EditValue = value ? props.ValueChecked : props.ValueUnchecked; }
        public override string Text { get => props.Caption; set { if (props != null) props.Caption = value; } }
        protected override void OnEnabledChanged(EventArgs e) { base.OnEnabledChanged(e); if (box != null) box.Enabled = Enabled && !props.ReadOnly; }
        protected override void OnBackColorChanged(EventArgs e) { base.OnBackColorChanged(e); box.BackColor = BackColor; }
        protected override void OnForeColorChanged(EventArgs e) { base.OnForeColorChanged(e); box.ForeColor = ForeColor; }
    }

    public class CheckedListBoxControl : Control, ISupportInitialize
    {
        readonly CheckedListBox list;
        bool syncing;
        public CheckedListBoxControl()
        {
            list = new CheckedListBox { Dock = DockStyle.Fill, CheckOnClick = true, IntegralHeight = false };
            Controls.Add(list);
            Items.Changed += (s, e) => SyncList();
            Items.ItemCheckChanged = it => { int i = Items.InnerIndexOf(it); if (i >= 0 && !syncing) { syncing = true; list.SetItemCheckState(i, it.CheckState); syncing = false; ItemCheck?.Invoke(this, new Controls.ItemCheckEventArgs()); } };
            list.ItemCheck += (s, e) =>
            {
                if (syncing) return;
                // WinForms raises ItemCheck before the state changes; the editor's event comes after.
                int idx = e.Index; var st = e.NewValue;
                BeginInvokeSafe(() =>
                {
                    if (idx >= Items.Count) return;
                    syncing = true; Items[idx].CheckStateNoEvent(st); syncing = false;
                    ItemCheck?.Invoke(this, new Controls.ItemCheckEventArgs());
                });
            };
            Size = new Size(120, 95);
        }
        void BeginInvokeSafe(Action a) { if (IsHandleCreated) BeginInvoke(a); else a(); }
        public CheckedListBoxItemCollection Items { get; } = new CheckedListBoxItemCollection();
        public event Controls.ItemCheckEventHandler ItemCheck;
        public bool CheckOnClick { get => list.CheckOnClick; set => list.CheckOnClick = value; }
        // SelectionMode.None keeps rows from being highlighted; checking still works.
        public SelectionMode SelectionMode { get; set; } = SelectionMode.One;
        string displayMember = "", valueMember = "";
        public string DisplayMember { get => displayMember; set { displayMember = value ?? ""; if (dataSource != null) FillFromDataSource(); } }
        /// <summary>
        /// ValueMember is only stored: bound items keep the whole row as their value, so
        /// CheckedItems returns rows. DevExpress takes each item's value from this member.
        /// </summary>
        public string ValueMember { get => valueMember; set { valueMember = value ?? ""; } }
        object dataSource;
        public object DataSource { get => dataSource; set { dataSource = value; FillFromDataSource(); } }
        void FillFromDataSource()
        {
            Items.Clear();
            if (dataSource == null) return;
            IEnumerable rows;
            if (dataSource is System.Data.DataTable dt) rows = dt.DefaultView;
            else if (dataSource is IListSource ls) rows = ls.GetList();
            else rows = dataSource as IEnumerable;
            if (rows == null) return;
            foreach (var r in rows)
            {
                object desc = Member(r, DisplayMember);
                Items.Add(new CheckedListBoxItem(r, Convert.ToString(desc), CheckState.Unchecked));
            }
        }
        static object Member(object row, string name)
        {
            if (string.IsNullOrEmpty(name)) return row;
            if (row is System.Data.DataRowView rv) return rv.Row.Table.Columns.Contains(name) ? rv[name] : row;
            var p = TypeDescriptor.GetProperties(row)[name];
            return p != null ? p.GetValue(row) : row;
        }
        void SyncList()
        {
            syncing = true;
            list.BeginUpdate();
            list.Items.Clear();
            foreach (CheckedListBoxItem it in Items) list.Items.Add(it.ToString(), it.CheckState);
            list.EndUpdate();
            syncing = false;
        }
        /// <summary>The checked items' values (the rows when bound to a data source).</summary>
        public IList CheckedItems
        {
            get { var l = new ArrayList(); foreach (CheckedListBoxItem it in Items) if (it.CheckState == CheckState.Checked) l.Add(it.Value); return l; }
        }
        public void SetItemChecked(int index, bool value) => Items[index].CheckState = value ? CheckState.Checked : CheckState.Unchecked;
        public void BeginInit() { }
        public void EndInit() { }
    }
}

namespace DevExpress.XtraEditors.Controls
{
    static class CheckedListBoxItemExtensions
    {
        internal static void CheckStateNoEvent(this CheckedListBoxItem item, CheckState state) { var o = item.Owner; item.Owner = null; item.CheckState = state; item.Owner = o; }
        internal static int InnerIndexOf(this CheckedListBoxItemCollection c, CheckedListBoxItem item) { for (int i = 0; i < c.Count; i++) if (ReferenceEquals(c[i], item)) return i; return -1; }
    }
}
