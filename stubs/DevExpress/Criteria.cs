// Stands in for DevExpress filter criteria (DevExpress.Data.Filtering): parses the criteria language the
// grid's filters are written in ("[Field] = 'x' And [N] > 5", In, Between, Like, Contains/StartsWith/...),
// evaluates it on rows and turns it into a DataSet-style WHERE clause (CriteriaToWhereClauseHelper).
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Text;

namespace DevExpress.Data.Filtering
{
    enum BinaryOperatorType { Equal, NotEqual, Greater, Less, LessOrEqual, GreaterOrEqual, Like, Plus, Minus, Multiply, Divide }
    enum GroupOperatorType { And, Or }
    enum UnaryOperatorType { Not, IsNull, Minus }

    public abstract class CriteriaOperator
    {
        /// <summary>
        /// Parse here takes only the criteria text. DevExpress's Parse also accepts positional
        /// parameter values to fill '?' placeholders, and this stub has no such argument.
        /// </summary>
        internal static CriteriaOperator Parse(string criteria)
        {
            if (string.IsNullOrWhiteSpace(criteria)) return null;
            return new CriteriaParser(criteria).ParseAll();
        }
        public static implicit operator CriteriaOperator(string criteria) => Parse(criteria);
        internal static string ToString(CriteriaOperator op) => ReferenceEquals(op, null) ? "" : op.ToString();

        /// <summary>Value of the criteria for one row; the getter returns a field's value.</summary>
        internal abstract object Evaluate(Func<string, object> field);
        internal abstract string Write(bool dataSet);
        internal abstract void CollectProperties(ICollection<string> names);
        public override string ToString() => Write(false);

        /// <summary>
        /// DevExpress evaluates criteria through its ExpressionEvaluator class, not on the operator
        /// itself. In this stub each node evaluates itself against the field getter, and Fit counts
        /// only a boolean true as a match.
        /// </summary>
        internal bool Fit(Func<string, object> field)
        {
            var v = Evaluate(field);
            return v is bool b && b;
        }

        internal static string Literal(object v, bool dataSet)
        {
            if (v == null || v == DBNull.Value) return "null";
            switch (v)
            {
                case string s: return "'" + s.Replace("'", "''") + "'";
                // A char is written here as a plain quoted string, without the c suffix that
                // DevExpress puts after char literals.
                case char c: return "'" + (c == '\'' ? "''" : c.ToString()) + "'";
                case bool b: return b ? "True" : "False";
                case DateTime d:
                    if (dataSet) return "#" + d.ToString("MM/dd/yyyy HH:mm:ss", CultureInfo.InvariantCulture) + "#";
                    return "#" + d.ToString(d.TimeOfDay == TimeSpan.Zero ? "yyyy-MM-dd" : "yyyy-MM-dd HH:mm:ss", CultureInfo.InvariantCulture) + "#";
                case IFormattable f:
                    var txt = f.ToString(null, CultureInfo.InvariantCulture);
                    if (v is decimal) txt += "m";
                    return dataSet && v is decimal ? txt.TrimEnd('m') : txt;
                default: return "'" + v.ToString().Replace("'", "''") + "'";
            }
        }

        internal static int Compare(object a, object b)
        {
            if (a == DBNull.Value) a = null;
            if (b == DBNull.Value) b = null;
            if (a == null && b == null) return 0;
            if (a == null) return -1;
            if (b == null) return 1;
            if (IsNumber(a) && IsNumber(b)) return Convert.ToDecimal(a).CompareTo(Convert.ToDecimal(b));
            if (a is bool && !(b is bool)) b = ToBool(b);
            if (b is bool && !(a is bool)) a = ToBool(a);
            if (a is DateTime && !(b is DateTime) && DateTime.TryParse(Convert.ToString(b), out var db)) b = db;
            if (b is DateTime && !(a is DateTime) && DateTime.TryParse(Convert.ToString(a), out var da)) a = da;
            if (IsNumber(a) && b is string sb && decimal.TryParse(sb, NumberStyles.Any, CultureInfo.InvariantCulture, out var nb)) return Convert.ToDecimal(a).CompareTo(nb);
            if (IsNumber(b) && a is string sa && decimal.TryParse(sa, NumberStyles.Any, CultureInfo.InvariantCulture, out var na)) return na.CompareTo(Convert.ToDecimal(b));
            if (a.GetType() == b.GetType() && a is IComparable ca) return ca.CompareTo(b);
            return string.Compare(Convert.ToString(a, CultureInfo.CurrentCulture), Convert.ToString(b, CultureInfo.CurrentCulture), StringComparison.CurrentCulture);
        }
        static object ToBool(object v) { if (v is string s && bool.TryParse(s, out var r)) return r; try { return Convert.ToDecimal(v) != 0; } catch { return v; } }
        internal static bool IsNumber(object o) => o is int || o is long || o is short || o is byte || o is decimal || o is double || o is float || o is uint || o is ulong || o is ushort || o is sbyte;
    }

