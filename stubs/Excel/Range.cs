// Part of the Excel stand-in (see Application.cs): a Range is a rectangle of cells on a worksheet;
// reading and writing it reads and writes the worksheet's cells. Font and Borders format the cells
// of their range. Range is an interface, as in Excel's own assembly (a C# class can't hold a member
// of its own name); CellRange does the work. Only the members that the program calls.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.Reflection;
using System.Text.RegularExpressions;

namespace Microsoft.Office.Interop.Excel
{
    public interface Range
    {
        Range Range(object Cell1, object Cell2 = null);
        Range Cells { get; }
        int Row { get; }
        int Count { get; }
        object Value { get; set; }
        Font Font { get; }
        Borders Borders { get; }
        object HorizontalAlignment { get; set; }
        object Orientation { get; set; }
        object NumberFormat { get; set; }
        object ColumnWidth { get; set; }
        void Merge(object Across = null);
        Range Find(object What, object After = null, object LookIn = null, object LookAt = null,
                   object SearchOrder = null, XlSearchDirection SearchDirection = XlSearchDirection.xlNext);
        string Address(object RowAbsolute = null, object ColumnAbsolute = null,
                       XlReferenceStyle ReferenceStyle = XlReferenceStyle.xlA1);
        Range End(XlDirection Direction);
    }

    internal sealed class CellRange : Range
    {
        internal readonly Worksheet Sheet;
        internal readonly int Top, Left, Bottom, Right;
        private readonly bool countRows;

        internal CellRange(Worksheet sheet, int top, int left, int bottom, int right, bool countRows)
        {
            Sheet = sheet;
            Top = top;
            Left = left;
            Bottom = bottom;
            Right = right;
            this.countRows = countRows;
        }

        private bool IsOneCell
        {
            get { return Top == Bottom && Left == Right; }
        }

        // A range given by an address ("A1", "$A$1", "A1:K4") counted from this range's first cell,
        // or by another range; with two, the rectangle that holds both.
        Range Range.Range(object Cell1, object Cell2)
        {
            int[] a = Area(Cell1);
            if (Given(Cell2))
            {
                int[] b = Area(Cell2);
                a = new[] { Math.Min(a[0], b[0]), Math.Min(a[1], b[1]), Math.Max(a[2], b[2]), Math.Max(a[3], b[3]) };
            }
            return new CellRange(Sheet, a[0], a[1], a[2], a[3], false);
        }

        public Range Cells
        {
            get { return new CellRange(Sheet, Top, Left, Bottom, Right, false); }
        }

        public int Row
        {
            get { return Top; }
        }

        public int Count
        {
            get { return countRows ? Bottom - Top + 1 : (Bottom - Top + 1) * (Right - Left + 1); }
        }

        // One cell's value (null when empty); a bigger range gives a 1-based two-dimensional array.
        public object Value
        {
            get
            {
                if (IsOneCell)
                    return CellValue(Top, Left);
                object[,] values = (object[,])Array.CreateInstance(typeof(object), new[] { Bottom - Top + 1, Right - Left + 1 }, new[] { 1, 1 });
                for (int r = Top; r <= Bottom; r++)
                    for (int c = Left; c <= Right; c++)
                        values[r - Top + 1, c - Left + 1] = CellValue(r, c);
                return values;
            }
            set
            {
                object stored = Stored(value is Range ? ((Range)value).Value : value);
                for (int r = Top; r <= Bottom; r++)
                    for (int c = Left; c <= Right; c++)
                    {
                        if (stored == null)
                        {
                            Cell cell = Sheet.Find(r, c);
                            if (cell != null)
                                cell.Value = null;
                        }
                        else
                            Sheet.Get(r, c).Value = stored;
                    }
            }
        }

        public Font Font
        {
            get { return new Font(this); }
        }

        public Borders Borders
        {
            get { return new Borders(this); }
        }

        public object HorizontalAlignment
        {
            get { return First.HorizontalAlignment; }
            set { int v = Convert.ToInt32(value); Each(cell => cell.HorizontalAlignment = v); }
        }

        public object Orientation
        {
            get { return First.Orientation; }
            set { int v = Convert.ToInt32(value); Each(cell => cell.Orientation = v); }
        }

        public object NumberFormat
        {
            get { return First.NumberFormat ?? "General"; }
            set { string v = Convert.ToString(value, CultureInfo.InvariantCulture); Each(cell => cell.NumberFormat = v); }
        }

