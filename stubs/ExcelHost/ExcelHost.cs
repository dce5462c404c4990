// Stand-in for the Excel program hosting a workbook customization (the host's part of Excel and
// the VSTO runtime loader). It opens a workbook file (the stand-in's XML: sheets, cells, OLE
// controls, names), loads the customization assembly in its own application domain with the
// assembly's .config, creates the host items (classes with StartupObjectAttribute) through the
// runtime interfaces, raises Workbook.Open, then plays a script of user actions, one a line:
//   activate <sheet>   type <cell> <text>   tick <check box>   click <button>
//   answer <Yes|No|OK> (the message box the step before shows)   save   close
// After each step it waits until Excel's cursor is back to normal, then prints the active sheet.
// Message boxes are printed; one that no answer line follows is closed with OK.
// Usage: mono ExcelHost.exe <customization assembly> <workbook file> <script>
using System;
using System.Collections.Generic;
using System.IO;
using System.Linq;
using System.Reflection;
using System.Threading;
using System.Windows.Forms;
using System.Xml.Linq;
using Microsoft.Office.Interop.Excel;
using Microsoft.VisualStudio.Tools.Applications.Runtime;
using Microsoft.Vbe.Interop.Forms;
using Excel = Microsoft.Office.Interop.Excel;
using CheckBox = Microsoft.Vbe.Interop.Forms.CheckBox;

class ExcelHost : IRuntimeServiceProvider, IHostItemProvider
{
    static int Main(string[] args)
    {
        if (args.Length != 3)
        {
            Console.Error.WriteLine("usage: ExcelHost <customization assembly> <workbook file> <script>");
            return 2;
        }
        if (AppDomain.CurrentDomain.IsDefaultAppDomain())
        {
            var assembly = Path.GetFullPath(args[0]);
            var setup = new AppDomainSetup { ApplicationBase = Path.GetDirectoryName(assembly), ConfigurationFile = assembly + ".config" };
            var domain = AppDomain.CreateDomain(Path.GetFileNameWithoutExtension(assembly), null, setup);
            return domain.ExecuteAssembly(typeof(ExcelHost).Assembly.Location, args.Select(Path.GetFullPath).ToArray());
        }
        return new ExcelHost().Run(args);
    }

    readonly Excel.Application app = new Excel.Application();
    XDocument file;
    string path;
    List<IStartup> items;
    Queue<string> script;
    readonly HashSet<Form> answered = new HashSet<Form>();
    readonly Dictionary<string, OLEObject> controls = new Dictionary<string, OLEObject>();

    Workbook Book { get { return app.ActiveWorkbook; } }
    Worksheet Active { get { return (Worksheet)Book.ActiveSheet; } }

    int Run(string[] args)
    {
        Open(args[1]);
        var customization = Assembly.LoadFrom(args[0]);
        items = customization.GetTypes()
            .Select(t => new { t, a = t.GetCustomAttribute<StartupObjectAttribute>() })
            .Where(x => x.a != null).OrderBy(x => x.a.Index)
            .Select(x => (IStartup)Activator.CreateInstance(x.t, this)).ToList();
        Step("open", () =>
        {
            foreach (var i in items) i.Initialize();
            foreach (var i in items) i.InitializeDataBindings();
            foreach (var i in items) i.FinishInitialization();
            Book.RaiseOpen();
        });
        script = new Queue<string>(File.ReadAllLines(args[2]).Select(l => l.Trim()).Where(l => l.Length > 0 && !l.StartsWith("#")));
        while (script.Count > 0)
        {
            var line = script.Dequeue();
            var w = line.Split(new[] { ' ' }, 3);
            var arg = w.Length > 1 ? w[1] : null;
            switch (w[0])
            {
                case "activate": Step(line, () => ((Worksheet)Book.Sheets[arg]).Activate()); break;
                case "type": Step(line, () => Active.Range(arg).Value = Typed(w.Length > 2 ? w[2] : "")); break;
                case "tick": Step(line, () => ((CheckBox)Control(arg)).Value = true); break;
                case "click": Step(line, () => ((CommandButton)Control(arg)).PerformClick()); break;
                case "save": Step(line, () => { if (!app.BeforeSave(Book)) Save(); }); break;
                case "close":
                    Step(line, () =>
                    {
                        if (Book.RaiseBeforeClose()) return;
                        foreach (var i in items) i.GetType().GetMethod("OnShutdown").Invoke(i, null);
                        script.Clear();
                    });
                    break;
                default: Console.WriteLine("unknown step: " + line); return 1;
            }
        }
        return 0;
    }

