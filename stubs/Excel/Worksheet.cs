// Part of the Excel stand-in (see Application.cs): a worksheet keeps the cells the program writes,
// their formatting, column widths and merged areas. Only the members that the program calls.
using System;
using System.Collections.Generic;

namespace Microsoft.Office.Interop.Excel
{
    public class Worksheet
    {
        internal const int MaxRows = 1048576;
        internal const int MaxColumns = 16384;

        internal readonly string Name;
        internal readonly Dictionary<long, Cell> CellMap = new Dictionary<long, Cell>();
        internal readonly SortedDictionary<int, double> ColumnWidths = new SortedDictionary<int, double>();
        internal readonly List<int[]> Merges = new List<int[]>();

        internal Worksheet(string name)
        {
            Name = name;
        }

        public Range Cells
        {
            get { return new CellRange(this, 1, 1, MaxRows, MaxColumns, false); }
        }

        public Range Rows
        {
            get { return new CellRange(this, 1, 1, MaxRows, MaxColumns, true); }
        }

        public Range Range(object Cell1, object Cell2 = null)
        {
            return Cells.Range(Cell1, Cell2);
        }

        internal static long Key(int row, int column)
        {
            return ((long)row << 16) | (uint)column;
        }

        internal Cell Find(int row, int column)
        {
            Cell cell;
            CellMap.TryGetValue(Key(row, column), out cell);
            return cell;
        }

        internal Cell Get(int row, int column)
        {
            long key = Key(row, column);
            Cell cell;
            if (!CellMap.TryGetValue(key, out cell))
            {
                cell = new Cell();
                CellMap[key] = cell;
            }
            return cell;
        }

        internal bool IsEmpty(int row, int column)
        {
            Cell cell = Find(row, column);
            return cell == null || cell.Value == null;
        }
    }

    // One cell: its value (string, double, DateTime or bool; null when empty) and its formatting.
    internal sealed class Cell
    {
        public object Value;
        public bool Bold;
        public double? FontSize;
        public int? FontColor;
        public bool StrikeThrough;
        public int? HorizontalAlignment;
        public int? Orientation;
        public string NumberFormat;
        public bool Borders;
    }
}
