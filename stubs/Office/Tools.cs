// Stand-in for the Visual Studio Tools for Office runtime (Microsoft.VisualStudio.Tools.
// Applications.Runtime, Microsoft.Office.Tools, Microsoft.Office.Tools.Excel) and the MSForms
// controls (Microsoft.Vbe.Interop.Forms). A host item binds to the workbook, sheet, named range,
// list or control that the host hands out for its cookie and from then on stands for it. Only the
// members the callers use.
using System;
using System.Collections;
using System.ComponentModel;
using System.Linq;
using System.Windows.Forms;
using Microsoft.VisualStudio.Tools.Applications.Runtime;

namespace Microsoft.VisualStudio.Tools.Applications.Runtime
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class StartupObjectAttribute : Attribute
    {
        public StartupObjectAttribute(int index) { Index = index; }
        public int Index { get; private set; }
    }

    // Marks a member that the document's data cache keeps.
    [AttributeUsage(AttributeTargets.Field | AttributeTargets.Property)]
    public sealed class CachedAttribute : Attribute { }

    public interface IStartup
    {
        void Initialize();
        void InitializeDataBindings();
        void FinishInitialization();
    }

    public interface IRuntimeServiceProvider
    {
        object GetService(Type serviceType);
    }

    public interface IHostItemProvider
    {
        void GetHostObject(string primaryType, string primaryCookie, out object hostObject);
    }

    public interface ICachedDataProvider
    {
        bool IsCacheInitialized { get; }
        void FillCachedData(object hostItem);
        void StartCaching(object hostItem, string memberName);
        void StopCaching(object hostItem, string memberName);
        bool IsCached(object hostItem, string memberName);
        bool NeedsFill(object hostItem, string memberName);
    }
}

namespace Microsoft.Office.Tools
{
    // The task pane beside the workbook; nothing is shown in it.
    public class ActionsPane : ISupportInitialize
    {
        public ActionsPane(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier) { }
        public void BeginInit() { }
        public void EndInit() { }
        public void Dispose() { }
    }
}

namespace Microsoft.Office.Tools.Excel
{
    static class Host
    {
        internal static T Get<T>(IHostItemProvider provider, string cookie)
        {
            object o;
            provider.GetHostObject(typeof(T).FullName, cookie, out o);
            return (T)o;
        }
    }

    public class Workbook : Microsoft.Office.Interop.Excel.Workbook, ISupportInitialize
    {
        public Workbook(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier)
        {
            Adopt(Host.Get<Microsoft.Office.Interop.Excel.Workbook>(hostItemProvider, primaryCookie));
        }
        public event EventHandler Startup;
        public event EventHandler Shutdown;
        protected virtual void OnStartup() { var h = Startup; if (h != null) h(this, EventArgs.Empty); }
        public virtual void OnShutdown() { var h = Shutdown; if (h != null) h(this, EventArgs.Empty); }
        public void BeginInit() { }
        public void EndInit() { }
    }

    public class Worksheet : Microsoft.Office.Interop.Excel.Worksheet, ISupportInitialize
    {
        public Worksheet(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier)
        {
            Adopt(Host.Get<Microsoft.Office.Interop.Excel.Worksheet>(hostItemProvider, primaryCookie));
        }
        public event EventHandler Startup;
        public event EventHandler Shutdown;
        protected virtual void OnStartup() { var h = Startup; if (h != null) h(this, EventArgs.Empty); }
        public virtual void OnShutdown() { var h = Shutdown; if (h != null) h(this, EventArgs.Empty); }
        public void BeginInit() { }
        public void EndInit() { }
        BindingContext context;
        public BindingContext BindingContext { get { return context ?? (context = new BindingContext()); } set { context = value; } }
    }