    object Control(string name) { return ((OLEObject)Active.OLEObjects(name)).Object; }

    // As Excel takes what is typed: a number if it reads as one.
    static object Typed(string s)
    {
        double d;
        return double.TryParse(s, System.Globalization.NumberStyles.Float, System.Globalization.CultureInfo.InvariantCulture, out d) ? (object)d : s;
    }

    // Runs a user action as Excel's window would, answering its message boxes, until the action
    // is done and the cursor is back to normal; then prints the active sheet.
    void Step(string title, Action action)
    {
        Console.WriteLine("> " + title);
        Exception error = null;
        var ui = new Thread(() => { try { action(); } catch (Exception e) { error = e; } });
        ui.Start();
        var until = DateTime.Now.AddSeconds(120);
        while ((ui.IsAlive || app.Cursor != XlMousePointer.xlDefault) && DateTime.Now < until)
        {
            Thread.Sleep(50);
            AnswerMessageBox();
        }
        if (error != null) Console.WriteLine("error: " + (error.InnerException ?? error).Message);
        if (DateTime.Now >= until) Console.WriteLine("error: the step did not finish");
        Print(Active);
    }

    void AnswerMessageBox()
    {
        Form box;
        try { box = System.Windows.Forms.Application.OpenForms.Cast<Form>().FirstOrDefault(f => f.GetType().Name == "MessageBoxForm" && !answered.Contains(f)); }
        catch (InvalidOperationException) { return; }
        if (box == null) return;
        answered.Add(box);
        var text = box.GetType().GetField("msgbox_text", BindingFlags.NonPublic | BindingFlags.Instance).GetValue(box);
        Console.WriteLine("message box: " + text);
        var result = DialogResult.OK;
        if (script.Count > 0 && script.Peek().StartsWith("answer "))
        {
            result = (DialogResult)Enum.Parse(typeof(DialogResult), script.Dequeue().Substring(7), true);
            Console.WriteLine("> answer " + result);
        }
        box.Invoke((Action)(() => box.DialogResult = result));
    }

    static void Print(Worksheet s)
    {
        Console.WriteLine("[" + s.Name + "]");
        var grid = new SortedDictionary<int, SortedDictionary<int, string>>();
        Action<int, int, string> put = (r, c, t) =>
        {
            if (!grid.ContainsKey(r)) grid[r] = new SortedDictionary<int, string>();
            string o;
            grid[r][c] = grid[r].TryGetValue(c, out o) && o.Length > 0 ? o + " " + t : t;
        };
        foreach (var k in s.cells.Keys.ToList())
        {
            var cell = s.Range(Worksheet.Address((int)(k >> 16), (int)(k & 0xFFFF)));
            put(cell.Row, cell.Column, cell.Text + (cell.Comment != null ? " #" + cell.Comment.Text : ""));
        }
        foreach (OLEObject o in (OLEObjects)s.OLEObjects())
        {
            var at = o.TopLeftCell;
            var box = o.Object as CheckBox;
            var label = o.Object as System.Windows.Forms.Label;
            put(at.Row, at.Column, box != null ? (Convert.ToBoolean(box.Value) ? "[x] " : "[ ] ") + box.Caption + " {" + o.Name + "}"
                                 : label != null ? label.Text + " {" + o.Name + "}"
                                 : "<" + ((CommandButton)o.Object).Caption + "> {" + o.Name + "}");
        }
        foreach (var row in grid)
        {
            var max = row.Value.Keys.Max();
            Console.WriteLine(row.Key + ": " + string.Join(" | ", Enumerable.Range(1, max).Select(c => row.Value.ContainsKey(c) ? row.Value[c] : "")));
        }
    }

