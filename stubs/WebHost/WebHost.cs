// Stand-in for IIS: serves one ASP.NET site folder (pages, .asmx web services, Global.asax) over
// HttpListener on 127.0.0.1, inside the site's own ASP.NET application domain.
// Usage: mono WebHost.exe <site folder> [port, 8080] [virtual path, /TALTANOR_WS]
using System;
using System.IO;
using System.Net;
using System.Threading;
using System.Web;
using System.Web.Hosting;

public class WebHost : MarshalByRefObject
{
    public static void Main(string[] args)
    {
        string site = Path.GetFullPath(args[0]);
        int port = args.Length > 1 ? int.Parse(args[1]) : 8080;
        string vpath = args.Length > 2 ? args[2] : "/TALTANOR_WS";
        // The application domain loads this type from the site's bin folder.
        string exe = typeof(WebHost).Assembly.Location;
        Directory.CreateDirectory(Path.Combine(site, "bin"));
        File.Copy(exe, Path.Combine(site, "bin", Path.GetFileName(exe)), true);
        var host = (WebHost)ApplicationHost.CreateApplicationHost(typeof(WebHost), vpath, site);
        host.Serve(port, vpath);
    }

    public override object InitializeLifetimeService() { return null; }

    public void Serve(int port, string vpath)
    {
        var listener = new HttpListener();
        listener.Prefixes.Add("http://127.0.0.1:" + port + vpath + "/");
        listener.Start();
        Console.WriteLine("Serving " + HttpRuntime.AppDomainAppPath + " at http://127.0.0.1:" + port + vpath + "/");
        while (true)
        {
            HttpListenerContext context = listener.GetContext();
            ThreadPool.QueueUserWorkItem(_ =>
            {
                try { HttpRuntime.ProcessRequest(new ListenerWorkerRequest(context)); }
                catch (Exception e) { Console.Error.WriteLine(e); context.Response.Abort(); }
            });
        }
    }
}

class ListenerWorkerRequest : SimpleWorkerRequest
{
    readonly HttpListenerContext context;
    readonly MemoryStream body = new MemoryStream();

    public ListenerWorkerRequest(HttpListenerContext context)
        : base(context.Request.Url.AbsolutePath.Substring(HttpRuntime.AppDomainAppVirtualPath.Length).TrimStart('/'),
               context.Request.Url.Query.TrimStart('?'), null)
    {
        this.context = context;
        context.Request.InputStream.CopyTo(body);
    }

    public override string GetHttpVerbName() { return context.Request.HttpMethod; }
    public override string GetRawUrl() { return context.Request.RawUrl; }
    public override string GetUriPath() { return context.Request.Url.AbsolutePath; }
    public override string GetRemoteAddress() { return context.Request.RemoteEndPoint.Address.ToString(); }
    public override int GetLocalPort() { return context.Request.LocalEndPoint.Port; }
    public override string GetKnownRequestHeader(int index) { return context.Request.Headers[GetKnownRequestHeaderName(index)]; }
    public override string GetUnknownRequestHeader(string name) { return context.Request.Headers[name]; }
    public override string[][] GetUnknownRequestHeaders()
    {
        var headers = context.Request.Headers;
        var all = new string[headers.Count][];
        for (int i = 0; i < headers.Count; i++) all[i] = new[] { headers.GetKey(i), headers.Get(i) };
        return all;
    }
    public override byte[] GetPreloadedEntityBody() { return body.ToArray(); }
    public override bool IsEntireEntityBodyIsPreloaded() { return true; }

    public override void SendStatus(int statusCode, string statusDescription)
    {
        context.Response.StatusCode = statusCode;
        context.Response.StatusDescription = statusDescription;
    }
    public override void SendKnownResponseHeader(int index, string value) { SendUnknownResponseHeader(GetKnownResponseHeaderName(index), value); }
    public override void SendUnknownResponseHeader(string name, string value)
    {
        // IIS sends the Content-Length that ASP.NET gives, but here it is dropped and HttpListener
        // sets the length or chunking itself.
        if (name == "Content-Length") return;
        if (name == "Location") { context.Response.RedirectLocation = value; return; }
        context.Response.Headers.Add(name, value);
    }
    public override void SendResponseFromMemory(byte[] data, int length) { context.Response.OutputStream.Write(data, 0, length); }
    public override void FlushResponse(bool finalFlush) { context.Response.OutputStream.Flush(); }
    public override void EndOfRequest() { context.Response.Close(); }
}
