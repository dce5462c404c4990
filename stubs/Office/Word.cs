// Stand-in for Microsoft Word's object model (Microsoft.Office.Interop.Word). A document is kept
// as plain XML of the stand-in's own: text, the template's XML nodes as elements in their
// namespace, and tables as table/tr/td elements. Paths may use '\' as on Windows. Only the members
// the callers use.
using System.Runtime.CompilerServices;
using System.Text.RegularExpressions;
using System.Xml;

namespace Microsoft.Office.Interop.Word
{
    /// <summary>
    /// Keeps a document as an XmlDocument and maps Word-style calls (XPath node selection, range
    /// text, table rows and cells) onto its elements, with 1-based indexers as in Word.
    /// </summary>
    public class ApplicationClass
    {
        public ApplicationClass() { Documents = new Documents(); }
        /// <summary>
        /// Visible is only stored, as no window exists; in Word it shows or hides the application
        /// window.
        /// </summary>
        public bool Visible { get; set; }
        public Documents Documents { get; private set; }
    }

    public class Documents
    {
        /// <summary>
        /// Open parses the file as XML, so a .doc or .docx file that Word opens fails to load here.
        /// </summary>
        public Document Open(object FileName) { return new Document(Document.Local(FileName)); }
    }

    public class Document
    {
        readonly XmlDocument x = new XmlDocument { PreserveWhitespace = true };
        internal Document(string file) { x.Load(file); }
        internal static string Local(object file) { return System.IO.Path.DirectorySeparatorChar == '/' ? ((string)file).Replace('\\', '/') : (string)file; }

        // PrefixMapping as Word takes it: "xmlns:ns1='urn:...'".
        XmlNamespaceManager Namespaces(string map)
        {
            var m = new XmlNamespaceManager(x.NameTable);
            foreach (Match p in Regex.Matches(map ?? "", @"xmlns:(\w+)\s*=\s*['""]([^'""]*)['""]")) m.AddNamespace(p.Groups[1].Value, p.Groups[2].Value);
            return m;
        }
        public XMLNode SelectSingleNode(string XPath, string PrefixMapping = "")
        {
            var e = x.SelectSingleNode(XPath, Namespaces(PrefixMapping)) as XmlElement;
            return e == null ? null : new XMLNode(e);
        }
        public XMLNodes SelectNodes(string XPath, string PrefixMapping = "") { return new XMLNodes(x.SelectNodes(XPath, Namespaces(PrefixMapping))); }
        public void SaveAs(object FileName) { x.Save(Local(FileName)); }
    }

    public class XMLNode
    {
        readonly XmlElement e;
        internal XMLNode(XmlElement e) { this.e = e; }
        public Range Range { get { return new Range(e); } }
    }

    public class XMLNodes
    {
        readonly XmlNodeList list;
        internal XMLNodes(XmlNodeList l) { list = l; }
        [IndexerName("Item")]
        public XMLNode this[int Index] { get { return new XMLNode((XmlElement)list[Index - 1]); } }
    }

    public class Range
    {
        readonly XmlElement e;
        internal Range(XmlElement e) { this.e = e; }
        public string Text { get { return e.InnerText; } set { e.InnerText = value; } }
        public Tables Tables { get { return new Tables(e); } }
    }

    public class Tables
    {
        readonly XmlElement e;
        internal Tables(XmlElement e) { this.e = e; }
        [IndexerName("Item")]
        public Table this[int Index] { get { return new Table((XmlElement)e.GetElementsByTagName("table")[Index - 1]); } }
    }

    public class Table
    {
        readonly XmlElement e;
        internal Table(XmlElement e) { this.e = e; }
        public Rows Rows { get { return new Rows(e); } }
    }

    public class Rows
    {
        readonly XmlElement table;
        internal Rows(XmlElement t) { table = t; }
        [IndexerName("Item")]
        public Row this[int Index] { get { return new Row((XmlElement)table.SelectNodes("tr")[Index - 1]); } }

        // A new empty row, shaped like the last one, at the end of the table.
        public Row Add()
        {
            var rows = table.SelectNodes("tr");
            var n = (XmlElement)rows[rows.Count - 1].CloneNode(true);
            foreach (XmlElement td in n.SelectNodes("td")) td.InnerText = "";
            table.AppendChild(n);
            return new Row(n);
        }
    }

    public class Row
    {
        readonly XmlElement e;
        internal Row(XmlElement e) { this.e = e; }
        public Cells Cells { get { return new Cells(e); } }
        public void Delete() { e.ParentNode.RemoveChild(e); }
    }

    public class Cells
    {
        readonly XmlElement row;
        internal Cells(XmlElement r) { row = r; }
        [IndexerName("Item")]
        public Cell this[int Index] { get { return new Cell((XmlElement)row.SelectNodes("td")[Index - 1]); } }
    }

    public class Cell
    {
        readonly XmlElement e;
        internal Cell(XmlElement e) { this.e = e; }
        public Range Range { get { return new Range(e); } }
    }
}