    // A name of the workbook ("注文明細") or of a sheet ("Sheet2!顧客ID"), bound to the range it refers to.
    // Its properties (Value2) can be bound to data like a control's.
    public class NamedRange : Microsoft.Office.Interop.Excel.Range, ISupportInitialize, IBindableComponent
    {
        public NamedRange(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier)
        {
            Adopt(Host.Get<Microsoft.Office.Interop.Excel.Range>(hostItemProvider, primaryCookie));
        }
        public void BeginInit() { }
        public void EndInit() { }
        ControlBindingsCollection bindings;
        BindingContext context;
        public ControlBindingsCollection DataBindings { get { return bindings ?? (bindings = new ControlBindingsCollection(this)); } }
        public BindingContext BindingContext { get { return context ?? (context = new BindingContext()); } set { context = value; } }
        public ISite Site { get; set; }
        public event EventHandler Disposed { add { } remove { } }
        public void Dispose() { }
    }

    public enum ListRanges { None, DataBodyRange }
    public delegate void ListObjectChangeHandler(Microsoft.Office.Interop.Excel.Range targetRange, ListRanges changedRanges);

    // A list on a sheet ("Sheet2:OrderDetailListObject"), starting at the cell the host hands out:
    // a header row of the bound columns, then one row per item of the data source, written again
    // whenever the data source changes. Cells typed into its rows raise Change.
    public class ListObject : ISupportInitialize
    {
        readonly Microsoft.Office.Interop.Excel.Range at;
        IList list;
        PropertyDescriptor[] columns;
        int written;
        bool writing;

        public ListObject(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier)
        {
            at = Host.Get<Microsoft.Office.Interop.Excel.Range>(hostItemProvider, primaryCookie);
            at.sheet.Change += target =>
            {
                var h = Change;
                if (h != null && !writing && columns != null && target.r1 > at.r1 && target.r1 <= at.r1 + written && target.c1 >= at.c1 && target.c1 < at.c1 + columns.Length)
                    h(target, ListRanges.DataBodyRange);
            };
        }

        public event ListObjectChangeHandler Change;
        public void BeginInit() { }
        public void EndInit() { }

        public void SetDataBinding(object DataSource, string DataMember, params string[] MappedColumns)
        {
            list = (IList)ListBindingHelper.GetList(DataSource, DataMember);
            var all = ListBindingHelper.GetListItemProperties(list);
            columns = MappedColumns.Length > 0 ? MappedColumns.Select(c => all[c]).ToArray() : all.Cast<PropertyDescriptor>().ToArray();
            var changing = list as IBindingList;
            if (changing != null) changing.ListChanged += (s, e) => Write();
            Write();
        }

        void Write()
        {
            writing = true;
            try
            {
                var s = at.sheet;
                new Microsoft.Office.Interop.Excel.Range(s, at.r1, at.c1, at.r1 + written, at.c1 + columns.Length - 1).Clear();
                for (int c = 0; c < columns.Length; c++)
                {
                    new Microsoft.Office.Interop.Excel.Range(s, at.r1, at.c1 + c, at.r1, at.c1 + c).Value = columns[c].Name;
                    for (int r = 0; r < list.Count; r++)
                    {
                        var v = columns[c].GetValue(list[r]);
                        new Microsoft.Office.Interop.Excel.Range(s, at.r1 + 1 + r, at.c1 + c, at.r1 + 1 + r, at.c1 + c).Value = v is DBNull ? null : v;
                    }
                }
                written = list.Count;
            }
            finally { writing = false; }
        }
    }
}

namespace Microsoft.Office.Tools.Excel.Controls
{
    // A Windows Forms label on a sheet: it becomes the object of the sheet's OLE object that the
    // host hands out for its cookie.
    public class Label : System.Windows.Forms.Label
    {
        public Label(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, string secondaryCookie, object container, string identifier)
        {
            Host.Get<Microsoft.Office.Interop.Excel.OLEObject>(hostItemProvider, primaryCookie).Object = this;
        }
    }
}

namespace Microsoft.Vbe.Interop.Forms
{
    public delegate void CommandButtonEvents_ClickEventHandler();

    public class CommandButton
    {
        public string Caption { get; set; }
        public event CommandButtonEvents_ClickEventHandler Click;
        internal void PerformClick() { var h = Click; if (h != null) h(); }
    }

    public class CheckBox
    {
        public CheckBox() { Value = false; }
        public string Caption { get; set; }
        public object Value { get; set; }
    }
}
