using System;
using System.Diagnostics;
using System.IO;
using System.Linq;
using System.Net;
using System.Net.Http;
using System.Net.Http.Json;
using System.Net.Sockets;
using System.Runtime.CompilerServices;
using System.Text.Json;
using System.Text.RegularExpressions;
using System.Threading;
using System.Threading.Tasks;
using VelveRia;
using VelveRia.Data;
using VelveRia.Services;
using VelveRia.Views;
using Xamarin.Essentials;
using Xamarin.Forms;
using Xamarin.Forms.Platform.Headless;
using Xunit;

[assembly: CollectionBehavior(DisableTestParallelization = true)]

namespace Supporters.Tests
{
    /// <summary>
    /// The supporters API stand-in, started once for the tests on a free port; the app is pointed at
    /// it and runs on the headless platform.
    /// </summary>
    public sealed class SupportersApi : IDisposable
    {
        readonly Process process;
        readonly HttpClient http = new HttpClient();

        public SupportersApi()
        {
            var listener = new TcpListener(IPAddress.Loopback, 0);
            listener.Start();
            int port = ((IPEndPoint)listener.LocalEndpoint).Port;
            listener.Stop();

            string root = AppContext.BaseDirectory;
            while (!Directory.Exists(Path.Combine(root, "stubs", "SupportersApi")))
                root = Path.GetDirectoryName(root);
            var start = new ProcessStartInfo("dotnet")
            {
                ArgumentList = { Path.Combine(root, "stubs/SupportersApi/bin/Debug/net10.0/SupportersApi.dll"), "--urls", $"http://127.0.0.1:{port}" },
                RedirectStandardOutput = true,
                RedirectStandardError = true
            };
            process = Process.Start(start);
            process.OutputDataReceived += (s, e) => { };
            process.ErrorDataReceived += (s, e) => { };
            process.BeginOutputReadLine();
            process.BeginErrorReadLine();

            http.BaseAddress = new Uri($"http://127.0.0.1:{port}/");
            http.DefaultRequestHeaders.Add("X-Api-Key", "YOUR_API_KEY");
            if (!HeadlessPlatform.WaitFor(() => http.GetAsync("standin/outbox").Result.IsSuccessStatusCode, 30))
                throw new InvalidOperationException("The supporters API stand-in did not start");

            // The Droid head is loaded before Forms first looks for services, as on a device, so that its
            // [assembly: Dependency] services are among them.
            RuntimeHelpers.RunClassConstructor(typeof(VelveRia.Droid.Resource).TypeHandle);
            HeadlessPlatform.Init();
            RESTClient.APIHost = http.BaseAddress.ToString();
        }

        public void Dispose()
        {
            process.Kill(true);
            process.Dispose();
        }

        /// <summary>
        /// A supporter who signed up earlier (made through the API), with the card it was given.
        /// </summary>
        public async Task<Supporter> NewSupporter(string firstname = "Ann")
        {
            var s = new Supporter { Firstname = firstname, Email = $"{firstname}.{Guid.NewGuid():N}@example.org".ToUpper(), Password = "secret123" };
            var response = await http.PostAsJsonAsync("v2/supporters/supporter/save", new
            {
                firstname = s.Firstname, surname = "Lee", date_of_birth = "1990-01-01", email_address = s.Email, password = s.Password, consent_marketing_ms = true
            });
            var body = JsonDocument.Parse(await response.Content.ReadAsStringAsync()).RootElement;
            s.CardNumber = body.GetProperty("card").GetProperty("card_number").GetString();
            s.Token = body.GetProperty("token").GetProperty("token").GetString();
            return s;
        }

        /// <summary>
        /// The one-time code last sent to an e-mail address or cellphone number.
        /// </summary>
        public async Task<string> CodeSentTo(string to)
        {
            var messages = await http.GetFromJsonAsync<JsonElement>("standin/outbox?to=" + Uri.EscapeDataString(to));
            var text = messages.EnumerateArray().Last().GetProperty("text").GetString();
            return Regex.Match(text, @"code is (\d{5})").Groups[1].Value;
        }

        /// <summary>
        /// What the API holds for the supporter of token, read as the app reads it.
        /// </summary>
        public async Task<JsonElement> Get(Supporter s, string path)
        {
            var request = new HttpRequestMessage(HttpMethod.Get, path);
            request.Headers.Add("Authorization", "Bearer " + s.Token);
            var response = await http.SendAsync(request);
            return JsonDocument.Parse(await response.Content.ReadAsStringAsync()).RootElement;
        }

        public async Task Post(Supporter s, string path, object body)
        {
            var request = new HttpRequestMessage(HttpMethod.Post, path) { Content = JsonContent.Create(body) };
            request.Headers.Add("Authorization", "Bearer " + s.Token);
            (await http.SendAsync(request)).EnsureSuccessStatusCode();
        }

        public async Task<HttpStatusCode> Login(string cardNumber, string password)
        {
            var response = await http.PostAsJsonAsync("supporters/auth/login", new { card_number = cardNumber, password });
            return response.StatusCode;
        }
    }

    public class Supporter
    {
        public string Firstname, Email, Password, CardNumber, Token;
    }

    [CollectionDefinition("app")]
    public class AppCollection : ICollectionFixture<SupportersApi>
    {
    }

    /// <summary>
    /// Each test starts the app on a device where nobody has logged in yet.
    /// </summary>
    [Collection("app")]
    public abstract class AppTest
    {
        protected readonly SupportersApi api;

        protected AppTest(SupportersApi api)
        {
            this.api = api;
            IdentityService.Logout();
            foreach (var key in new[] { "CurrentUser", "DefaultCard", "LastLoggedInCardNumber" })
                Preferences.Set(key, string.Empty);
            Preferences.Set("IsCardPeekEnabled", false);
            while (HeadlessPlatform.Shown.TryDequeue(out _)) { }
        }

        protected static App StartApp()
        {
            var app = new App();
            HeadlessPlatform.Run(app);
            return app;
        }

        /// <summary>
        /// The app started by a supporter who has logged in, on its timeline.
        /// </summary>
        protected async Task<HomePage> SignedIn(Supporter s)
        {
            Assert.True(await IdentityService.Login(s.CardNumber, s.Password));
            StartApp();
            return HeadlessPlatform.WaitForPage<HomePage>();
        }

        protected static Task GoTo(string route) => Shell.Current.GoToAsync(route);

        /// <summary>
        /// The alerts and prompts shown since the last call.
        /// </summary>
        protected static string[] Shown()
        {
            var shown = new System.Collections.Generic.List<string>();
            while (HeadlessPlatform.Shown.TryDequeue(out string s))
                shown.Add(s);
            return shown.ToArray();
        }

        protected static void WaitFor(Func<bool> condition, string what)
        {
            Assert.True(HeadlessPlatform.WaitFor(condition), "Timed out waiting for " + what + "; the screen shows " + HeadlessPlatform.Describe(HeadlessPlatform.CurrentPage));
        }
    }
}
