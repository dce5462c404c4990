// Stand-in for Microsoft Excel's object model (Microsoft.Office.Interop.Excel): an in-memory
// workbook of named sheets holding cells, comments, row heights and OLE controls, raising the
// events that workbook customizations handle. Only the members the callers use. stubs/ExcelHost
// opens the workbook file, fills this model and plays the user's actions on it.
using System;
using System.Collections;
using System.Collections.Generic;
using System.Globalization;
using System.Linq;
using System.Runtime.CompilerServices;
using Microsoft.Vbe.Interop.Forms;

[assembly: InternalsVisibleTo("ExcelHost")]

namespace Microsoft.Office.Interop.Excel
{
    public enum XlMousePointer { xlDefault = -4143, xlWait = 2 }
    public delegate void AppEvents_WorkbookBeforeSaveEventHandler(Workbook Wb, bool SaveAsUI, ref bool Cancel);
    public delegate void WorkbookEvents_OpenEventHandler();
    public delegate void WorkbookEvents_BeforeCloseEventHandler(ref bool Cancel);
    public delegate void WorkbookEvents_SheetActivateEventHandler(object Sh);
    public delegate void DocEvents_ChangeEventHandler(Range Target);

    public class Application
    {
        volatile XlMousePointer cursor = XlMousePointer.xlDefault;
        public XlMousePointer Cursor { get { return cursor; } set { cursor = value; } }
        public Workbook ActiveWorkbook { get; internal set; }
        public object ActiveSheet { get { return ActiveWorkbook == null ? null : ActiveWorkbook.ActiveSheet; } }
        public event AppEvents_WorkbookBeforeSaveEventHandler WorkbookBeforeSave;
        internal bool BeforeSave(Workbook wb) { bool cancel = false; var h = WorkbookBeforeSave; if (h != null) h(wb, false, ref cancel); return cancel; }
    }

    public class Workbook
    {
        internal Application app;
        internal string path, name;
        internal List<Worksheet> sheets;
        internal Worksheet active;

        protected Workbook() { }
        internal Workbook(Application a, string path, string name) { app = a; this.path = path; this.name = name; sheets = new List<Worksheet>(); a.ActiveWorkbook = this; }

        // A host item takes over the workbook that the host opened (see Microsoft.Office.Tools.Excel).
        internal void Adopt(Workbook w)
        {
            app = w.app; path = w.path; name = w.name; sheets = w.sheets; active = w.active;
            foreach (var s in sheets) s.book = this;
            if (app.ActiveWorkbook == w) app.ActiveWorkbook = this;
        }

        public string Path { get { return path; } }
        public string Name { get { return name; } }
        public object ActiveSheet { get { return active; } }
        public Sheets Sheets { get { return new Sheets(this); } }
        public event WorkbookEvents_OpenEventHandler Open;
        public event WorkbookEvents_BeforeCloseEventHandler BeforeClose;
        public event WorkbookEvents_SheetActivateEventHandler SheetActivate;
        internal void RaiseOpen() { var h = Open; if (h != null) h(); }
        internal bool RaiseBeforeClose() { bool cancel = false; var h = BeforeClose; if (h != null) h(ref cancel); return cancel; }
        internal void RaiseSheetActivate(Worksheet s) { var h = SheetActivate; if (h != null) h(s); }
    }

    public class Sheets
    {
        readonly Workbook book;
        internal Sheets(Workbook b) { book = b; }
        [IndexerName("Item")]
        public object this[object Index]
        {
            get
            {
                // A sheet name is matched exactly here, unlike Excel, which finds sheets by name
                // regardless of case, and a missing sheet throws ArgumentException rather than the
                // COMException interop gives.
                var s = Index is string ? book.sheets.FirstOrDefault(x => x.name == (string)Index) : book.sheets[Convert.ToInt32(Index) - 1];
                if (s == null) throw new ArgumentException("No sheet " + Index);
                return s;
            }
        }
    }

    public class Worksheet
    {
        internal const double ColumnWidth = 48, RowHeight = 15;
        internal const int MaxRow = 1048576, MaxColumn = 16384;
        internal Workbook book;
        internal string name, codeName;
        internal Dictionary<long, Cell> cells;
        internal Dictionary<int, double> heights;
        internal List<OLEObject> ole;

        protected Worksheet() { }
        internal Worksheet(Workbook b, string codeName, string name)
        {
            book = b; this.codeName = codeName; this.name = name;
            cells = new Dictionary<long, Cell>(); heights = new Dictionary<int, double>(); ole = new List<OLEObject>();
            b.sheets.Add(this);
        }