    // The workbook file: <workbook active="code"><sheet code name><cell ref comment>text</cell>
    // <button|checkbox name ref value>caption</...><label name id ref/><list name ref/><name name ref/></sheet>
    // <name name ref="tab!A1:B2"/></workbook>. A label is a customization's control, found by its id.
    void Open(string name)
    {
        path = name;
        file = XDocument.Load(name);
        var book = new Workbook(app, Path.GetDirectoryName(name), Path.GetFileName(name));
        foreach (var e in file.Root.Elements("sheet"))
        {
            var s = new Worksheet(book, (string)e.Attribute("code"), (string)e.Attribute("name"));
            foreach (var c in e.Elements("cell"))
            {
                var cell = s.Range((string)c.Attribute("ref"));
                cell.Value = Typed(c.Value);
                if (c.Attribute("comment") != null) cell.AddComment((string)c.Attribute("comment"));
            }
            foreach (var c in e.Elements().Where(x => x.Name == "button" || x.Name == "checkbox"))
            {
                var at = s.Range((string)c.Attribute("ref"));
                var o = ((OLEObjects)s.OLEObjects()).Add(c.Name == "button" ? "Forms.CommandButton.1" : "Forms.CheckBox.1", false, false, at.Left, at.Top, at.Width, at.Height);
                o.Name = (string)c.Attribute("name");
                var box = o.Object as CheckBox;
                if (box != null) { box.Caption = c.Value; box.Value = (bool?)c.Attribute("value") ?? false; }
                else ((CommandButton)o.Object).Caption = c.Value;
            }
            foreach (var c in e.Elements("label"))
            {
                var at = s.Range((string)c.Attribute("ref"));
                var o = new OLEObject { sheet = s, Name = (string)c.Attribute("name"), ProgID = "Forms.Label.1", Left = at.Left, Top = at.Top, Width = at.Width, Height = at.Height };
                s.ole.Add(o);
                controls[(string)c.Attribute("id")] = o;
            }
            if ((string)e.Attribute("code") == (string)file.Root.Attribute("active")) book.active = s;
        }
    }

    void Save()
    {
        foreach (var e in file.Root.Elements("sheet"))
        {
            var s = Book.sheets.First(x => x.codeName == (string)e.Attribute("code"));
            e.Elements().Where(x => x.Name == "cell" || x.Name == "button" || x.Name == "checkbox").Remove();
            foreach (var k in s.cells.Keys.OrderBy(k => k))
            {
                var cell = s.Range(Worksheet.Address((int)(k >> 16), (int)(k & 0xFFFF)));
                if (cell.Value == null && cell.Comment == null) continue;
                var x = new XElement("cell", new XAttribute("ref", Worksheet.Address(cell.Row, cell.Column)), cell.Text);
                if (cell.Comment != null) x.Add(new XAttribute("comment", cell.Comment.Text));
                e.Add(x);
            }
            foreach (OLEObject o in (OLEObjects)s.OLEObjects())
            {
                if (o.Object is System.Windows.Forms.Label) continue;
                var at = Worksheet.Address(o.TopLeftCell.Row, o.TopLeftCell.Column);
                var box = o.Object as CheckBox;
                e.Add(box != null
                    ? new XElement("checkbox", new XAttribute("name", o.Name), new XAttribute("ref", at), new XAttribute("value", Convert.ToBoolean(box.Value)), box.Caption)
                    : new XElement("button", new XAttribute("name", o.Name), new XAttribute("ref", at), ((CommandButton)o.Object).Caption));
            }
        }
        file.Root.SetAttributeValue("active", Active.codeName);
        file.Save(path);
        Console.WriteLine("saved " + path);
    }

    // The runtime's services: the host item provider only (no cached data).
    public object GetService(Type serviceType) { return serviceType == typeof(IHostItemProvider) ? this : null; }

    // Cookies: "Application", the workbook's ("ThisWorkbook"), a sheet's code name, a name of a
    // sheet ("Sheet2!顧客ID") or of the workbook ("注文明細"), a list of a sheet
    // ("Sheet2:OrderDetailListObject": its first cell), or a control's id.
    public void GetHostObject(string primaryType, string primaryCookie, out object hostObject)
    {
        if (primaryType == typeof(Excel.Application).FullName) hostObject = app;
        else if (primaryType == typeof(Workbook).FullName) hostObject = Book;
        else if (primaryType == typeof(Worksheet).FullName) hostObject = Book.sheets.First(s => s.codeName == primaryCookie);
        else if (primaryType == typeof(Excel.Range).FullName)
        {
            var p = primaryCookie.Split('!', ':');
            var scope = p.Length > 1 ? file.Root.Elements("sheet").First(e => (string)e.Attribute("code") == p[0]) : file.Root;
            var reference = ((string)scope.Elements(primaryCookie.Contains(':') ? "list" : "name").First(e => (string)e.Attribute("name") == p[p.Length - 1]).Attribute("ref")).Split('!');
            var sheet = reference.Length > 1 ? Book.sheets.First(s => s.name == reference[0]) : Book.sheets.First(s => s.codeName == p[0]);
            hostObject = sheet.Range(reference[reference.Length - 1]);
        }
        else if (primaryType == typeof(OLEObject).FullName) hostObject = controls[primaryCookie];
        else throw new ArgumentException("No host object " + primaryType + " " + primaryCookie);
    }
}
