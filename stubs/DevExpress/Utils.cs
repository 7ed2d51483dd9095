// Stands in for DevExpress WinForms (DevExpress.Utils, DevExpress.LookAndFeel, DevExpress.UserSkins,
// DevExpress.Export, DevExpress.Data, DevExpress.XtraSplashScreen): the members Selviren's VB code uses,
// built on System.Windows.Forms. Looks-only settings are plain properties.
using System;
using System.ComponentModel;
using System.Drawing;
using System.Globalization;
using System.Windows.Forms;

namespace DevExpress.Utils
{
    public enum FormatType { None, Numeric, DateTime, Custom }
    public enum HorzAlignment { Default, Near, Center, Far }
    /// <summary>
    /// Lacks NoWrap, which DevExpress's WordWrap also has.
    /// </summary>
    public enum WordWrap { Default, Wrap }
    /// <summary>
    /// Lacks False, which DevExpress's DefaultBoolean has beside True and Default.
    /// </summary>
    public enum DefaultBoolean { Default, True }
    public enum ToolTipAnchor { Default }

    public class FormatInfo
    {
        public FormatType FormatType { get; set; }
        public string FormatString { get; set; } = "";
        internal bool IsEmpty => FormatType == FormatType.None || string.IsNullOrEmpty(FormatString);

        internal string GetDisplayText(object value)
        {
            if (value == null || value == DBNull.Value) return "";
            if (IsEmpty) return Convert.ToString(value, CultureInfo.CurrentCulture);
            string f = FormatString;
            if (f.Contains("{")) { try { return string.Format(CultureInfo.CurrentCulture, f, value); } catch (FormatException) { } }
            try
            {
                if (FormatType == FormatType.DateTime && !(value is DateTime) && value is string s && DateTime.TryParse(s, out var d)) value = d;
                if (value is IFormattable fm) return fm.ToString(f, CultureInfo.CurrentCulture);
            }
            catch (FormatException) { }
            return Convert.ToString(value, CultureInfo.CurrentCulture);
        }
    }

    public class KeyShortcut
    {
        /// <summary>
        /// The key is dropped in this stub; DevExpress's KeyShortcut keeps it in its Key property.
        /// </summary>
        public KeyShortcut(Keys key) { }
    }

    public class AppearanceOptions
    {
        public bool UseFont { get; set; }
        public bool UseBackColor { get; set; }
        public bool UseTextOptions { get; set; }
    }

    public class TextOptions
    {
        public HorzAlignment HAlignment { get; set; }
        public WordWrap WordWrap { get; set; }
    }

    public class AppearanceObject
    {
        public Font Font { get; set; }
        public Color BackColor { get; set; }
        public AppearanceOptions Options { get; } = new AppearanceOptions();
        public TextOptions TextOptions { get; } = new TextOptions();
    }

    public class SerializableAppearanceObject : AppearanceObject { }
}

namespace DevExpress.LookAndFeel
{
    public class UserLookAndFeel
    {
        public string SkinName { get; set; } = "";
        public bool UseDefaultLookAndFeel { get; set; } = true;
    }

    public class DefaultLookAndFeel : Component
    {
        public DefaultLookAndFeel(IContainer container) { container?.Add(this); }
        public UserLookAndFeel LookAndFeel { get; } = new UserLookAndFeel();
    }
}

namespace DevExpress.UserSkins
{
    public static class BonusSkins
    {
        // Skins only change looks; the WinForms controls keep their own.
        public static void Register() { }
    }
}

namespace DevExpress.Export
{
    public enum ExportType { Default, DataAware, WYSIWYG }

    public static class ExportSettings
    {
        public static ExportType DefaultExportType { get; set; } = ExportType.Default;
    }
}

namespace DevExpress.Data
{
    public enum UnboundColumnType { Bound, String }
    public enum ColumnSortOrder { None, Ascending, Descending }
}