        internal void Adopt(Worksheet w)
        {
            book = w.book; name = w.name; codeName = w.codeName; cells = w.cells; heights = w.heights; ole = w.ole;
            foreach (var o in ole) o.sheet = this;
            book.sheets[book.sheets.IndexOf(w)] = this;
            if (book.active == w) book.active = this;
        }

        internal static long Key(int r, int c) { return ((long)r << 16) | (uint)c; }
        internal double Height(int r) { double h; return heights.TryGetValue(r, out h) ? h : RowHeight; }

        public string Name { get { return name; } }
        public void Activate()
        {
            if (book.active == this) return;
            book.active = this;
            book.RaiseSheetActivate(this);
        }
        public Range Cells { get { return new Range(this, 1, 1, MaxRow, MaxColumn); } }

        // "D2" or "A1:B3".
        public Range Range(object Cell1)
        {
            // Only plain A1 references are read: a "$" or a defined name makes int.Parse throw
            // here, while Excel accepts absolute references and names.
            var p = ((string)Cell1).Split(':');
            int r1, c1, r2, c2;
            Parse(p[0], out r1, out c1);
            if (p.Length > 1) Parse(p[1], out r2, out c2); else { r2 = r1; c2 = c1; }
            return new Range(this, r1, c1, r2, c2);
        }

        // "2:5" or a row number.
        public Range Rows(object RowIndex)
        {
            var p = Convert.ToString(RowIndex, CultureInfo.InvariantCulture).Split(':');
            return new Range(this, int.Parse(p[0]), 1, int.Parse(p[p.Length - 1]), MaxColumn) { byRows = true };
        }

        public object OLEObjects(object Index = null)
        {
            var all = new OLEObjects(this);
            return Index == null ? all : all.Item(Index);
        }

        public event DocEvents_ChangeEventHandler Change;
        internal void RaiseChange(Range target) { var h = Change; if (h != null) h(target); }

        internal static void Parse(string a, out int r, out int c)
        {
            int i = 0; c = 0;
            for (; i < a.Length && char.IsLetter(a[i]); i++) c = c * 26 + char.ToUpperInvariant(a[i]) - 'A' + 1;
            r = int.Parse(a.Substring(i));
        }
        internal static string Address(int r, int c)
        {
            var s = "";
            for (; c > 0; c = (c - 1) / 26) s = (char)('A' + (c - 1) % 26) + s;
            return s + r;
        }
    }

    internal class Cell
    {
        public object Value;
        public Comment Comment;
    }

    public class Range
    {
        internal Worksheet sheet;
        internal int r1, c1, r2, c2;
        internal bool byRows;

        protected Range() { }
        internal Range(Worksheet s, int a, int b, int c, int d) { sheet = s; r1 = Math.Min(a, c); r2 = Math.Max(a, c); c1 = Math.Min(b, d); c2 = Math.Max(b, d); }
        internal void Adopt(Range r) { sheet = r.sheet; r1 = r.r1; c1 = r.c1; r2 = r.r2; c2 = r.c2; }

        Cell First(bool create)
        {
            Cell c;
            if (!sheet.cells.TryGetValue(Worksheet.Key(r1, c1), out c) && create) sheet.cells[Worksheet.Key(r1, c1)] = c = new Cell();
            return c;
        }

        // Cells(row, column), counted from this range's top left cell.
        [IndexerName("Item")]
        public object this[object RowIndex, object ColumnIndex]
        {
            get { int r = r1 + Convert.ToInt32(RowIndex) - 1, c = c1 + Convert.ToInt32(ColumnIndex) - 1; return new Range(sheet, r, c, r, c); }
            set { ((Range)this[RowIndex, ColumnIndex]).Value = value; }
        }

        public Range Cells { get { return this; } }
        /// <summary>
        /// The argument is ignored, so the whole range comes back counted by rows, while Excel's
        /// Rows with an index gives just that row.
        /// </summary>
        public Range Rows(object RowIndex = null) { return new Range(sheet, r1, c1, r2, c2) { byRows = true }; }
        public int Count { get { return byRows ? r2 - r1 + 1 : (r2 - r1 + 1) * (c2 - c1 + 1); } }
        public int Row { get { return r1; } }
        public int Column { get { return c1; } }
        public Worksheet Worksheet { get { return sheet; } }

        public object Value
        {
            // Only the top left cell's value comes back, even for a multi-cell range, where Excel
            // returns a two-dimensional array.
            get { var c = First(false); return c == null ? null : c.Value; }
            set
            {
                for (int r = r1; r <= r2; r++)
                    for (int c = c1; c <= c2; c++)
                    {
                        Cell cell;
                        if (!sheet.cells.TryGetValue(Worksheet.Key(r, c), out cell)) sheet.cells[Worksheet.Key(r, c)] = cell = new Cell();
                        cell.Value = value;
                    }
                sheet.RaiseChange(this);
            }
        }

