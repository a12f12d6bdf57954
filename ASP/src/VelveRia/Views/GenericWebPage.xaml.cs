using Xamarin.Forms;

namespace VelveRia.Views
{
    /// <summary>
    /// Shows an HTML page embedded in the app: the "Title" and "Source" (resource name) query
    /// parameters.
    /// </summary>
    [QueryProperty(nameof(Title), nameof(Title))]
    [QueryProperty(nameof(Source), nameof(Source))]
    public partial class GenericWebPage : ContentPage
    {
        string _source;

        public GenericWebPage()
        {
            InitializeComponent();
        }

        public string Source
        {
            get => _source;
            set
            {
                _source = value;
                wvContent.Source = new HtmlWebViewSource { Html = Statics.GetResourceString(value) };
            }
        }
    }
}