    class OperandProperty : CriteriaOperator
    {
        public OperandProperty(string name) { PropertyName = name; }
        public string PropertyName { get; set; }
        internal override object Evaluate(Func<string, object> field) { var v = field(PropertyName); return v == DBNull.Value ? null : v; }
        internal override string Write(bool dataSet) => "[" + PropertyName + "]";
        internal override void CollectProperties(ICollection<string> names) => names.Add(PropertyName);
    }

    class OperandValue : CriteriaOperator
    {
        public OperandValue(object value) { Value = value; }
        public object Value { get; set; }
        internal override object Evaluate(Func<string, object> field) => Value;
        internal override string Write(bool dataSet) => Literal(Value, dataSet);
        internal override void CollectProperties(ICollection<string> names) { }
    }

    class BinaryOperator : CriteriaOperator
    {
        public BinaryOperator(CriteriaOperator left, CriteriaOperator right, BinaryOperatorType type) { LeftOperand = left; RightOperand = right; OperatorType = type; }
        public CriteriaOperator LeftOperand { get; set; }
        public CriteriaOperator RightOperand { get; set; }
        public BinaryOperatorType OperatorType { get; set; }
        internal override object Evaluate(Func<string, object> field)
        {
            var l = LeftOperand.Evaluate(field);
            var r = RightOperand.Evaluate(field);
            switch (OperatorType)
            {
                case BinaryOperatorType.Equal: return l != null && r != null && Compare(l, r) == 0;
                case BinaryOperatorType.NotEqual: return l != null && r != null && Compare(l, r) != 0;
                case BinaryOperatorType.Greater: return l != null && r != null && Compare(l, r) > 0;
                case BinaryOperatorType.Less: return l != null && r != null && Compare(l, r) < 0;
                case BinaryOperatorType.GreaterOrEqual: return l != null && r != null && Compare(l, r) >= 0;
                case BinaryOperatorType.LessOrEqual: return l != null && r != null && Compare(l, r) <= 0;
                case BinaryOperatorType.Like: return l != null && r != null && LikeMatch(Convert.ToString(l, CultureInfo.CurrentCulture), Convert.ToString(r));
                default:
                    if (l == null || r == null) return null;
                    if (OperatorType == BinaryOperatorType.Plus && (l is string || r is string)) return Convert.ToString(l) + Convert.ToString(r);
                    decimal a = Convert.ToDecimal(l), b = Convert.ToDecimal(r);
                    switch (OperatorType)
                    {
                        case BinaryOperatorType.Plus: return a + b;
                        case BinaryOperatorType.Minus: return a - b;
                        case BinaryOperatorType.Multiply: return a * b;
                        default: return b == 0 ? (object)null : a / b;
                    }
            }
        }
        internal static bool LikeMatch(string s, string pattern)
        {
            var rx = new StringBuilder("^");
            foreach (char c in pattern)
                rx.Append(c == '%' ? ".*" : c == '_' ? "." : System.Text.RegularExpressions.Regex.Escape(c.ToString()));
            rx.Append('$');
            return System.Text.RegularExpressions.Regex.IsMatch(s, rx.ToString(), System.Text.RegularExpressions.RegexOptions.IgnoreCase | System.Text.RegularExpressions.RegexOptions.Singleline);
        }
        internal static string Symbol(BinaryOperatorType t)
        {
            switch (t)
            {
                case BinaryOperatorType.Equal: return "=";
                case BinaryOperatorType.NotEqual: return "<>";
                case BinaryOperatorType.Greater: return ">";
                case BinaryOperatorType.Less: return "<";
                case BinaryOperatorType.GreaterOrEqual: return ">=";
                case BinaryOperatorType.LessOrEqual: return "<=";
                case BinaryOperatorType.Like: return "Like";
                case BinaryOperatorType.Plus: return "+";
                case BinaryOperatorType.Minus: return "-";
                case BinaryOperatorType.Multiply: return "*";
                default: return "/";
            }
        }
        internal override string Write(bool dataSet)
        {
            if (dataSet && RightOperand is OperandValue v && (v.Value == null))
                return LeftOperand.Write(true) + (OperatorType == BinaryOperatorType.NotEqual ? " IS NOT NULL" : " IS NULL");
            string sym = Symbol(OperatorType);
            if (dataSet && OperatorType == BinaryOperatorType.Like) sym = "LIKE";
            return LeftOperand.Write(dataSet) + " " + sym + " " + RightOperand.Write(dataSet);
        }
        internal override void CollectProperties(ICollection<string> names) { LeftOperand.CollectProperties(names); RightOperand.CollectProperties(names); }
    }

