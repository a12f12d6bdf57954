// Stands in for the web server (IIS / xsp): serves an ASP.NET application folder on 127.0.0.1 under Mono's
// System.Web, through System.Web.Hosting.ApplicationHost and an HttpListener.
// Usage: WebHost.exe <webroot> <port> [<application path>, default /]
using System;
using System.Collections.Generic;
using System.IO;
using System.Net;
using System.Threading;
using System.Web;
using System.Web.Hosting;

namespace WebHost
{
    [Serializable]
    public class Request
    {
        public string Verb, Path, Query, RemoteAddress;
        public int Port;
        public List<KeyValuePair<string, string>> Headers = new List<KeyValuePair<string, string>>();
        public byte[] Body;
    }

    [Serializable]
    public class Response
    {
        public int Status = 200;
        public string StatusText = "OK";
        public List<KeyValuePair<string, string>> Headers = new List<KeyValuePair<string, string>>();
        public byte[] Body;
    }

    public static class Program
    {
        static string root, app;
        static AppHost host;
        static readonly object hostLock = new object();

        public static int Main(string[] args)
        {
            if (args.Length < 2)
            {
                Console.Error.WriteLine("usage: WebHost.exe <webroot> <port> [<application path>]");
                return 2;
            }
            root = Path.GetFullPath(args[0]);
            app = args.Length > 2 ? "/" + args[2].Trim('/') : "/";
            // The application domain loads this assembly from the site's bin folder.
            string bin = Path.Combine(root, "bin");
            Directory.CreateDirectory(bin);
            string self = typeof(Program).Assembly.Location;
            string copy = Path.Combine(bin, Path.GetFileName(self));
            if (!File.Exists(copy) || File.ReadAllBytes(copy).Length != new FileInfo(self).Length)
                File.Copy(self, copy, true);

            var listener = new HttpListener();
            listener.Prefixes.Add("http://127.0.0.1:" + args[1] + "/");
            listener.Start();
            Console.WriteLine("Serving " + root + " on http://127.0.0.1:" + args[1] + app.TrimEnd('/') + "/");
            while (true)
            {
                HttpListenerContext context = listener.GetContext();
                ThreadPool.QueueUserWorkItem(_ => Serve(context));
            }
        }

        static AppHost Host(bool renew)
        {
            lock (hostLock)
            {
                if (host == null || renew)
                    host = (AppHost)ApplicationHost.CreateApplicationHost(typeof(AppHost), app, root);
                return host;
            }
        }

        static void Serve(HttpListenerContext context)
        {
            HttpListenerRequest q = context.Request;
            var request = new Request
            {
                Verb = q.HttpMethod,
                Path = q.Url.AbsolutePath,
                Query = q.Url.Query.TrimStart('?'),
                RemoteAddress = q.RemoteEndPoint.Address.ToString(),
                Port = q.LocalEndPoint.Port
            };
            HttpListenerResponse r = context.Response;
            // Outside the application: the root and the bare application path lead to it; nothing else is served.
            string inApp = app == "/" ? request.Path : request.Path.StartsWith(app + "/", StringComparison.Ordinal) ? request.Path.Substring(app.Length) : null;
            if (inApp == null)
            {
                if (request.Path == "/" || request.Path == app) r.Redirect(app + "/");
                else r.StatusCode = 404;
                r.Close();
                return;
            }
            // The default document, where the folder has one (an MVC site routes the folder itself).
            if (inApp.EndsWith("/") && File.Exists(Path.Combine(root + inApp, "Default.aspx"))) request.Path += "Default.aspx";
            foreach (string name in q.Headers.AllKeys)
                request.Headers.Add(new KeyValuePair<string, string>(name, q.Headers[name]));
            using (var body = new MemoryStream())
            {
                q.InputStream.CopyTo(body);
                request.Body = body.ToArray();
            }

            try
            {
                Response response;
                try { response = Host(false).Process(request); }
                catch (AppDomainUnloadedException) { response = Host(true).Process(request); }
                r.StatusCode = response.Status;
                r.StatusDescription = response.StatusText;
                foreach (var h in response.Headers)
                {
                    // The whole body goes out at once with its length, so the page's own framing is dropped.
                    if (h.Key.Equals("Content-Length", StringComparison.OrdinalIgnoreCase)
                        || h.Key.Equals("Transfer-Encoding", StringComparison.OrdinalIgnoreCase)) continue;
                    if (h.Key.Equals("Content-Type", StringComparison.OrdinalIgnoreCase)) r.ContentType = h.Value;
                    else if (h.Key.Equals("Location", StringComparison.OrdinalIgnoreCase)) r.RedirectLocation = h.Value;
                    else r.Headers.Add(h.Key, h.Value);
                }
                r.ContentLength64 = response.Body.Length;
                r.OutputStream.Write(response.Body, 0, response.Body.Length);
            }
            catch (Exception e)
            {
                Console.Error.WriteLine(request.Verb + " " + request.Path + ": " + e);
                try { r.StatusCode = 500; } catch (Exception) { }
            }
            finally
            {
                try { r.Close(); } catch (Exception) { }
            }
        }
    }

