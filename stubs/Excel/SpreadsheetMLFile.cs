// Part of the Excel stand-in (see Application.cs): writes a workbook as an XML Spreadsheet 2003
// (SpreadsheetML) file, which Excel and LibreOffice open, and reads such a file back for
// Workbooks.Open. The file keeps the values, the fonts, alignment, borders, number formats, column
// widths and merged cells.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Linq;
using System.Text;
using System.Xml;

namespace Microsoft.Office.Interop.Excel
{
    internal static class SpreadsheetMLFile
    {
        private const string Ns = "urn:schemas-microsoft-com:office:spreadsheet";

        // The folder where a shown workbook is written: "BriraTo Excel" in the user's home folder.
        internal static string Folder
        {
            get { return Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "BriraTo Excel"); }
        }

        internal static void Show(Workbook book, string caption)
        {
            if (book.FileName == null)
            {
                Directory.CreateDirectory(Folder);
                string title = new string((caption ?? "").Select(ch => Path.GetInvalidFileNameChars().Contains(ch) || ch == ':' || ch == '\\' ? '_' : ch).ToArray()).Trim();
                book.FileName = Path.Combine(Folder, DateTime.Now.ToString("yyyyMMdd-HHmmss", CultureInfo.InvariantCulture) + " " + title + " " + book.Name + ".xml");
            }
            Write(book, book.FileName);
        }

        internal static void Write(Workbook book, string path)
        {
            Dictionary<string, string> styles = new Dictionary<string, string>();
            foreach (Worksheet sheet in book.Worksheets.List)
                foreach (Cell cell in sheet.CellMap.Values)
                {
                    string key = StyleKey(cell);
                    if (key != "" && !styles.ContainsKey(key))
                        styles.Add(key, "s" + (styles.Count + 1));
                }

            XmlWriterSettings settings = new XmlWriterSettings { Indent = true, Encoding = new UTF8Encoding(false) };
            using (FileStream file = File.Create(path))
            using (XmlWriter w = XmlWriter.Create(file, settings))
            {
                w.WriteStartDocument();
                w.WriteProcessingInstruction("mso-application", "progid=\"Excel.Sheet\"");
                w.WriteStartElement("", "Workbook", Ns);
                w.WriteAttributeString("xmlns", "ss", null, Ns);
                w.WriteStartElement("", "Styles", Ns);
                foreach (KeyValuePair<string, string> style in styles)
                    WriteStyle(w, style.Key, style.Value);
                w.WriteEndElement();
                foreach (Worksheet sheet in book.Worksheets.List)
                    WriteSheet(w, sheet, styles);
                w.WriteEndElement();
                w.WriteEndDocument();
            }
        }

        private static void WriteSheet(XmlWriter w, Worksheet sheet, Dictionary<string, string> styles)
        {
            w.WriteStartElement("", "Worksheet", Ns);
            w.WriteAttributeString("ss", "Name", Ns, sheet.Name);
            w.WriteStartElement("", "Table", Ns);
            foreach (KeyValuePair<int, double> width in sheet.ColumnWidths)
            {
                w.WriteStartElement("", "Column", Ns);
                w.WriteAttributeString("ss", "Index", Ns, Num(width.Key));
                w.WriteAttributeString("ss", "Width", Ns, Num(Math.Round((width.Value * 7 + 5) * 0.75, 2)));
                w.WriteEndElement();
            }

            // The cells to write, by row: those with a value or formatting, and the first cell of each
            // merged area; the other cells of a merged area are left out.
            SortedDictionary<long, Cell> cells = new SortedDictionary<long, Cell>();
            foreach (KeyValuePair<long, Cell> pair in sheet.CellMap)
                if (pair.Value.Value != null || StyleKey(pair.Value) != "")
                    cells[pair.Key] = pair.Value;
            foreach (int[] m in sheet.Merges)
                if (!cells.ContainsKey(Worksheet.Key(m[0], m[1])))
                    cells[Worksheet.Key(m[0], m[1])] = sheet.Find(m[0], m[1]) ?? new Cell();

            int openRow = 0;
            foreach (KeyValuePair<long, Cell> pair in cells)
            {
                int r = (int)(pair.Key >> 16), c = (int)(pair.Key & 0xFFFF);
                int[] merge = sheet.Merges.FirstOrDefault(m => m[0] <= r && r <= m[2] && m[1] <= c && c <= m[3]);
                if (merge != null && (merge[0] != r || merge[1] != c))
                    continue;
                if (r != openRow)
                {
                    if (openRow != 0)
                        w.WriteEndElement();
                    w.WriteStartElement("", "Row", Ns);
                    w.WriteAttributeString("ss", "Index", Ns, Num(r));
                    openRow = r;
                }
                Cell cell = pair.Value;
                w.WriteStartElement("", "Cell", Ns);
                w.WriteAttributeString("ss", "Index", Ns, Num(c));
                string key = StyleKey(cell);
                if (key != "")
                    w.WriteAttributeString("ss", "StyleID", Ns, styles[key]);
                if (merge != null)
                {
                    if (merge[3] > merge[1])
                        w.WriteAttributeString("ss", "MergeAcross", Ns, Num(merge[3] - merge[1]));
                    if (merge[2] > merge[0])
                        w.WriteAttributeString("ss", "MergeDown", Ns, Num(merge[2] - merge[0]));
                }
                if (cell.Value != null)
                    WriteData(w, cell.Value);
                w.WriteEndElement();
            }
            if (openRow != 0)
                w.WriteEndElement();
            w.WriteEndElement();
            w.WriteEndElement();
        }