    class GroupOperator : CriteriaOperator
    {
        public GroupOperator(GroupOperatorType type, params CriteriaOperator[] operands) { OperatorType = type; Operands.AddRange(operands.Where(o => !ReferenceEquals(o, null))); }
        public GroupOperatorType OperatorType { get; set; }
        public List<CriteriaOperator> Operands { get; } = new List<CriteriaOperator>();
        public static CriteriaOperator Combine(GroupOperatorType type, IEnumerable<CriteriaOperator> ops)
        {
            var list = ops.Where(o => !ReferenceEquals(o, null)).ToList();
            if (list.Count == 0) return null;
            if (list.Count == 1) return list[0];
            return new GroupOperator(type, list.ToArray());
        }
        internal override object Evaluate(Func<string, object> field)
        {
            if (OperatorType == GroupOperatorType.And) { foreach (var o in Operands) if (!o.Fit(field)) return false; return true; }
            foreach (var o in Operands) if (o.Fit(field)) return true;
            return false;
        }
        internal override string Write(bool dataSet)
        {
            string sep = OperatorType == GroupOperatorType.And ? (dataSet ? " AND " : " And ") : (dataSet ? " OR " : " Or ");
            return string.Join(sep, Operands.Select(o => o is GroupOperator ? "(" + o.Write(dataSet) + ")" : o.Write(dataSet)));
        }
        internal override void CollectProperties(ICollection<string> names) { foreach (var o in Operands) o.CollectProperties(names); }
    }

    class UnaryOperator : CriteriaOperator
    {
        public UnaryOperator(UnaryOperatorType type, CriteriaOperator operand) { OperatorType = type; Operand = operand; }
        public UnaryOperatorType OperatorType { get; set; }
        public CriteriaOperator Operand { get; set; }
        internal override object Evaluate(Func<string, object> field)
        {
            var v = Operand.Evaluate(field);
            switch (OperatorType)
            {
                case UnaryOperatorType.IsNull: return v == null || v == DBNull.Value;
                case UnaryOperatorType.Not: return !(v is bool b && b);
                default: return v == null ? null : (object)(-Convert.ToDecimal(v));
            }
        }
        internal override string Write(bool dataSet)
        {
            switch (OperatorType)
            {
                case UnaryOperatorType.IsNull: return dataSet ? Operand.Write(true) + " IS NULL" : "IsNull(" + Operand.Write(false) + ")";
                case UnaryOperatorType.Not:
                    if (dataSet && Operand is UnaryOperator u && u.OperatorType == UnaryOperatorType.IsNull) return u.Operand.Write(true) + " IS NOT NULL";
                    return (dataSet ? "NOT (" : "Not (") + Operand.Write(dataSet) + ")";
                default: return "-" + Operand.Write(dataSet);
            }
        }
        internal override void CollectProperties(ICollection<string> names) => Operand.CollectProperties(names);
    }

