// Stand-in for the Visual Studio Tools for Office runtime (Microsoft.VisualStudio.Tools.
// Applications.Runtime, Microsoft.Office.Tools, Microsoft.Office.Tools.Excel) and the MSForms
// controls (Microsoft.Vbe.Interop.Forms). A host item binds to the workbook, sheet or named range
// that the host hands out for its cookie and from then on stands for it. Only the members the
// callers use.
using System;
using System.ComponentModel;
using Microsoft.VisualStudio.Tools.Applications.Runtime;

namespace Microsoft.VisualStudio.Tools.Applications.Runtime
{
    [AttributeUsage(AttributeTargets.Class)]
    public sealed class StartupObjectAttribute : Attribute
    {
        public StartupObjectAttribute(int index) { Index = index; }
        public int Index { get; private set; }
    }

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
    }

    // A name of the workbook ("注文明細") or of a sheet ("Sheet2!顧客ID"), bound to the range it refers to.
    public class NamedRange : Microsoft.Office.Interop.Excel.Range, ISupportInitialize
    {
        public NamedRange(IHostItemProvider hostItemProvider, IRuntimeServiceProvider runtimeServiceProvider, string primaryCookie, object container, string identifier)
        {
            Adopt(Host.Get<Microsoft.Office.Interop.Excel.Range>(hostItemProvider, primaryCookie));
        }
        public void BeginInit() { }
        public void EndInit() { }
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