        // In characters of the standard font; 8.43 until set.
        public object ColumnWidth
        {
            get
            {
                double w;
                return Sheet.ColumnWidths.TryGetValue(Left, out w) ? w : 8.43;
            }
            set
            {
                double w = Convert.ToDouble(value, CultureInfo.InvariantCulture);
                for (int c = Left; c <= Right; c++)
                    Sheet.ColumnWidths[c] = w;
            }
        }

        // Joins the cells into one; Across joins the cells of each row.
        public void Merge(object Across)
        {
            bool across = Given(Across) && Convert.ToBoolean(Across);
            for (int r = Top; r <= (across ? Bottom : Top); r++)
            {
                int[] area = { r, Left, across ? r : Bottom, Right };
                if (area[0] == area[2] && area[1] == area[3])
                    continue;
                Sheet.Merges.RemoveAll(m => m[0] <= area[2] && area[0] <= m[2] && m[1] <= area[3] && area[1] <= m[3]);
                Sheet.Merges.Add(area);
            }
        }

        // The first cell after After (by rows, going round) whose text holds What; Nothing if none.
        public Range Find(object What, object After, object LookIn, object LookAt,
                          object SearchOrder, XlSearchDirection SearchDirection)
        {
            string what = Text(What);
            bool whole = Given(LookAt) && Convert.ToInt32(LookAt) == 1;
            CellRange after = Given(After) ? (CellRange)After : new CellRange(Sheet, Top, Left, Top, Left, false);
            List<long> keys = new List<long>();
            foreach (KeyValuePair<long, Cell> pair in Sheet.CellMap)
            {
                int r = (int)(pair.Key >> 16), c = (int)(pair.Key & 0xFFFF);
                if (pair.Value.Value != null && r >= Top && r <= Bottom && c >= Left && c <= Right)
                    keys.Add(pair.Key);
            }
            keys.Sort();
            if (SearchDirection == XlSearchDirection.xlPrevious)
                keys.Reverse();
            long start = Worksheet.Key(after.Top, after.Left);
            int first = keys.FindIndex(k => SearchDirection == XlSearchDirection.xlPrevious ? k < start : k > start);
            if (first < 0)
                first = 0;
            for (int i = 0; i < keys.Count; i++)
            {
                long key = keys[(first + i) % keys.Count];
                string text = Text(Sheet.CellMap[key].Value);
                bool found = whole ? string.Equals(text, what, StringComparison.OrdinalIgnoreCase)
                                   : text.IndexOf(what, StringComparison.OrdinalIgnoreCase) >= 0;
                if (found)
                {
                    int r = (int)(key >> 16), c = (int)(key & 0xFFFF);
                    return new CellRange(Sheet, r, c, r, c, false);
                }
            }
            return null;
        }

        // "$A$57", or "$A$1:$K$4" for more than one cell.
        public string Address(object RowAbsolute, object ColumnAbsolute, XlReferenceStyle ReferenceStyle)
        {
            bool rowAbs = !Given(RowAbsolute) || Convert.ToBoolean(RowAbsolute);
            bool colAbs = !Given(ColumnAbsolute) || Convert.ToBoolean(ColumnAbsolute);
            string a = CellAddress(Top, Left, rowAbs, colAbs);
            return IsOneCell ? a : a + ":" + CellAddress(Bottom, Right, rowAbs, colAbs);
        }

        // The cell that Ctrl and an arrow key move to from this range's first cell.
        public Range End(XlDirection Direction)
        {
            int dr = 0, dc = 0;
            switch (Direction)
            {
                case XlDirection.xlUp: dr = -1; break;
                case XlDirection.xlDown: dr = 1; break;
                case XlDirection.xlToLeft: dc = -1; break;
                case XlDirection.xlToRight: dc = 1; break;
            }
            int r = Top, c = Left;
            Func<int, int, bool> inside = (x, y) => x >= 1 && x <= Worksheet.MaxRows && y >= 1 && y <= Worksheet.MaxColumns;
            if (inside(r + dr, c + dc) && !Sheet.IsEmpty(r, c) && !Sheet.IsEmpty(r + dr, c + dc))
            {
                while (inside(r + dr, c + dc) && !Sheet.IsEmpty(r + dr, c + dc))
                {
                    r += dr;
                    c += dc;
                }
            }
            else
            {
                do
                {
                    if (!inside(r + dr, c + dc))
                        break;
                    r += dr;
                    c += dc;
                } while (Sheet.IsEmpty(r, c));
            }
            return new CellRange(Sheet, r, c, r, c, false);
        }

        internal Cell First
        {
            get { return Sheet.Find(Top, Left) ?? new Cell(); }
        }