    class InOperator : CriteriaOperator
    {
        public InOperator(CriteriaOperator left, IEnumerable<CriteriaOperator> values) { LeftOperand = left; Operands.AddRange(values); }
        public CriteriaOperator LeftOperand { get; set; }
        public List<CriteriaOperator> Operands { get; } = new List<CriteriaOperator>();
        internal override object Evaluate(Func<string, object> field)
        {
            var l = LeftOperand.Evaluate(field);
            foreach (var o in Operands)
            {
                var r = o.Evaluate(field);
                if (l == null && r == null) return true;
                if (l != null && r != null && Compare(l, r) == 0) return true;
            }
            return false;
        }
        internal override string Write(bool dataSet)
        {
            var vals = Operands.Where(o => !(dataSet && o is OperandValue v && v.Value == null)).Select(o => o.Write(dataSet)).ToList();
            bool hasNull = dataSet && Operands.Any(o => o is OperandValue v && v.Value == null);
            string s = vals.Count > 0 ? LeftOperand.Write(dataSet) + (dataSet ? " IN (" : " In (") + string.Join(", ", vals) + ")" : "";
            if (hasNull) s = vals.Count > 0 ? "(" + s + " OR " + LeftOperand.Write(true) + " IS NULL)" : LeftOperand.Write(true) + " IS NULL";
            return s;
        }
        internal override void CollectProperties(ICollection<string> names) { LeftOperand.CollectProperties(names); foreach (var o in Operands) o.CollectProperties(names); }
    }

    class BetweenOperator : CriteriaOperator
    {
        public BetweenOperator(CriteriaOperator test, CriteriaOperator begin, CriteriaOperator end) { TestExpression = test; BeginExpression = begin; EndExpression = end; }
        public CriteriaOperator TestExpression { get; set; }
        public CriteriaOperator BeginExpression { get; set; }
        public CriteriaOperator EndExpression { get; set; }
        internal override object Evaluate(Func<string, object> field)
        {
            var v = TestExpression.Evaluate(field);
            if (v == null) return false;
            return Compare(v, BeginExpression.Evaluate(field)) >= 0 && Compare(v, EndExpression.Evaluate(field)) <= 0;
        }
        internal override string Write(bool dataSet) => dataSet
            ? "(" + TestExpression.Write(true) + " >= " + BeginExpression.Write(true) + " AND " + TestExpression.Write(true) + " <= " + EndExpression.Write(true) + ")"
            : TestExpression.Write(false) + " Between(" + BeginExpression.Write(false) + ", " + EndExpression.Write(false) + ")";
        internal override void CollectProperties(ICollection<string> names) { TestExpression.CollectProperties(names); BeginExpression.CollectProperties(names); EndExpression.CollectProperties(names); }
    }

