// Stand-ins for packages that are not served and that the app names only in using directives:
// Plugin.FirebasePushNotification, Plugin.Settings, Xamarin.Forms.Maps and Xamarin.Forms.GoogleMaps.
// Nothing of theirs is called. Each namespace holds an empty marker type so that it exists, and
// Plugin.Settings holds the two types that ForgotPasswordPage names in its using aliases.
namespace Plugin.FirebasePushNotification
{
    static class NamespaceMarker { }
}

namespace Plugin.Settings
{
    public static class CrossSettings { }
}

namespace Plugin.Settings.Abstractions
{
    public interface ISettings { }
}

namespace Xamarin.Forms.Maps
{
    static class NamespaceMarker { }
}

namespace Xamarin.Forms.GoogleMaps
{
    static class NamespaceMarker { }
}