        internal void Each(Action<Cell> change)
        {
            for (int r = Top; r <= Bottom; r++)
                for (int c = Left; c <= Right; c++)
                    change(Sheet.Get(r, c));
        }

        private object CellValue(int row, int column)
        {
            Cell cell = Sheet.Find(row, column);
            return cell == null ? null : cell.Value;
        }

        private static bool Given(object argument)
        {
            return argument != null && !(argument is Missing);
        }

        // What a cell keeps: text, a number (double), a date or a truth value; null for empty.
        private static object Stored(object value)
        {
            if (value == null || value is DBNull)
                return null;
            if (value is string)
                return ((string)value).Length == 0 ? null : value;
            if (value is char)
                return value.ToString();
            if (value is bool || value is DateTime)
                return value;
            if (value is double || value is float || value is decimal || value is int || value is long || value is short
                || value is byte || value is sbyte || value is uint || value is ulong || value is ushort)
                return Convert.ToDouble(value, CultureInfo.InvariantCulture);
            return value.ToString();
        }

        internal static string Text(object value)
        {
            if (value == null)
                return "";
            if (value is double)
                return ((double)value).ToString(CultureInfo.InvariantCulture);
            return Convert.ToString(value, CultureInfo.InvariantCulture);
        }

        private int[] Area(object cell)
        {
            CellRange range = cell as CellRange;
            if (range != null)
                return new[] { range.Top, range.Left, range.Bottom, range.Right };
            string[] parts = Convert.ToString(cell, CultureInfo.InvariantCulture).Split(':');
            int[] a = ParseCell(parts[0]);
            int[] b = parts.Length > 1 ? ParseCell(parts[1]) : a;
            return new[] { Top - 1 + Math.Min(a[0], b[0]), Left - 1 + Math.Min(a[1], b[1]),
                           Top - 1 + Math.Max(a[0], b[0]), Left - 1 + Math.Max(a[1], b[1]) };
        }

        private static readonly Regex CellPattern = new Regex(@"^\s*\$?([A-Za-z]{1,3})\$?([0-9]+)\s*$");

        private static int[] ParseCell(string address)
        {
            Match m = CellPattern.Match(address);
            if (!m.Success)
                throw new ArgumentException("Not a cell address: " + address);
            int column = 0;
            foreach (char ch in m.Groups[1].Value.ToUpperInvariant())
                column = column * 26 + (ch - 'A' + 1);
            int row = int.Parse(m.Groups[2].Value, CultureInfo.InvariantCulture);
            if (row < 1 || row > Worksheet.MaxRows || column > Worksheet.MaxColumns)
                throw new ArgumentException("Not a cell address: " + address);
            return new[] { row, column };
        }

        internal static string ColumnName(int column)
        {
            string name = "";
            for (; column > 0; column = (column - 1) / 26)
                name = (char)('A' + (column - 1) % 26) + name;
            return name;
        }

        private static string CellAddress(int row, int column, bool rowAbs, bool colAbs)
        {
            return (colAbs ? "$" : "") + ColumnName(column) + (rowAbs ? "$" : "") + row.ToString(CultureInfo.InvariantCulture);
        }
    }

    public class Font
    {
        private readonly CellRange range;

        internal Font(CellRange range)
        {
            this.range = range;
        }

        public object Bold
        {
            get { return range.First.Bold; }
            set { bool v = Convert.ToBoolean(value); range.Each(cell => cell.Bold = v); }
        }

        public object Size
        {
            get { return range.First.FontSize ?? 11.0; }
            set { double v = Convert.ToDouble(value, CultureInfo.InvariantCulture); range.Each(cell => cell.FontSize = v); }
        }

        // As RGB() gives it: red + green * 256 + blue * 65536.
        public object Color
        {
            get { return (double)(range.First.FontColor ?? 0); }
            set { int v = Convert.ToInt32(value); range.Each(cell => cell.FontColor = v); }
        }

        public object StrikeThrough
        {
            get { return range.First.StrikeThrough; }
            set { bool v = Convert.ToBoolean(value); range.Each(cell => cell.StrikeThrough = v); }
        }
    }

    // The edges of every cell of a range, the inside lines with them.
    public class Borders
    {
        private const int xlLineStyleNone = -4142;
        private readonly CellRange range;

        internal Borders(CellRange range)
        {
            this.range = range;
        }

        public object LineStyle
        {
            get { return range.First.Borders ? (int)XlLineStyle.xlContinuous : xlLineStyleNone; }
            set { bool v = Convert.ToInt32(value) != xlLineStyleNone; range.Each(cell => cell.Borders = v); }
        }
    }
}
