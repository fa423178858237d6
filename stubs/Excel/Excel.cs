// Stand-in for Microsoft.Office.Interop.Excel (the Excel host program, ProgId "Excel.Application"): the members
// FisherExcel.vb calls. It keeps cell values as state: a workbook opened from a text file (tab- or comma-separated
// rows, first row = row 1, first field = column A) starts with those cells, any other file (an .xlsx/.xlsm zip)
// starts with empty sheets. It computes no formulas, runs no macros (Run only records the macro's name), loads no
// add-ins (AddIns.Add only records the file) and has no Solver: cells a macro would fill stay as they were.
using System;
using System.Collections.Generic;
using System.Globalization;
using System.IO;
using System.Runtime.InteropServices;
using System.Text;
using System.Threading;

namespace Microsoft.Office.Interop.Excel
{
    [ProgId("Excel.Application")]
    public class Application
    {
        private static int lastHwnd = 0x10000;

        public Application()
        {
            Workbooks = new Workbooks(this);
            AddIns = new AddIns();
            // Hwnd is a counter here, one number per instance starting just above 0x10000, not the
            // handle of a window as in Excel.
            Hwnd = Interlocked.Increment(ref lastHwnd);
        }

        public bool Visible { get; set; }
        public Workbooks Workbooks { get; }
        public AddIns AddIns { get; }
        public int Hwnd { get; }
        public Range Selection { get; internal set; }
        public List<string> MacrosRun { get; } = new List<string>();

        // Macros are VBA inside the workbook: the stand-in cannot run them. It records the name and returns Nothing.
        public object Run(object Macro, params object[] args)
        {
            MacrosRun.Add(Convert.ToString(Macro, CultureInfo.InvariantCulture));
            return null;
        }

        public void Quit()
        {
            // Every open book closes without saving and nothing asks about unsaved changes,
            // whereas Excel prompts unless alerts are off.
            foreach (Workbook book in Workbooks.OpenBooks.ToArray()) book.Close(false);
        }
    }

    public class AddIns
    {
        private readonly List<AddIn> items = new List<AddIn>();

        public AddIn Add(string Filename, object CopyFile = null)
        {
            var addIn = new AddIn(Filename);
            items.Add(addIn);
            return addIn;
        }

        public int Count => items.Count;
    }

    public class AddIn
    {
        internal AddIn(string fullName) { FullName = fullName; }
        public string FullName { get; }
        public string Name => Path.GetFileName(FullName.Replace('\\', '/'));
    }

    public class Workbooks
    {
        private readonly Application app;
        internal readonly List<Workbook> OpenBooks = new List<Workbook>();

        internal Workbooks(Application app) { this.app = app; }

        public int Count => OpenBooks.Count;

        public Workbook Open(string Filename, object UpdateLinks = null, object ReadOnly = null)
        {
            if (!File.Exists(Filename))
                throw new COMException("'" + Filename + "' could not be found.", unchecked((int)0x800A03EC));
            var book = new Workbook(app, this, Filename, ReadOnly is bool ro && ro);
            OpenBooks.Add(book);
            return book;
        }
    }

    public class Workbook
    {
        private readonly Workbooks owner;
        private readonly bool readOnly;
        private readonly bool isText;

        internal Workbook(Application app, Workbooks owner, string fullName, bool readOnly)
        {
            this.owner = owner;
            this.readOnly = readOnly;
            FullName = fullName;
            // Each workbook here has exactly one sheet, named Sheet1, whatever the file holds.
            var sheet = new Worksheet(app, "Sheet1");
            Sheets = new Sheets(sheet);
            byte[] data = File.ReadAllBytes(fullName);
            // A file counts as text when it has no zero byte and does not begin with the zip
            // signature PK; only then are cells filled.
            isText = Array.IndexOf(data, (byte)0) < 0 && !(data.Length >= 2 && data[0] == (byte)'P' && data[1] == (byte)'K');
            if (isText) sheet.Load(Encoding.UTF8.GetString(data));
        }

        public string FullName { get; }
        public Sheets Sheets { get; }

        // Saving writes the first sheet back as tab-separated text, and only to a workbook read from text.
        public void Close(object SaveChanges = null, object Filename = null)
        {
            bool save = SaveChanges is bool b && b;
            if (save && isText && !readOnly)
                File.WriteAllText(Filename as string ?? FullName, Sheets[1].ToText());
            owner.OpenBooks.Remove(this);
        }
    }

    public class Sheets
    {
        private readonly List<Worksheet> items = new List<Worksheet>();

        internal Sheets(Worksheet first) { items.Add(first); }

        public int Count => items.Count;

        // By position (1 is the first sheet) or by name.
        public Worksheet this[object Index]
        {
            get
            {
                if (Index is string name)
                {
                    foreach (Worksheet sheet in items)
                        if (string.Equals(sheet.Name, name, StringComparison.OrdinalIgnoreCase)) return sheet;
                    throw new COMException("Subscript out of range", unchecked((int)0x8002000B));
                }
                int i = Convert.ToInt32(Index, CultureInfo.InvariantCulture);
                if (i < 1 || i > items.Count) throw new COMException("Subscript out of range", unchecked((int)0x8002000B));
                return items[i - 1];
            }
        }
    }

    public class Worksheet
    {
        internal readonly Application App;
        internal readonly Dictionary<long, object> Cells = new Dictionary<long, object>();

        internal Worksheet(Application app, string name)
        {
            App = app;
            Name = name;
        }

        public string Name { get; set; }

