// Stand-in for the device features of Xamarin.Essentials that the app uses (Preferences, DeviceInfo,
// Share), for the headless platform of the example program and the tests. The package's netstandard
// assembly, which the app builds against, throws NotImplementedInReferenceAssemblyException for them;
// each platform head ships its own implementation, and this is the one of the headless platform.
// Members and types follow the package's, so the app's compiled calls bind to them.
using System;
using System.Collections.Concurrent;
using System.Threading.Tasks;

namespace Xamarin.Essentials
{
    /// <summary>
    /// The app's settings, kept in memory for the life of the process.
    /// </summary>
    public static class Preferences
    {
        static readonly ConcurrentDictionary<string, object> values = new ConcurrentDictionary<string, object>();

        public static string Get(string key, string defaultValue) => values.TryGetValue(key, out object v) && v is string s ? s : defaultValue;

        public static bool Get(string key, bool defaultValue) => values.TryGetValue(key, out object v) && v is bool b ? b : defaultValue;

        /// <summary>
        /// As on a device, setting null removes the key.
        /// </summary>
        public static void Set(string key, string value)
        {
            if (value == null)
                values.TryRemove(key, out _);
            else
                values[key] = value;
        }

        public static void Set(string key, bool value) => values[key] = value;
    }

    /// <summary>
    /// The headless platform presents itself as the app's Android head.
    /// </summary>
    public static class DeviceInfo
    {
        public static string Model => "Headless";

        public static string Manufacturer => "VelveRia";

        public static string Name => Environment.MachineName;

        public static DevicePlatform Platform => DevicePlatform.Android;
    }

    public readonly struct DevicePlatform : IEquatable<DevicePlatform>
    {
        readonly string name;

        DevicePlatform(string name)
        {
            this.name = name;
        }

        public static DevicePlatform Android { get; } = new DevicePlatform("Android");

        public static DevicePlatform iOS { get; } = new DevicePlatform("iOS");

        public bool Equals(DevicePlatform other) => name == other.name;

        public override bool Equals(object obj) => obj is DevicePlatform other && Equals(other);

        public override int GetHashCode() => name?.GetHashCode() ?? 0;

        public override string ToString() => name;
    }

    /// <summary>
    /// The share sheet: without a screen of its own, the headless platform writes what is shared to
    /// the console.
    /// </summary>
    public static class Share
    {
        public static Task RequestAsync(ShareTextRequest request)
        {
            Console.WriteLine($"[share] {request.Title}: {request.Uri}");
            return Task.CompletedTask;
        }
    }

    public class ShareRequestBase
    {
        public string Title { get; set; }
    }

    public class ShareTextRequest : ShareRequestBase
    {
        public string Uri { get; set; }
    }
}
