// Stand-in for Excel's automation objects (Microsoft.Office.Interop.Excel), part of the Excel
// stand-in: Excel is a host program that can't be had here. Application holds the workbooks; when
// it is made Visible it writes each open workbook to a SpreadsheetML file (see SpreadsheetMLFile.cs)
// in the folder "BriraTo Excel" of the user's home folder, where a person opens it with a
// spreadsheet program. Only the members that the program calls.
using System;
using System.Collections.Generic;

namespace Microsoft.Office.Interop.Excel
{
    public class Application
    {
        private readonly Workbooks workbooks;
        private bool visible;

        public Application()
        {
            workbooks = new Workbooks();
            Caption = "Microsoft Excel";
        }

        public string Caption { get; set; }

        public Workbooks Workbooks
        {
            get { return workbooks; }
        }

        public Workbook ActiveWorkbook
        {
            get { return workbooks.Active; }
        }

        public Sheets Sheets
        {
            get { return RequireWorkbook().Worksheets; }
        }

        // The cells of the active sheet.
        public Range Cells
        {
            get { return RequireWorkbook().ActiveSheet.Cells; }
        }

        public bool DisplayAlerts { get; set; }

        public bool Visible
        {
            get { return visible; }
            set
            {
                visible = value;
                if (value)
                {
                    foreach (Workbook book in workbooks.Books)
                        SpreadsheetMLFile.Show(book, Caption);
                }
            }
        }

        public void Quit()
        {
            workbooks.Close();
            visible = false;
        }

        private Workbook RequireWorkbook()
        {
            Workbook book = workbooks.Active;
            if (book == null)
                throw new InvalidOperationException("No workbook is open.");
            return book;
        }
    }

    public class ApplicationClass : Application
    {
    }

    public class Workbooks
    {
        private static int bookCount;
        internal readonly List<Workbook> Books = new List<Workbook>();

        internal Workbooks()
        {
        }

        internal Workbook Active
        {
            get { return Books.Count == 0 ? null : Books[Books.Count - 1]; }
        }

        public Workbook Add()
        {
            Workbook book = new Workbook("Book" + System.Threading.Interlocked.Increment(ref bookCount));
            book.Worksheets.Add("Sheet1");
            Books.Add(book);
            return book;
        }

        // Reads a workbook that the stand-in wrote (SpreadsheetML).
        public Workbook Open(string Filename)
        {
            Workbook book = SpreadsheetMLFile.Read(Filename);
            Books.Add(book);
            return book;
        }

        public void Close()
        {
            Books.Clear();
        }
    }

    public class Workbook
    {
        internal readonly string Name;
        internal string FileName;
        private readonly Sheets worksheets;

        internal Workbook(string name)
        {
            Name = name;
            worksheets = new Sheets();
        }

        public Sheets Worksheets
        {
            get { return worksheets; }
        }

        internal Worksheet ActiveSheet
        {
            get { return worksheets.First; }
        }
    }

    public class Sheets
    {
        internal readonly List<Worksheet> List = new List<Worksheet>();

        internal Sheets()
        {
        }

        internal Worksheet Add(string name)
        {
            Worksheet sheet = new Worksheet(name);
            List.Add(sheet);
            return sheet;
        }

        internal Worksheet First
        {
            get { return List[0]; }
        }

        // A sheet by its number (from 1) or its name.
        public Worksheet this[object Index]
        {
            get
            {
                string name = Index as string;
                if (name != null)
                {
                    foreach (Worksheet sheet in List)
                        if (string.Equals(sheet.Name, name, StringComparison.OrdinalIgnoreCase))
                            return sheet;
                    throw new ArgumentException("No sheet named " + name);
                }
                return List[Convert.ToInt32(Index) - 1];
            }
        }
    }
}