        // Range("A1"), Range("G11:G409") or Range("G11", "G409").
        public Range Range(object Cell1, object Cell2 = null)
        {
            // An address must name a column and a row, optionally with $; a whole column such as
            // A:A or a defined name throws here, though Excel accepts both.
            Range a = ParseArea(Convert.ToString(Cell1, CultureInfo.InvariantCulture));
            if (Cell2 == null) return a;
            Range b = ParseArea(Convert.ToString(Cell2, CultureInfo.InvariantCulture));
            return new Range(this, Math.Min(a.Row, b.Row), Math.Min(a.Column, b.Column),
                Math.Max(a.LastRow, b.LastRow), Math.Max(a.LastColumn, b.LastColumn));
        }

        // Pastes the clipboard's text (rows by line, columns by tab) from the top left cell of Destination,
        // or of the selection when no destination is given.
        public void Paste(object Destination = null, object Link = null)
        {
            Range target = Destination as Range ?? App.Selection;
            if (target == null || target.Sheet != this) target = new Range(this, 1, 1, 1, 1);
            string text = System.Windows.Forms.Clipboard.ContainsText() ? System.Windows.Forms.Clipboard.GetText() : "";
            PutText(text, target.Row, target.Column, '\t');
        }

        internal void Load(string text)
        {
            char sep = text.IndexOf('\t') >= 0 ? '\t' : ',';
            PutText(text, 1, 1, sep);
        }

        internal string ToText()
        {
            int lastRow = 0, lastCol = 0;
            foreach (long key in Cells.Keys)
            {
                lastRow = Math.Max(lastRow, (int)(key >> 20));
                lastCol = Math.Max(lastCol, (int)(key & 0xFFFFF));
            }
            var sb = new StringBuilder();
            for (int r = 1; r <= lastRow; r++)
            {
                for (int c = 1; c <= lastCol; c++)
                {
                    if (c > 1) sb.Append('\t');
                    sb.Append(Convert.ToString(Get(r, c), CultureInfo.InvariantCulture));
                }
                sb.Append("\r\n");
            }
            return sb.ToString();
        }

        private void PutText(string text, int row, int column, char sep)
        {
            string[] lines = text.Replace("\r\n", "\n").Split('\n');
            int count = lines.Length;
            if (count > 0 && lines[count - 1].Length == 0) count--;
            for (int r = 0; r < count; r++)
            {
                string[] fields = lines[r].Split(sep);
                for (int c = 0; c < fields.Length; c++)
                    Set(row + r, column + c, ParseValue(fields[c]));
            }
        }

        private static object ParseValue(string s)
        {
            if (s.Length == 0) return null;
            // Only invariant-form numbers become doubles; dates, percentages and TRUE or FALSE
            // stay strings, which Excel would convert.
            if (double.TryParse(s, NumberStyles.Float, CultureInfo.InvariantCulture, out double d)) return d;
            return s;
        }

        internal object Get(int row, int column)
        {
            return Cells.TryGetValue(((long)row << 20) | (uint)column, out object v) ? v : null;
        }

        internal void Set(int row, int column, object value)
        {
            long key = ((long)row << 20) | (uint)column;
            if (value == null) Cells.Remove(key); else Cells[key] = value;
        }

        private Range ParseArea(string address)
        {
            string[] parts = address.Replace("$", "").Split(':');
            ParseCell(parts[0], out int r1, out int c1);
            int r2 = r1, c2 = c1;
            if (parts.Length > 1) ParseCell(parts[1], out r2, out c2);
            return new Range(this, Math.Min(r1, r2), Math.Min(c1, c2), Math.Max(r1, r2), Math.Max(c1, c2));
        }

        private static void ParseCell(string cell, out int row, out int column)
        {
            cell = cell.Trim().ToUpperInvariant();
            int i = 0;
            column = 0;
            while (i < cell.Length && cell[i] >= 'A' && cell[i] <= 'Z') column = column * 26 + (cell[i++] - 'A' + 1);
            if (column == 0 || i == cell.Length || !int.TryParse(cell.Substring(i), NumberStyles.None, CultureInfo.InvariantCulture, out row) || row < 1)
                throw new COMException("Exception from HRESULT: 0x800A03EC ('" + cell + "' is not a cell address)", unchecked((int)0x800A03EC));
        }
    }

    public class Range
    {
        internal Range(Worksheet sheet, int row, int column, int lastRow, int lastColumn)
        {
            Sheet = sheet;
            Row = row;
            Column = column;
            LastRow = lastRow;
            LastColumn = lastColumn;
        }

        internal Worksheet Sheet { get; }
        public int Row { get; }
        public int Column { get; }
        internal int LastRow { get; }
        internal int LastColumn { get; }

        public object Select()
        {
            Sheet.App.Selection = this;
            return true;
        }

        // The top left cell's value; setting it fills every cell of the range.
        public object Value
        {
            // Excel returns a two-dimensional array for a range of several cells and spreads an
            // assigned array over them; here the getter gives the top left value and the setter
            // stores the given object, array or not, in every cell.
            get => Sheet.Get(Row, Column);
            set
            {
                for (int r = Row; r <= LastRow; r++)
                    for (int c = Column; c <= LastColumn; c++)
                        Sheet.Set(r, c, value);
            }
        }

        // The top left cell as shown in the General format: a number in the current culture (up to 11 digits).
        public string Text
        {
            get
            {
                object v = Sheet.Get(Row, Column);
                if (v is double d) return d.ToString("G11", CultureInfo.CurrentCulture);
                return Convert.ToString(v, CultureInfo.CurrentCulture) ?? "";
            }
        }
    }
}