    /// <summary>
    /// This stub identifies the function by a free-text Name and throws on evaluation for any name
    /// its switch does not list. DevExpress's FunctionOperator carries a FunctionOperatorType value
    /// instead.
    /// </summary>
    class FunctionOperator : CriteriaOperator
    {
        public FunctionOperator(string name, params CriteriaOperator[] operands) { Name = name; Operands.AddRange(operands); }
        public string Name { get; set; }
        public List<CriteriaOperator> Operands { get; } = new List<CriteriaOperator>();
        string Arg(Func<string, object> field, int i) { var v = Operands[i].Evaluate(field); return v == null ? null : Convert.ToString(v, CultureInfo.CurrentCulture); }
        internal override object Evaluate(Func<string, object> field)
        {
            var cmp = StringComparison.CurrentCultureIgnoreCase;
            switch (Name.ToLowerInvariant())
            {
                case "contains": { var a = Arg(field, 0); var b = Arg(field, 1); return a != null && b != null && a.IndexOf(b, cmp) >= 0; }
                case "startswith": { var a = Arg(field, 0); var b = Arg(field, 1); return a != null && b != null && a.StartsWith(b, cmp); }
                case "endswith": { var a = Arg(field, 0); var b = Arg(field, 1); return a != null && b != null && a.EndsWith(b, cmp); }
                case "isnullorempty": return string.IsNullOrEmpty(Arg(field, 0));
                case "isnull": return Operands.Count == 1 ? (object)(Operands[0].Evaluate(field) == null) : (Operands[0].Evaluate(field) ?? Operands[1].Evaluate(field));
                case "lower": return Arg(field, 0)?.ToLower();
                case "upper": return Arg(field, 0)?.ToUpper();
                case "trim": return Arg(field, 0)?.Trim();
                case "len": return Arg(field, 0)?.Length;
                case "tostr": return Arg(field, 0);
                case "concat": return string.Concat(Operands.Select((o, i) => Arg(field, i)));
                case "getdate": { var v = Operands[0].Evaluate(field); return v is DateTime d ? d.Date : (object)null; }
                case "localdatetimetoday": return DateTime.Today;
                case "localdatetimetomorrow": return DateTime.Today.AddDays(1);
                case "localdatetimeyesterday": return DateTime.Today.AddDays(-1);
                case "localdatetimenow": return DateTime.Now;
                case "iif": return Operands[0].Fit(field) ? Operands[1].Evaluate(field) : Operands[2].Evaluate(field);
                default: throw new InvalidOperationException("Unknown function " + Name);
            }
        }
        internal override string Write(bool dataSet)
        {
            if (dataSet)
            {
                string a0 = Operands.Count > 0 ? Operands[0].Write(true) : "";
                string Pat(string pre, string post) => Operands[1] is OperandValue v ? Literal(pre + Convert.ToString(v.Value) + post, true) : Operands[1].Write(true);
                switch (Name.ToLowerInvariant())
                {
                    case "contains": return a0 + " LIKE " + Pat("%", "%");
                    case "startswith": return a0 + " LIKE " + Pat("", "%");
                    case "endswith": return a0 + " LIKE " + Pat("%", "");
                    case "isnullorempty": return "(" + a0 + " IS NULL OR " + a0 + " = '')";
                }
            }
            return Name + "(" + string.Join(", ", Operands.Select(o => o.Write(dataSet))) + ")";
        }
        internal override void CollectProperties(ICollection<string> names) { foreach (var o in Operands) o.CollectProperties(names); }
    }

    public static class CriteriaToWhereClauseHelper
    {
        /// <summary>The criteria as a DataSet-style WHERE clause ([Field] = 'x' AND ...), empty for no criteria.</summary>
        public static string GetDataSetWhere(CriteriaOperator op) => ReferenceEquals(op, null) ? "" : op.Write(true);
    }

    class CriteriaParser
    {
        readonly string s;
        int p;
        public CriteriaParser(string text) { s = text; }

        public CriteriaOperator ParseAll()
        {
            var r = ParseOr();
            Ws();
            if (p < s.Length) throw new FormatException("Unexpected text in criteria at " + p + ": " + s.Substring(p));
            return r;
        }
        void Ws() { while (p < s.Length && char.IsWhiteSpace(s[p])) p++; }
        bool Word(string w)
        {
            Ws();
            if (p + w.Length <= s.Length && string.Compare(s, p, w, 0, w.Length, StringComparison.OrdinalIgnoreCase) == 0
                && (p + w.Length == s.Length || !(char.IsLetterOrDigit(s[p + w.Length]) || s[p + w.Length] == '_')))
            { p += w.Length; return true; }
            return false;
        }
        bool Sym(string w) { Ws(); if (string.CompareOrdinal(s, p, w, 0, w.Length) == 0) { p += w.Length; return true; } return false; }
        void Expect(string w) { if (!Sym(w)) throw new FormatException("Expected '" + w + "' in criteria at " + p); }

