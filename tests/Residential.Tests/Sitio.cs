/*
 * Runs the whole site for one test. It starts the ResidentialApi on one free loopback port, then
 * builds a temporary web root from the MVC site's DLLs, views, Global.asax and a Web.config whose
 * Direccion_wa points at that API. That web root is served by WebHost under mono on a second port.
 * One HttpClient with a cookie container and no automatic redirects acts as the browser, so Post,
 * Subir, Redireccion and Titulo share its session until OtroNavegador replaces it. The API's
 * standard output is collected so CodigoCorreo can read mailed codes, and Dispose closes the
 * client, kills both processes and deletes the temporary root.
 */
using System;
using System.Collections.Generic;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Sockets;
using System.Text;
using System.Text.RegularExpressions;
using System.Threading;
using Newtonsoft.Json.Linq;

namespace Residential.Tests
{
    /// <summary>
    /// The site as a user meets it: the residential API stand-in and the MVC site (a copy of its web root whose
    /// Direccion_wa points at that API) on the web host, each on a free port, with one browser session.
    /// </summary>
    public sealed class Sitio : IDisposable
    {
        /// <summary>
        /// Raiz must be initialized before Web, which reads it; static field initializers run in
        /// the order they are written.
        /// </summary>
        static readonly string Raiz = BuscarRaiz();
        public static readonly string Web = Path.Combine(Raiz, "ASP", "src", "VelveRia");

        /// <summary>
        /// A new GUID per instance keeps the web roots of different Sitio objects apart.
        /// </summary>
        public readonly string WebRoot = Path.Combine(Path.GetTempPath(), "residential-" + Guid.NewGuid().ToString("N"));
        readonly Process api, host;
        /// <summary>
        /// These are lines printed by the API. The output event thread writes them and CodigoCorreo
        /// reads them, so both lock the list.
        /// </summary>
        readonly List<string> correos = new List<string>();
        HttpClient cliente;

        public Sitio()
        {
            int puertoApi = PuertoLibre(), puertoWeb = PuertoLibre();
            api = Iniciar("dotnet", "\"" + Path.Combine(Raiz, "stubs", "ResidentialApi", "bin", "Debug", "net10.0", "ResidentialApi.dll") + "\" --urls http://127.0.0.1:" + puertoApi);
            // The handler is attached before BeginOutputReadLine starts raising events, so no
            // early line is missed.
            api.OutputDataReceived += (o, e) => { if (e.Data != null) lock (correos) correos.Add(e.Data); };
            api.BeginOutputReadLine();

            // Only DLLs, Razor views, Web.config files under Views, Global.asax and the root
            // Web.config are copied.
            Directory.CreateDirectory(Path.Combine(WebRoot, "bin"));
            foreach (string dll in Directory.GetFiles(Path.Combine(Web, "bin"), "*.dll"))
                File.Copy(dll, Path.Combine(WebRoot, "bin", Path.GetFileName(dll)));
            foreach (string archivo in Directory.GetFiles(Path.Combine(Web, "Views"), "*", SearchOption.AllDirectories).Where(a => a.EndsWith(".cshtml") || a.EndsWith("Web.config")))
            {
                string destino = WebRoot + archivo.Substring(Web.Length);
                Directory.CreateDirectory(Path.GetDirectoryName(destino));
                File.Copy(archivo, destino);
            }
            File.Copy(Path.Combine(Web, "Global.asax"), Path.Combine(WebRoot, "Global.asax"));
            File.WriteAllText(Path.Combine(WebRoot, "Web.config"), Regex.Replace(File.ReadAllText(Path.Combine(Web, "Web.config")),
                "(key=\"Direccion_wa\" value=\")[^\"]*", "${1}http://127.0.0.1:" + puertoApi + "/"));

            // The host receives the web root and the port as arguments. Its redirected output is
            // read and discarded so a full pipe cannot stall it.
            host = Iniciar("mono", "\"" + Path.Combine(Raiz, "stubs", "WebHost", "bin", "Debug", "net48", "WebHost.exe") + "\" \"" + WebRoot + "\" " + puertoWeb);
            host.BeginOutputReadLine();
            // A host that never answers is stopped with the other, so a failed start leaves nothing running.
            try { Esperar(puertoApi); Esperar(puertoWeb); }
            catch { Dispose(); throw; }
            // The client is created only after both ports accept connections.
            cliente = Navegador(new Uri("http://127.0.0.1:" + puertoWeb));
        }

        /// <summary>Closes the browser and opens another, with a session of its own.</summary>
        public void OtroNavegador()
        {
            // The base address is saved before the old client is disposed, and the new client
            // starts with an empty cookie container.
            Uri direccion = cliente.BaseAddress;
            cliente.Dispose();
            cliente = Navegador(direccion);
        }

        static HttpClient Navegador(Uri direccion)
        {
            // Redirects are not followed so that Redireccion can read the Location header itself.
            return new HttpClient(new HttpClientHandler { CookieContainer = new CookieContainer(), AllowAutoRedirect = false })
            {
                BaseAddress = direccion,
                Timeout = TimeSpan.FromMinutes(2)
            };
        }