        private static void WriteData(XmlWriter w, object value)
        {
            string type, text;
            if (value is double && !double.IsNaN((double)value) && !double.IsInfinity((double)value))
            {
                type = "Number";
                text = ((double)value).ToString("R", CultureInfo.InvariantCulture);
            }
            else if (value is DateTime)
            {
                type = "DateTime";
                text = ((DateTime)value).ToString("yyyy-MM-ddTHH:mm:ss.fff", CultureInfo.InvariantCulture);
            }
            else if (value is bool)
            {
                type = "Boolean";
                text = (bool)value ? "1" : "0";
            }
            else
            {
                type = "String";
                text = new string(CellRange.Text(value).Where(ch => ch >= ' ' || ch == '\t' || ch == '\n' || ch == '\r').ToArray());
            }
            w.WriteStartElement("", "Data", Ns);
            w.WriteAttributeString("ss", "Type", Ns, type);
            w.WriteString(text);
            w.WriteEndElement();
        }

        // One line per formatting that a cell has; "" when it has none. A date needs a number format
        // to show as a date.
        private static string StyleKey(Cell cell)
        {
            StringBuilder key = new StringBuilder();
            if (cell.Bold) key.Append("Bold\n");
            if (cell.StrikeThrough) key.Append("StrikeThrough\n");
            if (cell.FontSize.HasValue) key.Append("Size=").Append(Num(cell.FontSize.Value)).Append('\n');
            if (cell.FontColor.HasValue)
            {
                int bgr = cell.FontColor.Value;
                key.Append("Color=#").Append((bgr & 0xFF).ToString("X2")).Append(((bgr >> 8) & 0xFF).ToString("X2"))
                   .Append(((bgr >> 16) & 0xFF).ToString("X2")).Append('\n');
            }
            string align = Horizontal(cell.HorizontalAlignment);
            if (align != null) key.Append("Horizontal=").Append(align).Append('\n');
            if (cell.Orientation.HasValue && cell.Orientation.Value >= -90 && cell.Orientation.Value <= 90 && cell.Orientation.Value != 0)
                key.Append("Rotate=").Append(Num(cell.Orientation.Value)).Append('\n');
            string format = cell.NumberFormat;
            if (format == null && cell.Value is DateTime)
                format = ((DateTime)cell.Value).TimeOfDay == TimeSpan.Zero ? "Short Date" : "General Date";
            if (format != null && format != "General") key.Append("Format=").Append(format).Append('\n');
            if (cell.Borders) key.Append("Borders\n");
            return key.ToString();
        }