    // Lives in the ASP.NET application domain and runs each request through HttpRuntime.
    public class AppHost : MarshalByRefObject
    {
        public override object InitializeLifetimeService() { return null; }

        public Response Process(Request request)
        {
            var worker = new Worker(request);
            // On a thread of its own: under Mono, an exception caught earlier higher up a reused thread's stack (as when
            // it made the application's domain) keeps Response.End's abort from going on past a page's Catch.
            new Thread(() => HttpRuntime.ProcessRequest(worker)).Start();
            worker.Done.WaitOne();
            return worker.Result;
        }
    }

    class Worker : SimpleWorkerRequest
    {
        readonly Request request;
        readonly MemoryStream output = new MemoryStream();
        public readonly Response Result = new Response();
        public readonly ManualResetEvent Done = new ManualResetEvent(false);
        bool sent;

        public Worker(Request request)
            : base(request.Path.Substring(HttpRuntime.AppDomainAppVirtualPath.TrimEnd('/').Length).TrimStart('/'), request.Query, null)
        {
            this.request = request;
        }

        public override string GetHttpVerbName() { return request.Verb; }
        // The host sends each answer on whole, with its length: the runtime is not to frame a page that flushes early in
        // chunks, as it does for HTTP/1.1.
        public override string GetHttpVersion() { return "HTTP/1.0"; }
        public override string GetUriPath() { return request.Path; }
        public override string GetFilePath() { return request.Path; }
        /// <summary>
        /// Path info is always empty here, so a URL such as /page.aspx/extra is not split into a
        /// file path and path info as a real web server splits it.
        /// </summary>
        public override string GetPathInfo() { return ""; }
        public override string GetRawUrl() { return request.Query.Length > 0 ? request.Path + "?" + request.Query : request.Path; }
        public override string GetQueryString() { return request.Query; }
        public override byte[] GetQueryStringRawBytes() { return System.Text.Encoding.UTF8.GetBytes(request.Query); }
        public override string GetRemoteAddress() { return request.RemoteAddress; }
        public override string GetLocalAddress() { return "127.0.0.1"; }
        public override int GetLocalPort() { return request.Port; }
        public override string GetServerName() { return "127.0.0.1"; }

        string Header(string name)
        {
            foreach (var h in request.Headers)
                if (h.Key.Equals(name, StringComparison.OrdinalIgnoreCase)) return h.Value;
            return null;
        }

        public override string GetKnownRequestHeader(int index) { return Header(GetKnownRequestHeaderName(index)); }
        public override string GetUnknownRequestHeader(string name) { return Header(name); }

        public override string[][] GetUnknownRequestHeaders()
        {
            var list = new List<string[]>();
            foreach (var h in request.Headers)
                if (GetKnownRequestHeaderIndex(h.Key) < 0) list.Add(new[] { h.Key, h.Value });
            return list.ToArray();
        }

        public override byte[] GetPreloadedEntityBody() { return request.Body; }
        public override int GetPreloadedEntityBodyLength() { return request.Body.Length; }
        public override int GetTotalEntityBodyLength() { return request.Body.Length; }
        public override bool IsEntireEntityBodyIsPreloaded() { return true; }
        public override int ReadEntityBody(byte[] buffer, int size) { return 0; }

        public override void SendStatus(int statusCode, string statusDescription)
        {
            Result.Status = statusCode;
            Result.StatusText = statusDescription;
        }

        public override void SendKnownResponseHeader(int index, string value)
        {
            Result.Headers.Add(new KeyValuePair<string, string>(GetKnownResponseHeaderName(index), value));
        }

        public override void SendUnknownResponseHeader(string name, string value)
        {
            Result.Headers.Add(new KeyValuePair<string, string>(name, value));
        }

        public override void SendResponseFromMemory(byte[] data, int length) { output.Write(data, 0, length); }

        public override void SendResponseFromFile(string filename, long offset, long length)
        {
            using (var f = File.OpenRead(filename))
            {
                f.Seek(offset, SeekOrigin.Begin);
                var buffer = new byte[length];
                int read = f.Read(buffer, 0, buffer.Length);
                output.Write(buffer, 0, read);
            }
        }

        /// <summary>
        /// Sending from a file handle throws here, where a real web server writes that range of the
        /// file to the response.
        /// </summary>
        public override void SendResponseFromFile(IntPtr handle, long offset, long length)
        {
            throw new NotSupportedException();
        }

        /// <summary>
        /// A flush sends nothing. All output stays in memory until EndOfRequest, so a page that
        /// flushes early reaches the client only when it ends, unlike a real server, which streams
        /// it as it comes.
        /// </summary>
        public override void FlushResponse(bool finalFlush) { }

        public override void EndOfRequest()
        {
            if (sent) return;
            sent = true;
            Result.Body = output.ToArray();
            Done.Set();
        }
    }
}