        /// <summary>POST of a form (name, value, name, value...) to an action that answers JSON.</summary>
        public JObject Post(string ruta, params string[] campos)
        {
            var valores = new List<KeyValuePair<string, string>>();
            // Fields come in name/value pairs, and an odd count makes campos[i + 1] throw
            // IndexOutOfRangeException.
            for (int i = 0; i < campos.Length; i += 2)
                valores.Add(new KeyValuePair<string, string>(campos[i], campos[i + 1]));
            // A non-200 answer fails the test inside Json before any parsing.
            return Json(cliente.PostAsync(ruta, new FormUrlEncodedContent(valores)).Result);
        }

        /// <summary>POST of one file as the upload form sends it.</summary>
        public JObject Subir(string ruta, string nombre, byte[] datos)
        {
            var forma = new MultipartFormDataContent();
            // The part is named file and carries nombre as the uploaded file name.
            forma.Add(new ByteArrayContent(datos), "file", nombre);
            return Json(cliente.PostAsync(ruta, forma).Result);
        }

        public HttpResponseMessage Get(string ruta)
        {
            return cliente.GetAsync(ruta).Result;
        }

        /// <summary>Where a GET is redirected to (its path), or null.</summary>
        public string Redireccion(string ruta)
        {
            HttpResponseMessage r = Get(ruta);
            // Location may be relative, so it is resolved against the base address and reduced to
            // its path; for example, /Acceso/Verificar?x=1 gives /Acceso/Verificar.
            return r.Headers.Location == null ? null : new Uri(cliente.BaseAddress, r.Headers.Location).AbsolutePath;
        }

        /// <summary>The page's title, as the shared layout writes it.</summary>
        public string Titulo(string ruta)
        {
            HttpResponseMessage r = Get(ruta);
            string html = Texto(r);
            Assert200(r, ruta, html);
            // The greedy group runs up to the last " - VelveRia</title>", so a page titled "Inicio
            // - Residente" yields that whole text. With no match, the result is an empty string.
            Match m = Regex.Match(html, "<title>(.*) - VelveRia</title>");
            return WebUtility.HtmlDecode(m.Groups[1].Value);
        }

        /// <summary>The e-mail verification code that the API mailed to the address.</summary>
        public string CodigoCorreo(string correo)
        {
            // Polls 50 times, 100 ms apart (about five seconds), then gives up. The code is
            // everything after the first Code= on the matching line, trimmed.
            for (int i = 0; i < 50; i++, Thread.Sleep(100))
                lock (correos)
                    foreach (string linea in correos)
                        if (linea.StartsWith("Correo para " + correo + ":") && linea.Contains("Code="))
                            return linea.Substring(linea.IndexOf("Code=") + 5).Trim();
            throw new InvalidOperationException("no mail to " + correo);
        }

        public void Dispose()
        {
            cliente?.Dispose();
            // host is stopped before api, and an InvalidOperationException from Kill or
            // WaitForExit is ignored so cleanup continues.
            foreach (Process p in new[] { host, api })
            {
                try { p.Kill(); p.WaitForExit(10000); } catch (InvalidOperationException) { }
                p.Dispose();
            }
            try { Directory.Delete(WebRoot, true); } catch (IOException) { }
        }

        static JObject Json(HttpResponseMessage r)
        {
            string texto = Texto(r);
            // The failure message names the request path, so the failing action shows up in the
            // test output.
            Assert200(r, r.RequestMessage.RequestUri.AbsolutePath, texto);
            return JObject.Parse(texto);
        }

        static string Texto(HttpResponseMessage r)
        {
            // The body is decoded as UTF-8 whatever charset the response declares.
            return Encoding.UTF8.GetString(r.Content.ReadAsByteArrayAsync().Result);
        }

        static void Assert200(HttpResponseMessage r, string ruta, string texto)
        {
            // A failure reports the status code and at most the first 2000 characters of the body.
            if (r.StatusCode != HttpStatusCode.OK)
                throw new Xunit.Sdk.XunitException(ruta + ": " + (int)r.StatusCode + "\n" + texto.Substring(0, Math.Min(2000, texto.Length)));
        }

        static Process Iniciar(string programa, string argumentos)
        {
            // Standard output is redirected, so callers must begin reading it.
            return Process.Start(new ProcessStartInfo(programa, argumentos)
            {
                UseShellExecute = false,
                RedirectStandardOutput = true
            });
        }

        static int PuertoLibre()
        {
            // Port 0 makes the operating system choose a free port. The listener stops at once so
            // the started process can bind that port.
            var l = new TcpListener(IPAddress.Loopback, 0);
            l.Start();
            int puerto = ((IPEndPoint)l.LocalEndpoint).Port;
            l.Stop();
            return puerto;
        }

        static void Esperar(int puerto)
        {
            // Tries a TCP connection every 100 ms, up to 300 times (about thirty seconds), before
            // throwing TimeoutException.
            for (int i = 0; i < 300; i++, Thread.Sleep(100))
            {
                try { using (new TcpClient("127.0.0.1", puerto)) return; }
                catch (SocketException) { }
            }
            throw new TimeoutException("nothing listens on " + puerto);
        }

        static string BuscarRaiz()
        {
            // Walks up from the test binary folder until it reaches a folder that contains ASP,
            // and that folder becomes Raiz.
            string dir = AppDomain.CurrentDomain.BaseDirectory;
            while (!Directory.Exists(Path.Combine(dir, "ASP")))
                dir = Path.GetDirectoryName(dir.TrimEnd(Path.DirectorySeparatorChar));
            return dir;
        }
    }
}