        private static void WriteStyle(XmlWriter w, string key, string id)
        {
            Dictionary<string, string> p = key.Split(new[] { '\n' }, StringSplitOptions.RemoveEmptyEntries)
                .ToDictionary(s => s.Split('=')[0], s => s.Contains("=") ? s.Substring(s.IndexOf('=') + 1) : "1");
            w.WriteStartElement("", "Style", Ns);
            w.WriteAttributeString("ss", "ID", Ns, id);
            if (p.ContainsKey("Horizontal") || p.ContainsKey("Rotate"))
            {
                w.WriteStartElement("", "Alignment", Ns);
                if (p.ContainsKey("Horizontal")) w.WriteAttributeString("ss", "Horizontal", Ns, p["Horizontal"]);
                if (p.ContainsKey("Rotate")) w.WriteAttributeString("ss", "Rotate", Ns, p["Rotate"]);
                w.WriteEndElement();
            }
            if (p.ContainsKey("Borders"))
            {
                w.WriteStartElement("", "Borders", Ns);
                foreach (string position in new[] { "Left", "Top", "Right", "Bottom" })
                {
                    w.WriteStartElement("", "Border", Ns);
                    w.WriteAttributeString("ss", "Position", Ns, position);
                    w.WriteAttributeString("ss", "LineStyle", Ns, "Continuous");
                    w.WriteAttributeString("ss", "Weight", Ns, "1");
                    w.WriteEndElement();
                }
                w.WriteEndElement();
            }
            if (p.ContainsKey("Bold") || p.ContainsKey("StrikeThrough") || p.ContainsKey("Size") || p.ContainsKey("Color"))
            {
                w.WriteStartElement("", "Font", Ns);
                if (p.ContainsKey("Bold")) w.WriteAttributeString("ss", "Bold", Ns, "1");
                if (p.ContainsKey("StrikeThrough")) w.WriteAttributeString("ss", "StrikeThrough", Ns, "1");
                if (p.ContainsKey("Size")) w.WriteAttributeString("ss", "Size", Ns, p["Size"]);
                if (p.ContainsKey("Color")) w.WriteAttributeString("ss", "Color", Ns, p["Color"]);
                w.WriteEndElement();
            }
            if (p.ContainsKey("Format"))
            {
                w.WriteStartElement("", "NumberFormat", Ns);
                w.WriteAttributeString("ss", "Format", Ns, p["Format"]);
                w.WriteEndElement();
            }
            w.WriteEndElement();
        }

        // Excel's codes (xlHAlignCenter, ...) and the older 2 / 3 / 4 for left, centre, right.
        private static string Horizontal(int? alignment)
        {
            switch (alignment ?? 1)
            {
                case (int)XlHAlign.xlHAlignCenter: case 3: return "Center";
                case -4131: case 2: return "Left";
                case -4152: case 4: return "Right";
                default: return null;
            }
        }

        // Reads the cells (values and merged areas) of every sheet of a SpreadsheetML file.
        internal static Workbook Read(string path)
        {
            XmlDocument doc = new XmlDocument();
            using (FileStream file = File.OpenRead(path))
                doc.Load(file);
            XmlNamespaceManager ns = new XmlNamespaceManager(doc.NameTable);
            ns.AddNamespace("ss", Ns);
            Workbook book = new Workbook(Path.GetFileNameWithoutExtension(path));
            foreach (XmlElement sheetElement in doc.SelectNodes("/ss:Workbook/ss:Worksheet", ns))
            {
                Worksheet sheet = book.Worksheets.Add(sheetElement.GetAttribute("Name", Ns));
                int r = 0;
                foreach (XmlElement row in sheetElement.SelectNodes("ss:Table/ss:Row", ns))
                {
                    r = Attribute(row, "Index", r + 1);
                    int c = 0;
                    foreach (XmlElement cell in row.SelectNodes("ss:Cell", ns))
                    {
                        c = Attribute(cell, "Index", c + 1);
                        int across = Attribute(cell, "MergeAcross", 0), down = Attribute(cell, "MergeDown", 0);
                        if (across > 0 || down > 0)
                            sheet.Merges.Add(new[] { r, c, r + down, c + across });
                        XmlElement data = (XmlElement)cell.SelectSingleNode("ss:Data", ns);
                        if (data != null && data.InnerText.Length > 0)
                            sheet.Get(r, c).Value = Value(data.GetAttribute("Type", Ns), data.InnerText);
                        c += across;
                    }
                }
            }
            if (book.Worksheets.List.Count == 0)
                throw new InvalidDataException(path + " holds no worksheet.");
            return book;
        }

        private static object Value(string type, string text)
        {
            switch (type)
            {
                case "Number": return double.Parse(text, CultureInfo.InvariantCulture);
                case "DateTime": return DateTime.Parse(text, CultureInfo.InvariantCulture);
                case "Boolean": return text.Trim() == "1";
                default: return text;
            }
        }

        private static int Attribute(XmlElement e, string name, int otherwise)
        {
            string text = e.GetAttribute(name, Ns);
            return text == "" ? otherwise : int.Parse(text, CultureInfo.InvariantCulture);
        }

        private static string Num(double n)
        {
            return n.ToString(CultureInfo.InvariantCulture);
        }
    }
}
