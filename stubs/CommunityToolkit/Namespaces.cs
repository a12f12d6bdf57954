// Stand-in for the Xamarin.CommunityToolkit namespaces that the app imports (using) but calls nothing
// from: each holds one empty marker type so that the namespace exists.
namespace Xamarin.CommunityToolkit.Helpers
{
    static class NamespaceMarker { }
}

namespace Xamarin.CommunityToolkit.Behaviors
{
    static class NamespaceMarker { }
}
