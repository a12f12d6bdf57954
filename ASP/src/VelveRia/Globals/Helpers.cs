namespace VelveRia.Helpers
{
    // Data/OtpAPI.cs imports this namespace and calls nothing from it; this marker makes it exist.
    static class NamespaceMarker { }
}