        public object Value2 { get { return Value; } set { Value = value; } }

        public string Text
        {
            get
            {
                var v = Value;
                // Text uses one fixed date pattern and invariant number formatting, unlike Excel,
                // whose Text follows the cell's number format and column width.
                if (v is DateTime) return ((DateTime)v).ToString("yyyy/MM/dd H:mm", CultureInfo.InvariantCulture);
                return Convert.ToString(v, CultureInfo.InvariantCulture) ?? "";
            }
        }

        public void Clear()
        {
            foreach (var k in sheet.cells.Keys.Where(k => (int)(k >> 16) >= r1 && (int)(k >> 16) <= r2 && (int)(k & 0xFFFF) >= c1 && (int)(k & 0xFFFF) <= c2).ToList())
                sheet.cells.Remove(k);
            sheet.RaiseChange(this);
        }

        public Comment Comment { get { var c = First(false); return c == null ? null : c.Comment; } }
        public Comment AddComment(object Text)
        {
            var c = First(true);
            // A second comment throws InvalidOperationException here, where Excel fails with a
            // COMException.
            if (c.Comment != null) throw new InvalidOperationException("The cell " + Worksheet.Address(r1, c1) + " already has a comment.");
            return c.Comment = new Comment(c, Convert.ToString(Text));
        }

        public double Left { get { return (c1 - 1) * Worksheet.ColumnWidth; } }
        public double Top { get { double t = 0; for (int r = 1; r < r1; r++) t += sheet.Height(r); return t; } }
        public double Width { get { return (c2 - c1 + 1) * Worksheet.ColumnWidth; } }
        public double Height { get { double t = 0; for (int r = r1; r <= r2; r++) t += sheet.Height(r); return t; } }
        public double RowHeight
        {
            get { return sheet.Height(r1); }
            set { for (int r = r1; r <= r2; r++) sheet.heights[r] = value; }
        }
    }

    public class Comment
    {
        readonly Cell cell;
        internal Comment(Cell c, string text) { cell = c; Text = text; }
        public string Text { get; private set; }
        public void Delete() { if (cell.Comment == this) cell.Comment = null; }
    }

    public class OLEObject
    {
        internal Worksheet sheet;
        public string Name { get; set; }
        public string ProgID { get; internal set; }
        public object Object { get; internal set; }
        public double Left { get; internal set; }
        public double Top { get; internal set; }
        public double Width { get; internal set; }
        public double Height { get; internal set; }
        public void Delete() { sheet.ole.Remove(this); }

        public Range TopLeftCell
        {
            get
            {
                int r = 1, c = (int)(Left / Worksheet.ColumnWidth) + 1;
                for (double t = sheet.Height(1); t <= Top; t += sheet.Height(r)) r++;
                return new Range(sheet, r, c, r, c);
            }
        }
    }

    public class OLEObjects : IEnumerable
    {
        readonly Worksheet sheet;
        internal OLEObjects(Worksheet s) { sheet = s; }

        public object Item(object Index)
        {
            var o = Index is string ? sheet.ole.FirstOrDefault(x => string.Equals(x.Name, (string)Index, StringComparison.OrdinalIgnoreCase)) : sheet.ole[Convert.ToInt32(Index) - 1];
            // An unknown name throws ArgumentException, while Excel raises a COMException.
            if (o == null) throw new ArgumentException("No OLE object named " + Index + " on " + sheet.name);
            return o;
        }

        // ClassType "Forms.CommandButton.1" or "Forms.CheckBox.1"; the control gets a name like Excel's (CheckBox1, ...).
        public OLEObject Add(object ClassType = null, object Link = null, object DisplayAsIcon = null, object Left = null, object Top = null, object Width = null, object Height = null)
        {
            var progId = (string)ClassType;
            object control;
            // Only these two control types can be added, unlike Excel, which inserts any
            // registered control ProgID; Link and DisplayAsIcon are ignored.
            if (progId == "Forms.CommandButton.1") control = new CommandButton();
            else if (progId == "Forms.CheckBox.1") control = new CheckBox();
            else throw new ArgumentException("Cannot insert " + progId);
            var kind = progId.Split('.')[1];
            int n = 1;
            while (sheet.ole.Any(x => x.Name == kind + n)) n++;
            var o = new OLEObject
            {
                sheet = sheet, Name = kind + n, ProgID = progId, Object = control,
                Left = Convert.ToDouble(Left), Top = Convert.ToDouble(Top), Width = Convert.ToDouble(Width), Height = Convert.ToDouble(Height)
            };
            sheet.ole.Add(o);
            return o;
        }

        public IEnumerator GetEnumerator() { return sheet.ole.ToArray().GetEnumerator(); }
    }
}
