using Xamarin.Forms;

namespace VelveRia
{
    /// <summary>
    /// The app's colours, named by the XAML ({x:Static}) and the code-behind.
    /// </summary>
    public static class ColourResources
    {
        public static readonly Color CopyNormal = Color.FromHex("#424242");
        public static readonly Color CopyDanger = Color.FromHex("#F44336");
        public static readonly Color CopyBright = Color.FromHex("#2196F3");
        public static readonly Color AccentColor = Color.FromHex("#2196F3");
        public static readonly Color TitleColor = Color.White;
        public static readonly Color EntryBackgroundColor = Color.White;
    }
}
