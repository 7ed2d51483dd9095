// Stands in for the ExcelMapper package (Ganss.Excel): only FetchAsync<T>(path), Save(path, items, sheetName),
// [Column(name)] and [Ignore], the members Selviren's DTOs and ExcelAktarServis use, written over NPOI.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading.Tasks;
using NPOI.SS.UserModel;
using NPOI.XSSF.UserModel;

namespace Ganss.Excel
{
    /// <summary>Maps the property to the column whose header text is the given name.</summary>
    [AttributeUsage(AttributeTargets.Property)]
    public class ColumnAttribute : Attribute
    {
        /// <summary>
        /// Takes only a header name; the package's Column attribute can also map a property by
        /// column index.
        /// </summary>
        public ColumnAttribute(string name) { Name = name; }
        public string Name { get; }
    }

    /// <summary>Leaves the property out of reading and writing.</summary>
    [AttributeUsage(AttributeTargets.Property)]
    public class IgnoreAttribute : Attribute
    {
    }

    /// <summary>Reads the first sheet of a workbook into objects by header text, and writes objects to a sheet.</summary>
    public class ExcelMapper
    {
        static IEnumerable<(PropertyInfo Property, string Header)> Columns(Type type) =>
            type.GetProperties(BindingFlags.Public | BindingFlags.Instance)
                .Where(p => p.GetCustomAttribute<IgnoreAttribute>() == null && p.GetIndexParameters().Length == 0)
                .Select(p => (p, p.GetCustomAttribute<ColumnAttribute>()?.Name ?? p.Name));

        public Task<IEnumerable<T>> FetchAsync<T>(string file) where T : new()
        {
            return Task.Run(() => Fetch<T>(file));
        }

        IEnumerable<T> Fetch<T>(string file) where T : new()
        {
            IWorkbook workbook;
            using (var stream = new FileStream(file, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))
            {
                workbook = WorkbookFactory.Create(stream);
            }
            var sheet = workbook.GetSheetAt(0);
            var items = new List<T>();
            var headerRow = sheet.GetRow(sheet.FirstRowNum);
            if (headerRow == null)
            {
                return items;
            }
            var headers = new Dictionary<string, int>();
            foreach (var cell in headerRow.Cells)
            {
                var text = CellText(cell)?.Trim();
                if (!string.IsNullOrEmpty(text) && !headers.ContainsKey(text))
                {
                    headers.Add(text, cell.ColumnIndex);
                }
            }
            var columns = Columns(typeof(T))
                .Where(c => c.Property.CanWrite && headers.ContainsKey(c.Header))
                .Select(c => (c.Property, Index: headers[c.Header]))
                .ToList();
            for (var r = sheet.FirstRowNum + 1; r <= sheet.LastRowNum; r++)
            {
                var row = sheet.GetRow(r);
                if (row == null || row.Cells.All(c => string.IsNullOrWhiteSpace(CellText(c))))
                {
                    continue;
                }
                var item = new T();
                foreach (var (property, index) in columns)
                {
                    var cell = row.GetCell(index);
                    if (cell == null || string.IsNullOrWhiteSpace(CellText(cell)))
                    {
                        continue;
                    }
                    property.SetValue(item, Convert(cell, property.PropertyType));
                }
                items.Add(item);
            }
            return items;
        }

        static CellType Kind(ICell cell) => cell.CellType == CellType.Formula ? cell.CachedFormulaResultType : cell.CellType;

        static string CellText(ICell cell)
        {
            switch (Kind(cell))
            {
                case CellType.String: return cell.StringCellValue;
                case CellType.Numeric:
                    return DateUtil.IsCellDateFormatted(cell)
                        ? cell.DateCellValue?.ToString(CultureInfo.CurrentCulture)
                        : cell.NumericCellValue.ToString(CultureInfo.InvariantCulture);
                case CellType.Boolean: return cell.BooleanCellValue.ToString();
                default: return null;
            }
        }

        static object Convert(ICell cell, Type type)
        {
            var target = Nullable.GetUnderlyingType(type) ?? type;
            var kind = Kind(cell);
            if (target == typeof(string))
            {
                return CellText(cell);
            }
            if (target == typeof(DateTime))
            {
                return kind == CellType.Numeric ? DateUtil.GetJavaDate(cell.NumericCellValue) : DateTime.Parse(CellText(cell), CultureInfo.CurrentCulture);
            }
            if (kind == CellType.Numeric)
            {
                return System.Convert.ChangeType(cell.NumericCellValue, target, CultureInfo.InvariantCulture);
            }
            return System.Convert.ChangeType(CellText(cell).Trim(), target, CultureInfo.CurrentCulture);
        }

        public void Save<T>(string file, IEnumerable<T> objects, string sheetName)
        {
            var workbook = new XSSFWorkbook();
            var sheet = workbook.CreateSheet(sheetName);
            var columns = Columns(typeof(T)).Where(c => c.Property.CanRead).ToList();
            var dateStyle = workbook.CreateCellStyle();
            dateStyle.DataFormat = workbook.CreateDataFormat().GetFormat("dd.MM.yyyy HH:mm:ss");
            var header = sheet.CreateRow(0);
            for (var i = 0; i < columns.Count; i++)
            {
                header.CreateCell(i).SetCellValue(columns[i].Header);
            }
            var r = 1;
            foreach (var item in objects)
            {
                var row = sheet.CreateRow(r++);
                for (var i = 0; i < columns.Count; i++)
                {
                    var value = columns[i].Property.GetValue(item);
                    var cell = row.CreateCell(i);
                    switch (value)
                    {
                        case null: break;
                        case DateTime date: cell.SetCellValue(date); cell.CellStyle = dateStyle; break;
                        case bool flag: cell.SetCellValue(flag); break;
                        case string text: cell.SetCellValue(text); break;
                        case IConvertible number when value.GetType().IsPrimitive || value is decimal:
                            cell.SetCellValue(number.ToDouble(CultureInfo.InvariantCulture)); break;
                        default: cell.SetCellValue(value.ToString()); break;
                    }
                }
            }
            using (var stream = new FileStream(file, FileMode.Create, FileAccess.Write))
            {
                workbook.Write(stream);
            }
        }
    }
}