        CriteriaOperator ParseOr()
        {
            var l = ParseAnd();
            var list = new List<CriteriaOperator> { l };
            while (Word("Or") || Sym("||")) list.Add(ParseAnd());
            return list.Count == 1 ? l : new GroupOperator(GroupOperatorType.Or, list.ToArray());
        }
        CriteriaOperator ParseAnd()
        {
            var l = ParseNot();
            var list = new List<CriteriaOperator> { l };
            while (Word("And") || Sym("&&")) list.Add(ParseNot());
            return list.Count == 1 ? l : new GroupOperator(GroupOperatorType.And, list.ToArray());
        }
        CriteriaOperator ParseNot()
        {
            if (Word("Not") || Sym("!")) return new UnaryOperator(UnaryOperatorType.Not, ParseNot());
            return ParseComparison();
        }
        CriteriaOperator ParseComparison()
        {
            var l = ParseAdd();
            Ws();
            if (Word("Is")) { bool not = Word("Not"); if (!Word("Null")) throw new FormatException("Expected Null"); var isn = new UnaryOperator(UnaryOperatorType.IsNull, l); return not ? new UnaryOperator(UnaryOperatorType.Not, isn) : (CriteriaOperator)isn; }
            int save = p;
            if (Word("Not"))
            {
                if (Word("In")) return new UnaryOperator(UnaryOperatorType.Not, ParseInRest(l));
                if (Word("Like")) return new UnaryOperator(UnaryOperatorType.Not, new BinaryOperator(l, ParseAdd(), BinaryOperatorType.Like));
                if (Word("Between")) return new UnaryOperator(UnaryOperatorType.Not, ParseBetweenRest(l));
                p = save;
            }
            if (Word("In")) return ParseInRest(l);
            if (Word("Between")) return ParseBetweenRest(l);
            if (Word("Like")) return new BinaryOperator(l, ParseAdd(), BinaryOperatorType.Like);
            string[] ops = { "<>", "!=", ">=", "<=", "==", "=", ">", "<" };
            foreach (var o in ops)
                if (Sym(o))
                {
                    var r = ParseAdd();
                    BinaryOperatorType t;
                    switch (o) { case "<>": case "!=": t = BinaryOperatorType.NotEqual; break; case ">=": t = BinaryOperatorType.GreaterOrEqual; break; case "<=": t = BinaryOperatorType.LessOrEqual; break; case ">": t = BinaryOperatorType.Greater; break; case "<": t = BinaryOperatorType.Less; break; default: t = BinaryOperatorType.Equal; break; }
                    return new BinaryOperator(l, r, t);
                }
            return l;
        }
        CriteriaOperator ParseInRest(CriteriaOperator l)
        {
            Expect("(");
            var vals = new List<CriteriaOperator>();
            Ws();
            if (!Sym(")"))
            {
                do vals.Add(ParseOr()); while (Sym(","));
                Expect(")");
            }
            return new InOperator(l, vals);
        }
        CriteriaOperator ParseBetweenRest(CriteriaOperator l)
        {
            Expect("(");
            var a = ParseOr(); Expect(","); var b = ParseOr(); Expect(")");
            return new BetweenOperator(l, a, b);
        }
        CriteriaOperator ParseAdd()
        {
            var l = ParseMul();
            while (true)
            {
                if (Sym("+")) l = new BinaryOperator(l, ParseMul(), BinaryOperatorType.Plus);
                else if (Sym("-")) l = new BinaryOperator(l, ParseMul(), BinaryOperatorType.Minus);
                else return l;
            }
        }
        CriteriaOperator ParseMul()
        {
            var l = ParseUnary();
            while (true)
            {
                if (Sym("*")) l = new BinaryOperator(l, ParseUnary(), BinaryOperatorType.Multiply);
                else if (Sym("/")) l = new BinaryOperator(l, ParseUnary(), BinaryOperatorType.Divide);
                else return l;
            }
        }
        CriteriaOperator ParseUnary()
        {
            Ws();
            if (p < s.Length && s[p] == '-' && p + 1 < s.Length && !char.IsDigit(s[p + 1])) { p++; return new UnaryOperator(UnaryOperatorType.Minus, ParseUnary()); }
            return ParsePrimary();
        }
        CriteriaOperator ParsePrimary()
        {
            Ws();
            if (p >= s.Length) throw new FormatException("Unexpected end of criteria");
            char c = s[p];
            if (c == '(') { p++; var r = ParseOr(); Expect(")"); return r; }
            if (c == '[')
            {
                int e = s.IndexOf(']', p + 1);
                if (e < 0) throw new FormatException("Missing ]");
                var name = s.Substring(p + 1, e - p - 1); p = e + 1; return new OperandProperty(name);
            }
            if (c == '\'')
            {
                var sb = new StringBuilder(); p++;
                while (true)
                {
                    if (p >= s.Length) throw new FormatException("Unterminated string");
                    if (s[p] == '\'') { if (p + 1 < s.Length && s[p + 1] == '\'') { sb.Append('\''); p += 2; continue; } p++; break; }
                    sb.Append(s[p++]);
                }
                // The c suffix is skipped and the literal stays a string, whereas DevExpress
                // parses 'x'c as a char value.
                if (p < s.Length && s[p] == 'c') p++;
                return new OperandValue(sb.ToString());
            }
            if (c == '#')
            {
                int e = s.IndexOf('#', p + 1);
                var txt = s.Substring(p + 1, e - p - 1); p = e + 1;
                DateTime d;
                if (!DateTime.TryParseExact(txt, new[] { "yyyy-MM-dd", "yyyy-MM-dd HH:mm:ss", "yyyy-MM-dd HH:mm", "yyyy-MM-ddTHH:mm:ss", "yyyy-MM-dd HH:mm:ss.fff", "MM/dd/yyyy", "MM/dd/yyyy HH:mm:ss" }, CultureInfo.InvariantCulture, DateTimeStyles.None, out d))
                    d = DateTime.Parse(txt, CultureInfo.InvariantCulture);
                return new OperandValue(d);
            }
            // A '?' becomes a null value in this stub. In DevExpress it is a parameter
            // placeholder, filled from the values passed to Parse.
            if (c == '?') { p++; return new OperandValue(null); }
            if (char.IsDigit(c) || c == '-' || c == '.')
            {
                int st = p; p++;
                while (p < s.Length && (char.IsDigit(s[p]) || s[p] == '.' || s[p] == 'E' || s[p] == 'e' || ((s[p] == '-' || s[p] == '+') && (s[p - 1] == 'E' || s[p - 1] == 'e')))) p++;
                var num = s.Substring(st, p - st);
                char suf = p < s.Length ? char.ToLowerInvariant(s[p]) : '\0';
                if (suf == 'm') { p++; return new OperandValue(decimal.Parse(num, NumberStyles.Float, CultureInfo.InvariantCulture)); }
                if (suf == 'l') { p++; return new OperandValue(long.Parse(num, CultureInfo.InvariantCulture)); }
                if (suf == 'f' || suf == 'd') { p++; return new OperandValue(double.Parse(num, NumberStyles.Float, CultureInfo.InvariantCulture)); }
                if (num.Contains(".") || num.Contains("E") || num.Contains("e")) return new OperandValue(double.Parse(num, NumberStyles.Float, CultureInfo.InvariantCulture));
                if (int.TryParse(num, NumberStyles.Integer, CultureInfo.InvariantCulture, out var i)) return new OperandValue(i);
                return new OperandValue(long.Parse(num, CultureInfo.InvariantCulture));
            }
            if (char.IsLetter(c) || c == '_')
            {
                int st = p;
                while (p < s.Length && (char.IsLetterOrDigit(s[p]) || s[p] == '_' || s[p] == '.')) p++;
                var id = s.Substring(st, p - st);
                if (id.Equals("True", StringComparison.OrdinalIgnoreCase)) return new OperandValue(true);
                if (id.Equals("False", StringComparison.OrdinalIgnoreCase)) return new OperandValue(false);
                if (id.Equals("Null", StringComparison.OrdinalIgnoreCase)) return new OperandValue(null);
                Ws();
                if (p < s.Length && s[p] == '(')
                {
                    p++;
                    var args = new List<CriteriaOperator>();
                    Ws();
                    if (!Sym(")")) { do args.Add(ParseOr()); while (Sym(",")); Expect(")"); }
                    if (id.Equals("IsNull", StringComparison.OrdinalIgnoreCase) && args.Count == 1) return new UnaryOperator(UnaryOperatorType.IsNull, args[0]);
                    return new FunctionOperator(id, args.ToArray());
                }
                return new OperandProperty(id);
            }
            throw new FormatException("Unexpected '" + c + "' in criteria at " + p);
        }
    }
}
