/*
 * Static app-wide state and helpers: two public mutable flags, a fixed version string with a
 * "v"-prefixed form, reading an embedded resource as text, and choosing a value by platform.
 */
using Xamarin.Essentials;
using System;
using System.IO;
using System.Reflection;

namespace VelveRia
{
	public class Statics
	{
		public static bool HasConnection = true;
		public static bool IsCommsPreferencesPrompted = false;

		public static string Version
		{
			get
			{
				return "2.24.06.13";
			}
		}

		public static string BuildInfo
		{
			get
			{
				Version ver = typeof(Statics).GetTypeInfo().Assembly.GetName().Version;
				DateTime date = new DateTime(2000, 1, 1).Add(
						 new TimeSpan(TimeSpan.TicksPerDay * ver.Build + // days since 1 January 2000
						 TimeSpan.TicksPerSecond * 2 * ver.Revision)); // seconds since midnight, (multiply by 2 to get original)

				return "v" + Version;
			}
		}
		/// <summary>
		/// With no assembly given, reads from the executing assembly; returns the whole named
		/// manifest resource as one string, disposing the stream afterward.
		/// </summary>
		public static string GetResourceString(string ResourcePath, Assembly assembly = null)
		{
			if (assembly == null)
				assembly = Assembly.GetExecutingAssembly();
			using (Stream stream = assembly.GetManifestResourceStream(ResourcePath))
			{
				return new StreamReader(stream).ReadToEnd();
			}
		}

		/// <summary>
		/// Returns iOSValue on iOS, AndroidValue on Android, otherwise null, so callers must cast
		/// and handle null.
		/// </summary>
		public static object DeviceValue(object iOSValue, object AndroidValue)
		{
			if (DeviceInfo.Platform.Equals(DevicePlatform.iOS))
				return iOSValue;
			else if (DeviceInfo.Platform.Equals(DevicePlatform.Android))
				return AndroidValue;
			else
				return null;
		}

		public static string DeviceModel()
		{
			return DeviceInfo.Model;
		}
	}
}
